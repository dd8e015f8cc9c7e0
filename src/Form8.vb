' Runs a search window over room reservations: three text boxes each query the Rooms table through
' Form1.MyConnection by one field, and matching rows fill ListView8 with the RSVSecs key in a
' zero-width fourth column. Edit and Delete read that key from the selected row. Delete removes
' the row and asks Form1 to reread, while Edit copies the full row into Form9, deletes it from
' Rooms, runs Form9's room search and then closes this form. Several timers poll the focused
' control to enable or disable the search buttons and the clipboard, undo and redo menu items.
' Each search box keeps its own undo table, filled by its TextChanged handler. While open, the
' form keeps Form1 disabled and reports its state and last position through text boxes on Form1.
Imports System.Data.OleDb
Imports System.Threading

Public Class Form8
    ''' <summary>
    ''' Snapshot of NumberBoxF1's text and selection, one element per recorded change.
    ''' </summary>
    Private Structure UnDnZ1
        Public uSellengthZ1 As Long
        Public uSelstartZ1 As Long
        Public uTextZ1 As String
    End Structure
    ''' <summary>
    ''' Indexed by position. Index 0 is never written by the TextChanged handler, so it keeps an
    ''' unset text and a zero selection.
    ''' </summary>
    Private UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' Highest index holding a recorded snapshot; Redo may advance TextPossitionZ1 up to this value
    ''' and no further.
    ''' </summary>
    Private UndoPossitionZ1 As Long
    ''' <summary>
    ''' Index of the snapshot matching the current text; 0 before any edit.
    ''' </summary>
    Private TextPossitionZ1 As Long
    ''' <summary>
    ''' Set just before Undo or Redo assign Text, so the TextChanged event that the assignment
    ''' raises skips recording and clears the flag instead.
    ''' </summary>
    Private TextchangeFlagZ1 As Boolean

    ''' <summary>
    ''' Same snapshot layout as UnDnZ1, used for NameBoxF1's history.
    ''' </summary>
    Private Structure UnDnZ2
        Public uSellengthZ2 As Long
        Public uSelstartZ2 As Long
        Public uTextZ2 As String
    End Structure
    ''' <summary>
    ''' Undo state for NameBoxF1, kept under the same rules as the Z1 fields.
    ''' </summary>
    Private UndoTableZ2() As UnDnZ2
    Private UndoPossitionZ2 As Long
    Private TextPossitionZ2 As Long
    Private TextchangeFlagZ2 As Boolean

    ''' <summary>
    ''' Same snapshot layout again, used for NameBoxF2's history.
    ''' </summary>
    Private Structure UnDnZ3
        Public uSellengthZ3 As Long
        Public uSelstartZ3 As Long
        Public uTextZ3 As String
    End Structure
    ''' <summary>
    ''' Undo state for NameBoxF2, kept under the same rules as the Z1 fields.
    ''' </summary>
    Private UndoTableZ3() As UnDnZ3
    Private UndoPossitionZ3 As Long
    Private TextPossitionZ3 As Long
    Private TextchangeFlagZ3 As Boolean

    ''' <summary>
    ''' Acts as a modal window without ShowDialog: Form1 is disabled while this form stays on top of
    ''' it.
    ''' </summary>
    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        QuitToolStripMenuItem.Enabled = False


        Dim fLabel As String

        ' ************************************
        fLabel = "Room reservation information"

        ' The window title falls back to Form1.AppTitle only when fLabel is empty.
        If fLabel = "" Then
            Text = Form1.AppTitle
        Else
            Text = fLabel
        End If

        TopMost = True
        Form1.Enabled = False   ' Disable Form1
        Form1.Form8Box1.Text = "1" ' Means Form8 is shown

        '*****************************
    End Sub

    ''' <summary>
    ''' Reverses what Load did and stores Left, Top, Width and Height as text in Form1's boxes, so
    ''' the last geometry stays available after this form is gone.
    ''' </summary>
    Private Sub Form8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Form1.Enabled = True    ' Activate Form1
        Form1.Form8Box1.Text = "0" ' Means Form8 has been closed

        Form1.Form8LBox1.Text = CStr(Left)
        Form1.Form8TBox1.Text = CStr(Top)
        Form1.Form8WBox1.Text = CStr(Width)
        Form1.Form8HBox1.Text = CStr(Height)

        '===============================
        ' Gradually close the form
        '===============================
        TimerO.Enabled = False
        Dim ij As Integer

        ' Ten steps take the opacity from 1.0 down to 0.1, each followed by Refresh and a 5 ms
        ' sleep, so the fade blocks the UI thread for roughly 50 ms plus painting time.
        For ij = 100 To 10 Step -10
            Opacity = ij / 100
            Refresh()
            Thread.Sleep(5)
        Next ij

    End Sub

    ''' <summary>
    ''' Fade-in step: each tick adds 0.25 to Opacity, and the timer stops itself once Opacity
    ''' reaches 1, so starting from 0 it takes four ticks.
    ''' </summary>
    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick

        Opacity = Opacity + 0.25

        If Opacity >= 1 Then TimerO.Enabled = False

    End Sub

    ''' <summary>
    ''' Clipboard actions go to whichever text control has focus. RichTextBox and TextBox are
    ''' separate classes, so at most one of the two checks matches, and any other control is
    ''' ignored.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Cut()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Cut()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Copy()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Copy()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Paste()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Paste()
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).SelectAll()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The menu items with the 1 suffix repeat the same four actions; Timer0_Tick always gives each
    ''' pair the same enabled state.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Cut()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Cut()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Copy()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Copy()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Paste()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Paste()
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).SelectAll()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Polled refresh of the Cut, Copy, Paste and Select All state for the active control. Each
    ''' action has two menu items, and every branch sets both to the same value.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        If TypeOf ActiveControl Is TextBox Then
            ' Copy and Cut need a selection. Cut and Paste also require ReadOnly to be False.
            If CType(ActiveControl, TextBox).SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True

                If CType(ActiveControl, TextBox).ReadOnly = False Then
                    CutToolStripMenuItem.Enabled = True
                    CutToolStripMenuItem1.Enabled = True
                Else
                    CutToolStripMenuItem.Enabled = False
                    CutToolStripMenuItem1.Enabled = False
                End If
            Else
                CopyToolStripMenuItem.Enabled = False
                CopyToolStripMenuItem1.Enabled = False
                CutToolStripMenuItem.Enabled = False
                CutToolStripMenuItem1.Enabled = False
            End If

            ' Paste needs text on the clipboard and an editable box; a clipboard holding other
            ' formats counts as empty.
            If Clipboard.ContainsText Then

                If CType(ActiveControl, TextBox).ReadOnly = False Then
                    PasteToolStripMenuItem.Enabled = True
                    PasteToolStripMenuItem1.Enabled = True
                Else
                    PasteToolStripMenuItem.Enabled = False
                    PasteToolStripMenuItem1.Enabled = False
                End If

            Else
                PasteToolStripMenuItem.Enabled = False
                PasteToolStripMenuItem1.Enabled = False
            End If

            ' Select All is offered only when the box holds at least one character.
            If CType(ActiveControl, TextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
            ' =============================================================
        ElseIf TypeOf ActiveControl Is RichTextBox Then

            ' In a RichTextBox, Cut follows the selection alone and does not depend on ReadOnly,
            ' unlike in the TextBox branch above.
            If CType(ActiveControl, RichTextBox).SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True

                CutToolStripMenuItem.Enabled = True
                CutToolStripMenuItem1.Enabled = True


            Else
                CopyToolStripMenuItem.Enabled = False
                CopyToolStripMenuItem1.Enabled = False

                CutToolStripMenuItem.Enabled = False
                CutToolStripMenuItem1.Enabled = False

            End If

            If Clipboard.ContainsText Then

                If CType(ActiveControl, RichTextBox).ReadOnly = False Then
                    PasteToolStripMenuItem.Enabled = True
                    PasteToolStripMenuItem1.Enabled = True
                Else
                    PasteToolStripMenuItem.Enabled = False
                    PasteToolStripMenuItem1.Enabled = False
                End If

            Else
                PasteToolStripMenuItem.Enabled = False
                PasteToolStripMenuItem1.Enabled = False
            End If

            If CType(ActiveControl, RichTextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If

        Else
            ' Any other control, or no active control, disables all eight items.
            CopyToolStripMenuItem.Enabled = False
            CutToolStripMenuItem.Enabled = False
            PasteToolStripMenuItem.Enabled = False
            SelectAllToolStripMenuItem.Enabled = False

            CutToolStripMenuItem1.Enabled = False
            CopyToolStripMenuItem1.Enabled = False
            PasteToolStripMenuItem1.Enabled = False
            SelectAllToolStripMenuItem1.Enabled = False

        End If
    End Sub

    Private Sub MenuItems1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItems1.Tick

    End Sub

    ''' <summary>
    ''' Close raises FormClosed, which re-enables Form1, saves the geometry and runs the fade-out.
    ''' </summary>
    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click

        Close()
        Exit Sub

    End Sub


    Public Function ValidChars(ByVal t As String) As Boolean

        ' +++++++++++++++++++++++++++++++++++++++++++++++++
        ' Purpose : Checks the input for illegal chars
        '
        ' Parameters: t is the string that has to be checked
        ' Returns : True is ok. Otherwise, False.
        '+++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim ch() As Char = {",", ".", "/", "\", "'", Chr(34)}


        ' IndexOfAny returns the first position of any listed character. For example, "12/3" gives
        ' 2 and so False, while "" or "Room 4" give -1 and so True.
        If t.IndexOfAny(ch) >= 0 Then
            ValidChars = False
            Exit Function
        End If

        ValidChars = True

        Exit Function

    End Function

    Public Function GetTSecs() As String

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Purpose: Builds a time identifier.
        ' This function combines the current date and time
        ' (year, month, day, hour, minute, second) with the
        ' last digits of the number of miliseconds since the
        ' last system start.
        '
        ' Parameters: None
        ' Returns: A string containing the combined digits.
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim ticSecs As Long
        Dim datetime1 As DateTime
        Dim outString As String

        ' Masking with Integer.MaxValue clears the sign bit, so the value stays non-negative even
        ' after TickCount has wrapped into negative numbers.
        ticSecs = Environment.TickCount() And Integer.MaxValue
        datetime1 = DateTime.Now()

        ' Date parts are joined without padding, so month 3 and day 5 give "35" and the length
        ' varies. Tick values under 100 get one leading "0" (7 gives "07", 42 gives "042"), and
        ' larger values add their last three digits, so 123456 adds "456".
        If ticSecs < 100 Then
            outString = datetime1.Year & datetime1.Month & datetime1.Day & _
                datetime1.Hour & datetime1.Minute & datetime1.Second & _
                "0" & ticSecs
        Else
            outString = datetime1.Year & datetime1.Month & datetime1.Day & _
            datetime1.Hour & datetime1.Minute & datetime1.Second & _
            Strings.Right(ticSecs, 3)
        End If

        GetTSecs = outString
    End Function

    Private Sub NumberBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumberBoxF1.KeyDown


    End Sub

    Private Sub NameBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NameBoxF1.KeyDown

    End Sub

    Private Sub NameBoxF2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NameBoxF2.KeyDown


    End Sub

    Private Sub CityBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub ProvinceBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub NumberButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberButton1.Click
        Call SearchCustomer1(NumberBoxF1.Text)
    End Sub

    ''' <summary>
    ''' Fills ListView8 with the Rooms rows whose RSVNum equals t0; an empty result only flashes the
    ''' not-found status label.
    ''' </summary>
    Sub SearchCustomer1(ByVal t0 As String)

         ' Clearing first means a search with no matches leaves the list empty instead of showing
         ' the previous results.
         ListView8.Items.Clear()

        Dim DataSet11 As New DataSet
        Dim iCount1 As Integer

        ' OLE DB binds ? placeholders by position, so the name given to AddWithValue plays no part
        ' in matching. Fill opens and closes Form1.MyConnection itself if the connection is
        ' closed.
        Dim myCommand1 As New OleDbDataAdapter("Select RSVNum,x1,Customer,RSVSecs From Rooms WHERE RSVNum = ?", Form1.MyConnection)
        myCommand1.SelectCommand.Parameters.AddWithValue("@RSVNum", t0)
        myCommand1.Fill(DataSet11, "Rooms")
        iCount1 = DataSet11.Tables("Rooms").Rows.Count()

        ' No rows shows ToolStripStatusLabel2 and starts StatusL2, whose first tick hides the
        ' label again.
        If iCount1 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To DataSet11.Tables("Rooms").Rows.Count - 1
                Dim aString As String
                Dim bString As String
                Dim cString As String
                ' Columns follow the SELECT order: 0 RSVNum, 1 x1, 2 Customer, 3 RSVSecs. A stored
                ' "0" in x1 or Customer is shown as an empty cell.
                aString = DataSet11.Tables("Rooms").Rows(i)(0)
                bString = DataSet11.Tables("Rooms").Rows(i)(1)
                If bString = "0" Then bString = ""
                cString = DataSet11.Tables("Rooms").Rows(i)(2)
                If cString = "0" Then cString = ""

                Dim itmX As New ListViewItem(aString)
                ListView8.Items.Add(itmX)
                itmX.SubItems.Add(bString)
                itmX.SubItems.Add(cString)
                ' RSVSecs goes into the fourth column, which LSV5T1 keeps at zero width; Edit and
                ' Delete read it back as the row key.
                itmX.SubItems.Add(DataSet11.Tables("Rooms").Rows(i)(3))

            Next i
        End If

    End Sub


    Private Sub FirstButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstButton1.Click
        Call SearchCustomer2(NameBoxF1.Text)
    End Sub

    ''' <summary>
    ''' Same as SearchCustomer1, but matches column x1 against the text from NameBoxF1.
    ''' </summary>
    Sub SearchCustomer2(ByVal t0 As String)

         ListView8.Items.Clear()

        Dim DataSet11 As New DataSet
        Dim iCount1 As Integer

        Dim myCommand1 As New OleDbDataAdapter("Select RSVNum,x1,Customer,RSVSecs From Rooms WHERE x1 = ?", Form1.MyConnection)
        myCommand1.SelectCommand.Parameters.AddWithValue("@x1", t0)
        myCommand1.Fill(DataSet11, "Rooms")
        iCount1 = DataSet11.Tables("Rooms").Rows.Count()

        If iCount1 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To DataSet11.Tables("Rooms").Rows.Count - 1
                Dim aString As String
                Dim bString As String
                Dim cString As String

                aString = DataSet11.Tables("Rooms").Rows(i)(0)
                bString = DataSet11.Tables("Rooms").Rows(i)(1)
                If bString = "0" Then bString = ""
                cString = DataSet11.Tables("Rooms").Rows(i)(2)
                If cString = "0" Then cString = ""

                Dim itmX As New ListViewItem(aString)
                ListView8.Items.Add(itmX)
                itmX.SubItems.Add(bString)
                itmX.SubItems.Add(cString)
                itmX.SubItems.Add(DataSet11.Tables("Rooms").Rows(i)(3))

            Next i
        End If

    End Sub

    Private Sub LastButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastButton1.Click
        Call SearchCustomer3(NameBoxF2.Text)
    End Sub

    ''' <summary>
    ''' Same as SearchCustomer1, but matches column Customer against the text from NameBoxF2.
    ''' </summary>
    Sub SearchCustomer3(ByVal t0 As String)

        ListView8.Items.Clear()

        Dim DataSet11 As New DataSet
        Dim iCount1 As Integer

        Dim myCommand1 As New OleDbDataAdapter("Select RSVNum,x1,Customer,RSVSecs From Rooms WHERE Customer = ?", Form1.MyConnection)
        myCommand1.SelectCommand.Parameters.AddWithValue("@Customer", t0)
        myCommand1.Fill(DataSet11, "Rooms")
        iCount1 = DataSet11.Tables("Rooms").Rows.Count()

        If iCount1 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To DataSet11.Tables("Rooms").Rows.Count - 1
                Dim aString As String
                Dim bString As String
                Dim cString As String

                aString = DataSet11.Tables("Rooms").Rows(i)(0)
                bString = DataSet11.Tables("Rooms").Rows(i)(1)
                If bString = "0" Then bString = ""
                cString = DataSet11.Tables("Rooms").Rows(i)(2)
                If cString = "0" Then cString = ""

                Dim itmX As New ListViewItem(aString)
                ListView8.Items.Add(itmX)
                itmX.SubItems.Add(bString)
                itmX.SubItems.Add(cString)
                itmX.SubItems.Add(DataSet11.Tables("Rooms").Rows(i)(3))

            Next i
        End If

    End Sub

    ''' <summary>
    ''' One-shot: hides the not-found label and stops itself, so the label stays up for one timer
    ''' interval after each empty search.
    ''' </summary>
    Private Sub StatusL2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusL2.Tick

        ToolStripStatusLabel2.Visible = False
        StatusL2.Enabled = False

    End Sub

    ''' <summary>
    ''' Polled so that each search button is enabled only while its own box has text; a search from
    ''' these buttons therefore never runs with an empty value.
    ''' </summary>
    Private Sub ValidT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidT1.Tick

        If Len(NumberBoxF1.Text) >= 1 Then
            NumberButton1.Enabled = True
        Else
            NumberButton1.Enabled = False
        End If

        If Len(NameBoxF1.Text) >= 1 Then
            FirstButton1.Enabled = True
        Else
            FirstButton1.Enabled = False
        End If

        If Len(NameBoxF2.Text) >= 1 Then
            LastButton1.Enabled = True
        Else
            LastButton1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Re-applied on every tick, so the key column snaps back to zero width if it is resized.
    ''' </summary>
    Private Sub LSV5T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LSV5T1.Tick

        ListView8.Columns(3).Width = 0

    End Sub

    ''' <summary>
    ''' Edit and Delete read SelectedItems(0), so they are enabled only while at least one row is
    ''' selected.
    ''' </summary>
    Private Sub ListView5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView8.SelectedIndexChanged

        If ListView8.SelectedItems.Count >= 1 Then
            EditButton1.Enabled = True
            DeleteButton1.Enabled = True
        Else
            EditButton1.Enabled = False
            DeleteButton1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected reservation into Form9 for editing. It reads the full Rooms row by its
    ''' RSVSecs key, positions and fills Form9, deletes the row from Rooms, reruns Form9's room
    ''' search and selects the row's room there.
    ''' </summary>
    Private Sub EditButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton1.Click
        '==================================
        ' Find the index of the selected
        ' item and display it.
        '==================================
        Dim itemNum1 As Integer
        itemNum1 = ListView8.SelectedItems(0).Index

        Dim Key1 As String
        ' SubItems(3) is the hidden RSVSecs column written by the search methods.
        Key1 = ListView8.Items.Item(itemNum1).SubItems(3).Text

        Dim DataSet1 As New DataSet
        Dim iCount1 As Integer

        ' Searches the record for
        ' ID to be modified or deleted.

        Dim mCommand1 As New OleDbDataAdapter("Select * From Rooms WHERE RSVSecs = ?", Form1.MyConnection)
        mCommand1.SelectCommand.Parameters.AddWithValue("@RSVSecs", Key1)

        mCommand1.Fill(DataSet1, "Rooms")

        iCount1 = DataSet1.Tables("Rooms").Rows.Count()

        ' This is the only exit that leaves Form8 open; once the Try below is entered, its Finally
        ' closes the form on every path, including the Exit Sub lines.
        If iCount1 = 0 Then
            MsgBox("An error occurred while " & Form1.AppTitle & " tried to refer to the selected customer record.")
            Exit Sub
        End If
        ' =================================
        ' Find the search position
        ' =================================
        Form9.Show()

        ' Empty position boxes on Form1 mean Form9 has no stored position. Form9 is then aligned
        ' with Form1's top and centred horizontally: both branches compute Form1.Left +
        ' (Form1.Width - Form9.Width) / 2, so Left 100, width 800 and a 600-wide Form9 give 200.
        If Form1.Form9LBox1.Text = "" Or Form1.Form9TBox1.Text = "" Then

            Form9.Top = Form1.Top  ' The first time the form is shown.

            If Form1.Width >= Form9.Width Then

                Form9.Left = Form1.Left + (Form1.Width - Form9.Width) / 2

            Else ' Form9 is wider

                Form9.Left = Form1.Left - (Form9.Width - Form1.Width) / 2

            End If

        Else         ' From the second time the form is shown.
            ' The saved positions are strings and are converted to Integer on assignment.
            Form9.Left = Form1.Form9LBox1.Text
            Form9.Top = Form1.Form9TBox1.Text
        End If
        ' ============================
        ' Fills the combo box with customer ID's.
        ' =============================

        Dim mDataSet2 As New DataSet
        Dim iCount2 As Integer

        ' Loads every customer: column 0 is the number, and columns 1 and 2 (cFirst, cLast) are
        ' joined into a display name.
        Dim mCommand2 As New OleDbDataAdapter("Select cNumber,cFirst,cLast From Customers", Form1.MyConnection)
        mCommand2.Fill(mDataSet2, "Customers")

        iCount2 = mDataSet2.Tables("Customers").Rows.Count()

        Form9.ComboBox1.Items.Add("- Choose one -")

        Dim jString As String
        Dim kString As String
        Dim LString As String
        Dim mString As String

        For i2 As Integer = 0 To iCount2 - 1

            jString = mDataSet2.Tables("Customers").Rows(i2)(1)
            kString = mDataSet2.Tables("Customers").Rows(i2)(2)

            ' Puts a space between the two parts only when both are non-empty: "A" and "B" give "A
            ' B", "" and "B" give "B", and two empty parts give "".
            If jString = "" And kString <> "" Then
                mString = kString
            ElseIf jString <> "" And kString = "" Then
                mString = jString
            ElseIf jString = "" And jString = "" Then
                mString = ""
            Else
                mString = jString & " " & kString
            End If

            LString = mDataSet2.Tables("Customers").Rows(i2)(0)
            ' Form9.ListView1 gets one item per customer, with the number as its text and the
            ' joined name as a subitem.
            Form9.ListView1.Items.Add(LString).SubItems.Add(mString)

        Next i2

        ' SubItems(0) is the item's own text, so the combo box lists customer numbers after the
        ' placeholder at index 0.
        For i3 As Integer = 0 To Form9.ListView1.Items.Count - 1
            Form9.ComboBox1.Items.Add(Form9.ListView1.Items(i3).SubItems(0).Text)
        Next i3

        Form9.ComboBox1.SelectedIndex = 0

        ' ================================
        ' Fills the Rooms tab.
        ' ================================
        Try
            ' Rooms columns 1 to 12 map one-to-one onto RoomsBox01 to RoomsBox12; a row with fewer
            ' columns throws here and goes to the Catch.
            Form9.RoomsBox01.Text = DataSet1.Tables("Rooms").Rows(0)(1)
            Form9.RoomsBox02.Text = DataSet1.Tables("Rooms").Rows(0)(2)
            Form9.RoomsBox03.Text = DataSet1.Tables("Rooms").Rows(0)(3)
            Form9.RoomsBox04.Text = DataSet1.Tables("Rooms").Rows(0)(4)
            Form9.RoomsBox05.Text = DataSet1.Tables("Rooms").Rows(0)(5)
            Form9.RoomsBox06.Text = DataSet1.Tables("Rooms").Rows(0)(6)
            Form9.RoomsBox07.Text = DataSet1.Tables("Rooms").Rows(0)(7)
            Form9.RoomsBox08.Text = DataSet1.Tables("Rooms").Rows(0)(8)
            Form9.RoomsBox09.Text = DataSet1.Tables("Rooms").Rows(0)(9)
            Form9.RoomsBox10.Text = DataSet1.Tables("Rooms").Rows(0)(10)
            Form9.RoomsBox11.Text = DataSet1.Tables("Rooms").Rows(0)(11)
            Form9.RoomsBox12.Text = DataSet1.Tables("Rooms").Rows(0)(12)

            ' The Notes and RSV boxes repeat columns 6 and 7, the same values shown in RoomsBox06
            ' and RoomsBox07.
            Form9.NotesBoxF1.Text = DataSet1.Tables("Rooms").Rows(0)(6)
            Form9.RSVBoxF1.Text = DataSet1.Tables("Rooms").Rows(0)(7)

            ' A stored "0" stands for an empty value.

            Dim Item As String

            Item = (DataSet1.Tables("Rooms").Rows(0)(5))
            If Item = "0" Then Item = ""
            Dim Item2 As String

            Item2 = (DataSet1.Tables("Rooms").Rows(0)(8))
            If Item2 = "0" Then Item2 = ""
            ' Column 5 goes to InfoBoxF1, and column 8 becomes the combo box text, replacing the
            ' placeholder selected above.
            Form9.InfoBoxF1.Text = Item
            Form9.ComboBox1.Text = Item2

            Dim CmdText As String

            ' ========================================
            ' Deletes the record for
            ' further modification.
            ' ==========================================


            CmdText = "Delete From Rooms WHERE RSVSecs = ?"
            ' ExecuteNonQuery, unlike Fill, does not open the connection, so Form1.MyConnection
            ' must already be open when this runs.
            Dim myCommand As New OleDbCommand(CmdText, Form1.MyConnection)
            myCommand.Parameters.AddWithValue("@RSVSecs", Key1)
            myCommand.ExecuteNonQuery()

            ' ========================
            ' DateTimePicker
            ' =========================
            Dim a As String
            Dim arrayInt1 As Integer()

            Dim b As String
            Dim arrayInt2 As Integer()
            Dim d As Integer

            ' Columns 1 and 2 hold second counts from the 1980 start. GetDate1980 turns each into
            ' year, month and day plus hour, and the string "year month day" is converted to a
            ' Date when assigned to Value.
            a = DataSet1.Tables("Rooms").Rows(0)(1)
            arrayInt1 = GetDate1980(a) '  The format here is only provisional.
            Form9.DateTimePicker1.Value = arrayInt1(0) & " " & arrayInt1(1) & " " & arrayInt1(2)

            d = arrayInt1(3)
            ' The 24-hour value becomes a 12-hour box plus an AM/PM label: 15 shows 3 PM, 12 shows
            ' 0 PM and 0 shows 0 AM.
            If d >= 12 Then
                Form9.HourBoxF1.Text = d - 12
                Form9.Label7.Text = "PM"
            Else
                Form9.HourBoxF1.Text = d
                Form9.Label7.Text = "AM"
            End If

            b = DataSet1.Tables("Rooms").Rows(0)(2)
            arrayInt2 = GetDate1980(b)

            Form9.DateTimePicker2.Value = arrayInt2(0) & " " & arrayInt2(1) & " " & arrayInt2(2)

            d = arrayInt2(3)
            If d >= 12 Then
                Form9.HourBoxF2.Text = d - 12
                Form9.Label8.Text = "PM"
            Else
                Form9.HourBoxF2.Text = d
                Form9.Label8.Text = "AM"
            End If
            ' The labels were set after the hour boxes, so the span is recomputed from what Form9 shows.
            Form9.tValid()

            ' ***************************************
            ' SearchRooms
            ' ***************************************

            Me.Cursor = Cursors.WaitCursor
            ' Form9.SearchRooms receives the raw second-count strings taken from columns 1 and 2.
            Form9.SearchRooms(a, b)

            Form9.ListView3.Enabled = True
            ' Waits while enough time is given to load the lists.
            Thread.Sleep(1500) ' 1500 miliseconds = 1.5 seconds

            ' ================================================================
            ' Display of checked items in Form9.ListView3
            ' ================================================================
            Dim SearchText As String = Form9.RoomsBox04.Text ' Room Number

            ' Selects the first ListView3 row whose second column equals the room number from
            ' column 4, then focuses the list. Exit Sub still passes through Finally, which resets
            ' the cursor and closes Form8.
            For i As Integer = 0 To Form9.ListView3.Items.Count - 1

                If Form9.ListView3.Items(i).SubItems(1).Text = SearchText Then
                    Form9.ListView3.Items(i).Selected = True
                    Form9.ListView3.Select()
                    Exit Sub
                End If

            Next

            Exit Sub


        Catch ex As Exception

            ' Finally repeats this cursor reset and then closes the form, even after an error.
            MsgBox("An error has occurred: " & ex.Message)
            Me.Cursor = Cursors.Default

        Finally
            Me.Cursor = Cursors.Default

            Close()

        End Try

    End Sub

    ''' <summary>
    ''' Seconds from midnight at the start of 1980 to hour h0 of the given day, with minutes and
    ''' seconds taken as 0; (1980, 1, 2, 1) gives 86400 + 3600 = 90000. Parts that do not form a
    ''' valid date make the Date constructor throw.
    ''' </summary>
    Public Function tSecs1980(ByVal y0 As Integer, ByVal m0 As Integer, ByVal d0 As Integer, ByVal h0 As Integer) As Long

        ' ================================================
        ' Gives elapsed seconds since 01/01/1980.
        ' =============================================
        Dim startDate As New Date(1980, 1, 1, 0, 0, 0)
        Dim startDate2 As New Date(y0, m0, d0, h0, 0, 0)
        ' TotalSeconds is a Double and is converted to the Long result on assignment.
        tSecs1980 = startDate2.Subtract(startDate).TotalSeconds


    End Function

    ''' <summary>
    ''' Inverse of tSecs1980 at hour precision: it adds n seconds to the 1980 start and returns
    ''' year, month, day and hour, dropping minutes and seconds. So 90000 gives {1980, 1, 2, 1}, and
    ''' 90059 gives the same.
    ''' </summary>
    Public Function GetDate1980(ByVal n As Long) As Integer()

        ' ======================================================
        ' Works with seconds from 01/01/1980
        ' ======================================================

        Dim startDate As New Date(1980, 1, 1, 0, 0, 0)
        Dim mDate As Date = startDate.AddSeconds(n)

        ' The upper bound 3 gives four elements, indices 0 to 3.
        Dim arrayInt(3) As Integer

        arrayInt(0) = mDate.Year
        arrayInt(1) = mDate.Month
        arrayInt(2) = mDate.Day
        arrayInt(3) = mDate.Hour

        GetDate1980 = arrayInt

    End Function

    ''' <summary>
    ''' Deletes the selected reservation from Rooms by its RSVSecs key and removes it from
    ''' ListView8, asking for confirmation unless set009 is "1".
    ''' </summary>
    Private Sub DeleteButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton1.Click

        Dim answer As Boolean

        '+++++++++++++++++++++++
        ' Begin deletion
        ' ++++++++++++++++++++++++

        '+++++++++++++++++++++++++++++++++++++++++
        ' Locates the key (row number)
        ' --------------------------------------
        Dim itemNum1 As Integer
        ' Relies on the selection that the SelectedIndexChanged handler requires; the index is
        ' kept to remove the same list row after the delete.
        itemNum1 = ListView8.SelectedItems(0).Index

        Dim Key1 As String
        Key1 = ListView8.Items.Item(itemNum1).SubItems(3).Text

        answer = False

        If set009 = "1" Then ' Avoid confirmation request
            answer = True

        Else

            ' No returns at once; Yes sets answer, the only way past this point other than the
            ' set009 shortcut.
            Select Case MessageBox.Show("Are you sure you want to delete this reservation record?", "Confirm deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                Case System.Windows.Forms.DialogResult.No
                    Exit Sub

                Case System.Windows.Forms.DialogResult.Yes
                    '=============================================
                    ' ListView remove item.
                    ' Carries out deletion
                    ''==============================================

                    answer = True

            End Select

        End If

        If answer = True Then
            Try
                Dim CmdText As String
                CmdText = "Delete From Rooms WHERE RSVSecs = ?"
                ' As in EditButton1, ExecuteNonQuery needs Form1.MyConnection to be open already;
                ' an exception skips the list removal and the status label.
                Dim myCommand As New OleDbCommand(CmdText, Form1.MyConnection)
                myCommand.Parameters.AddWithValue("@RSVSecs", Key1)
                myCommand.ExecuteNonQuery()
                ' List removal and the status label (shown for 5000 ms) follow a successful
                ' delete; the Form1.RoomRead refresh runs in Finally either way.
                ListView8.Items.RemoveAt(itemNum1)
                ToolStripStatusLabel1.Visible = True
                StatusL1.Enabled = True

            Catch ex As Exception
                MsgBox("An error has occured: " & ex.Message)
            Finally
                Call Form1.RoomRead()

            End Try


        End If


    End Sub


    ''' <summary>
    ''' Hides the deletion label and stops itself, so the label appears once per delete.
    ''' </summary>
    Private Sub StatusL1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusL1.Tick

        ToolStripStatusLabel1.Visible = False
        StatusL1.Enabled = False

    End Sub


#Region "UndoZ1"
    ''' <summary>
    ''' Steps back one snapshot; a non-zero position counts as True. The flag is raised so the
    ''' coming TextChanged is not recorded, then text, selection and scroll are restored. After
    ''' typing "1" then "2", positions 1 and 2 hold "1" and "12", and one undo moves to 1 and shows
    ''' "1".
    ''' </summary>
    Private Sub UndoZ1()

        If TextPossitionZ1 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 -= 1
            NumberBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            CType(NumberBoxF1, TextBoxBase).SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            CType(NumberBoxF1, TextBoxBase).SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            CType(NumberBoxF1, TextBoxBase).ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Moves forward one snapshot while recorded entries remain above the current position,
    ''' restoring the same three values as UndoZ1.
    ''' </summary>
    Private Sub RedoZ1()

        If TextPossitionZ1 < UndoPossitionZ1 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 += 1
            NumberBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            CType(NumberBoxF1, TextBoxBase).SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            CType(NumberBoxF1, TextBoxBase).SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            CType(NumberBoxF1, TextBoxBase).ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Records each user edit: the position grows by one, and ReDim Preserve resizes the table to
    ''' end at that index, dropping any redo entries beyond it. UndoPossitionZ1 is moved to match.
    ''' Continuing the example, undoing to 1 and then typing "3" overwrites index 2 with "13" and
    ''' leaves nothing to redo.
    ''' </summary>
    Private Sub NumberBoxF1b_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberBoxF1.TextChanged

        If TextchangeFlagZ1 = False Then
            TextPossitionZ1 += 1
            ReDim Preserve UndoTableZ1(TextPossitionZ1)
            UndoPossitionZ1 = TextPossitionZ1
            UndoTableZ1(TextPossitionZ1).uSellengthZ1 = CType(NumberBoxF1, TextBoxBase).SelectionLength
            UndoTableZ1(TextPossitionZ1).uSelstartZ1 = CType(NumberBoxF1, TextBoxBase).SelectionStart
            UndoTableZ1(TextPossitionZ1).uTextZ1 = NumberBoxF1.Text
        Else
            ' A change made by Undo or Redo lands here; clearing the flag lets the next user edit
            ' be recorded again.
            TextchangeFlagZ1 = False
        End If

    End Sub

#End Region

#Region "UndoZ2"
    ''' <summary>
    ''' Same as UndoZ1, applied to NameBoxF1 with the Z2 fields.
    ''' </summary>
    Private Sub UndoZ2()

        If TextPossitionZ2 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 -= 1
            NameBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
            CType(NameBoxF1, TextBoxBase).SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            CType(NameBoxF1, TextBoxBase).SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            CType(NameBoxF1, TextBoxBase).ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Same as RedoZ1, applied to NameBoxF1 with the Z2 fields.
    ''' </summary>
    Private Sub RedoZ2()

        If TextPossitionZ2 < UndoPossitionZ2 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 += 1
            NameBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
            CType(NameBoxF1, TextBoxBase).SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            CType(NameBoxF1, TextBoxBase).SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            CType(NameBoxF1, TextBoxBase).ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Same recording rules as the NumberBoxF1 handler, using the Z2 fields.
    ''' </summary>
    Private Sub NameBoxF1b_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameBoxF1.TextChanged

        If TextchangeFlagZ2 = False Then
            TextPossitionZ2 += 1
            ReDim Preserve UndoTableZ2(TextPossitionZ2)
            UndoPossitionZ2 = TextPossitionZ2
            UndoTableZ2(TextPossitionZ2).uSellengthZ2 = CType(NameBoxF1, TextBoxBase).SelectionLength
            UndoTableZ2(TextPossitionZ2).uSelstartZ2 = CType(NameBoxF1, TextBoxBase).SelectionStart
            UndoTableZ2(TextPossitionZ2).uTextZ2 = NameBoxF1.Text
        Else
            TextchangeFlagZ2 = False
        End If

    End Sub
#End Region

#Region "UndoZ3"
    ''' <summary>
    ''' Same as UndoZ1, applied to NameBoxF2 with the Z3 fields.
    ''' </summary>
    Private Sub UndoZ3()

        If TextPossitionZ3 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 -= 1
            NameBoxF2.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
            CType(NameBoxF2, TextBoxBase).SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            CType(NameBoxF2, TextBoxBase).SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            CType(NameBoxF2, TextBoxBase).ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Same as RedoZ1, applied to NameBoxF2 with the Z3 fields.
    ''' </summary>
    Private Sub RedoZ3()

        If TextPossitionZ3 < UndoPossitionZ3 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 += 1
            NameBoxF2.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
            CType(NameBoxF2, TextBoxBase).SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            CType(NameBoxF2, TextBoxBase).SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            CType(NameBoxF2, TextBoxBase).ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Same recording rules as the NumberBoxF1 handler, using the Z3 fields.
    ''' </summary>
    Private Sub NameBoxF2b_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameBoxF2.TextChanged

        If TextchangeFlagZ3 = False Then
            TextPossitionZ3 += 1
            ReDim Preserve UndoTableZ3(TextPossitionZ3)
            UndoPossitionZ3 = TextPossitionZ3
            UndoTableZ3(TextPossitionZ3).uSellengthZ3 = CType(NameBoxF2, TextBoxBase).SelectionLength
            UndoTableZ3(TextPossitionZ3).uSelstartZ3 = CType(NameBoxF2, TextBoxBase).SelectionStart
            UndoTableZ3(TextPossitionZ3).uTextZ3 = NameBoxF2.Text
        Else
            TextchangeFlagZ3 = False
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Polled state of the Undo and Redo pairs, based on which of the three search boxes has focus.
    ''' Excc and TP1 count whether any branch enabled a pair, and a count of zero disables it.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick


        Dim TP1 As Integer

        ' ===============================================================
        ' Controls de Undo state boxes
        ' ===============================================================
        Try
            Dim Excc As Integer = 0
            If NumberBoxF1.Focused = True Then
                If NumberBoxF1.Text <> "" Then
                    ' Count is the LINQ extension on the array; if the table has not been
                    ' allocated it throws, and the Catch disables Undo.
                    If UndoTableZ1.Count() >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        Excc += 1
                    End If
                End If
            ElseIf NameBoxF1.Focused = True Then
                If NameBoxF1.Text <> "" Then
                    If UndoTableZ2.Count() >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        Excc += 1
                    End If
                End If
            ElseIf NameBoxF2.Focused = True Then

                If NameBoxF2.Text <> "" Then
                    If UndoTableZ3.Count() >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        Excc += 1
                    End If
                End If


            End If

            If Excc = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If

        Catch ex As Exception
            UndoToolStripMenuItem.Enabled = False
            UndoToolStripMenuItem1.Enabled = False
        End Try

        ' Redo is offered when the focused box's current position is below its highest recorded
        ' entry.
        TP1 = 0
        If NumberBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                TP1 += 1
            End If

        ElseIf NameBoxF1.Focused = True Then
            If TextPossitionZ2 < UndoPossitionZ2 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                TP1 += 1
            End If

        ElseIf NameBoxF2.Focused = True Then
            If TextPossitionZ3 < UndoPossitionZ3 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                TP1 += 1
            End If

        End If

        If TP1 = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Undo and Redo act on whichever of the three search boxes has focus, and do nothing when none
    ''' of them is focused; the handlers ending in 1 below repeat this routing.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click

        If NumberBoxF1.Focused = True Then

            Call UndoZ1()

        ElseIf NameBoxF1.Focused = True Then

            Call UndoZ2()

        ElseIf NameBoxF2.Focused = True Then

            Call UndoZ3()

        End If

    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click

        If NumberBoxF1.Focused = True Then

            Call RedoZ1()

        ElseIf NameBoxF1.Focused = True Then

            Call RedoZ2()

        ElseIf NameBoxF2.Focused = True Then

            Call RedoZ3()

        End If


    End Sub

    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click

        If NumberBoxF1.Focused = True Then

            Call UndoZ1()

        ElseIf NameBoxF1.Focused = True Then

            Call UndoZ2()

        ElseIf NameBoxF2.Focused = True Then

            Call UndoZ3()

        End If

    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click

        If NumberBoxF1.Focused = True Then

            Call RedoZ1()

        ElseIf NameBoxF1.Focused = True Then

            Call RedoZ2()

        ElseIf NameBoxF2.Focused = True Then

            Call RedoZ3()

        End If

    End Sub

End Class
