''' <summary>Adding, managing and editing customers.</summary>
Public Class CustomerTests

    ' Types one character into a box, as the keyboard does (a WM_CHAR message).
    Private Sub Type(ByVal box As TextBox, ByVal c As Char)
        ' Reading box.Handle creates the window handle if it does not exist yet, and the character
        ' code goes in as wParam.
        Dim m As Message = Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
        ' WndProc is protected, so it is reached by reflection; the message then goes through the
        ' box's own character handling without the form being shown.
        GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {m})
    End Sub

    <Fact>
    Public Sub AddCustomer_StoresTheRecord_WhenItsNumberIsGivenAndNew()
        ' AddCustomer seeds number C7 so that the form's number lookup has a taken number to find.
        Run(Sub(f)
                AddCustomer(f, "K7", "C7", "Ann", "Lee", "Oslo", "East")
                f.CustomerAddToolStripMenuItem.PerformClick()
                Dim a As Form4 = Forms.Form4
                ' Pump lets the form's timers run; with every field empty, Create stays disabled.
                Pump(400)
                Assert.False(a.OkayButton1.Enabled)
                a.NumberBoxF1.Text = "C7"
                ' 1800 ms gives the number lookup time to run; C7 already exists, so the
                ' taken-number label shows and Create stays off.
                Pump(1800)
                Assert.True(a.ToolStripStatusLabel2.Available)
                Assert.False(a.OkayButton1.Enabled)

                ' The card boxes take digits only; "get from card number" copies them.
                a.CardBoxF1.Select()
                ' The test expects a focused card box to take its EnterFocusColor.
                Assert.Equal(a.CardBoxF1.EnterFocusColor, a.CardBoxF1.BackColor)
                ' Traced: "1" is kept, "x" is refused as a non-digit, "2" is added and backspace
                ' (code 8) removes it, which leaves "1".
                Type(a.CardBoxF1, "1"c) : Type(a.CardBoxF1, "x"c) : Type(a.CardBoxF1, "2"c) : Type(a.CardBoxF1, ChrW(8))
                Assert.Equal("1", a.CardBoxF1.Text)
                a.CardBoxF2.Select()
                ' Once the focus moves to the second box, the first box's colour changes back.
                Assert.NotEqual(a.CardBoxF1.EnterFocusColor, a.CardBoxF1.BackColor)
                a.CardBoxF1.Text = "1234" : a.CardBoxF2.Text = "5678" : a.CardBoxF3.Text = "9012" : a.CardBoxF4.Text = "3456"
                a.NumberBoxF1.Focus()
                Pump(300)
                ' The four four-digit groups are joined with no separator into the 16-digit
                ' number; the number box has focus when the item runs.
                a.GetCardNumberToolStripMenuItem.PerformClick()
                Assert.Equal("1234567890123456", a.NumberBoxF1.Text)
                a.NameBoxF1.Text = "Bob" : a.NameBoxF2.Text = "Roe" : a.CityBoxF1.Text = "Rome"
                a.DateTimePicker1.Value = New Date(2031, 2, 3)
                Pump(1800)
                ' Names, city and date are filled but there is no country or card type yet, so
                ' Create stays off.
                Assert.False(a.OkayButton1.Enabled)
                ' The card type at index 1 is stored as "Visa", as the row check below shows.
                a.CountryCombo1.Text = "Canada" : a.CardCombo1.SelectedIndex = 1
                Pump(400)
                Assert.True(a.OkayButton1.Enabled)
                ' A taken number keeps Create disabled before its lookup has run.
                a.NumberBoxF1.Text = "C7"
                Pump(400)
                Assert.False(a.OkayButton1.Enabled)
                ' The 16-digit number is free, so after its lookup Create goes through.
                a.NumberBoxF1.Text = "1234567890123456"
                Pump(1800)
                a.OkayButton1.PerformClick()

                Dim row As DataRow = Query(f, "Select cNumber, cFirst, cLast, cCity, cCardNum, cYear, cMonth, cDay, cCountry, cCard, cTSecs From Customers WHERE cNumber = ?", "1234567890123456").Rows(0)
                ' The first ten columns are compared as text: the card number is stored as its
                ' four groups joined by commas, and the date as the separate texts 2031, 2 and 3.
                Assert.Equal({"1234567890123456", "Bob", "Roe", "Rome", "1234,5678,9012,3456", "2031", "2", "3", "Canada", "Visa"}, row.ItemArray.Take(10).Select(Function(v) CStr(v)))
                ' The value of cTSecs is not known in advance, so only its leading "C" is checked.
                Assert.StartsWith("C", CStr(row(10)))
                Assert.True(f.ToolStripStatusLabel3.Available)
            End Sub)
    End Sub

    ' Opens Manage customers from the menu.
    Private Function OpenManage(ByVal f As Form1) As Form5
        f.CustomerManageToolStripMenuItem.PerformClick()
        ' The menu click leaves the form as the default instance Forms.Form5.
        Return Forms.Form5
    End Function

    Private Function Found(ByVal m As Form5) As String()
        ' The first column of each result row, which holds the customer number, in list order.
        Return m.ListView5.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub ManageCustomers_FindsByNumberFirstLastCityAndProvince()
        Run(Sub(f)
                AddCustomer(f, "K7", "C7", "Ann", "Lee", "Oslo", "East")
                AddCustomer(f, "K8", "C8", "Bob", "Lee", "Rome", "West")
                AddCustomer(f, "K9", "C9", "Cy", "Roe", "Oslo", "West")
                Dim m As Form5 = OpenManage(f)
                ' Each box points to a different customer. Each button searches by its own box
                ' alone, so Number finds only C8, while the first name "Ann" found next finds C7.
                m.NumberBoxF1.Text = "C8" : m.NameBoxF1.Text = "Ann" : m.NameBoxF2.Text = "Lee" : m.CityBoxF1.Text = "Oslo" : m.ProvinceBoxF1.Text = "West"
                Pump(400)
                m.NumberButton1.PerformClick()
                Assert.Equal({"C8"}, Found(m))
                ' A result row holds the number, first name, last name and then the cTSecs key.
                Assert.Equal({"C8", "Bob", "Lee", "K8"}, m.ListView5.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(i) i.Text))
                m.FirstButton1.PerformClick()
                Assert.Equal({"C7"}, Found(m))
                m.LastButton1.PerformClick()
                ' Seed data: C7 Ann Lee Oslo East, C8 Bob Lee Rome West, C9 Cy Roe Oslo West.
                ' "Lee" matches C7 and C8, "Oslo" matches C7 and C9, and "West" matches C8 and C9.
                Assert.Equal({"C7", "C8"}, Found(m))
                m.CityButton1.PerformClick()
                Assert.Equal({"C7", "C9"}, Found(m))
                m.ProvinceButton1.PerformClick()
                Assert.Equal({"C8", "C9"}, Found(m))
                m.NumberBoxF1.Text = "C1"
                m.NumberButton1.PerformClick()
                Assert.Empty(Found(m))
                ' No customer has number C1, so the list is empty and status label 2 shows.
                Assert.True(m.ToolStripStatusLabel2.Available)
            End Sub)
    End Sub

    <Fact>
    Public Sub ManageCustomers_BooksForTheFoundCustomer_AndDeletes()
        Run(Sub(f)
                ' Book a room needs at least one room in the list.
                AddRoom(f, "Room 101", "R1")
                AddCustomer(f, "K7", "C7", "Ann", "Lee", "Oslo", "East")
                AddCustomer(f, "K8", "C8", "Bob", "Lee", "Rome", "West")
                Dim m As Form5 = OpenManage(f)
                m.NameBoxF2.Text = "Lee"
                Pump(400)
                m.LastButton1.PerformClick()
                m.ListView5.Items(1).Selected = True
                ' Row 1 of the "Lee" search is C8. Okay opens Book a room filled with that number
                ' and "first last".
                m.OkayButton1.PerformClick()
                Assert.Equal("C8", Forms.Form3.ComboBox1.Text)
                Assert.Equal("Bob Lee", Forms.Form3.InfoBoxF1.Text)
                ' The booking form is closed before Manage customers is opened again.
                Forms.Form3.Close()

                m = OpenManage(f)
                m.NameBoxF2.Text = "Lee"
                Pump(400)
                m.LastButton1.PerformClick()
                m.ListView5.Items(0).Selected = True
                ' Set07 is written and read back before the delete. With it at 1, the delete below
                ' removes C7 from the list and from the file.
                SetSetting(f, "Set07", "1")
                m.DeleteButton1.PerformClick()
                Assert.Equal({"C8"}, Found(m))
                ' Only the K8 row is left in the file.
                Assert.Equal({"K8"}, Query(f, "Select cTSecs From Customers").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditCustomer_UpdatesTheSameRecord_AndRefusesAnotherCustomersNumber()
        Run(Sub(f)
                AddCustomer(f, "K7", "C7", "Ann", "Lee", "Oslo", "East")
                AddCustomer(f, "K8", "C8", "Bob", "Lee", "Rome", "West")
                Dim m As Form5 = OpenManage(f)
                m.NumberBoxF1.Text = "C7"
                Pump(400)
                m.NumberButton1.PerformClick()
                m.ListView5.Items(0).Selected = True
                m.EditButton1.PerformClick()
                Dim ed As Form6 = Forms.Form6
                ' Form6 loads C7's stored row; the stored card number "1111,2222,3333,4444" is
                ' split back into the four boxes.
                Assert.Equal({"C7", "Ann", "Lee", "Oslo", "1111", "4444"}, {ed.NumberBoxF1.Text, ed.NameBoxF1.Text, ed.NameBoxF2.Text, ed.CityBoxF1.Text, ed.CardBoxF1.Text, ed.CardBoxF4.Text})
                ' The stored year, month and day (2030, 6, 15) become the picker's date.
                Assert.Equal(New Date(2030, 6, 15), ed.DateTimePicker1.Value.Date)
                Pump(1800)
                ' The customer's own number C7 does not count as taken, so Update is on.
                Assert.True(ed.OkayButton1.Enabled)
                ed.NumberBoxF1.Text = "C8"
                Pump(1800)
                ' C8 belongs to another customer, so Update goes off.
                Assert.False(ed.OkayButton1.Enabled)
                ed.NumberBoxF1.Text = "C9"
                ed.CityBoxF1.Text = "Bergen"
                Pump(1800)
                Assert.True(ed.OkayButton1.Enabled)
                ed.OkayButton1.PerformClick()

                Dim rows As DataTable = Query(f, "Select cTSecs, cNumber, cCity, cFirst, cYear From Customers ORDER BY cTSecs")
                Assert.Equal(2, rows.Rows.Count)
                ' There are still two rows, and K7 comes first. It now holds number C9 and city
                ' Bergen but keeps its first name and year, so the same record was updated.
                Assert.Equal({"K7", "C9", "Bergen", "Ann", "2030"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)))
                Assert.True(f.ToolStripStatusLabel6.Available)
            End Sub)
    End Sub

End Class
