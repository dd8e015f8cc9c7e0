''' <summary>
''' Provides a customer lookup window that searches the Customers table on one field at a time and
''' lists the matches. From the list the user can pass a customer to Form3, open the full record in
''' Form6 for editing, or delete it. Searches, edits and deletes all go through Form1.MyConnection
''' with positional OleDb parameters, and edit and delete find a record by its cTSecs value, which
''' is held in a list column kept at zero width. While the form is open, Form1 is disabled and this
''' form's visibility and bounds are stored in Form1's text boxes. Timers poll the focused control
''' to enable buttons and menu items, and five parallel snapshot arrays give each search box its own
''' undo and redo history.
''' </summary>
Public Class Form5

    ''' <summary>
    ''' Snapshot of NumberBoxF1's text and selection, taken after each change the user makes. The Z2
    ''' to Z5 structures repeat this layout for NameBoxF1, CityBoxF1, NameBoxF2 and ProvinceBoxF1 in
    ''' that order.
    ''' </summary>
    Private Structure UnDnZ1 'Undo/Redo list
        Dim uTextZ1 As String
        Dim uSelstartZ1 As Long
        Dim uSellengthZ1 As Long
    End Structure
    ''' <summary>
    ''' History for NumberBoxF1. It stays Nothing until the first TextChanged. The first recorded
    ''' change is written at index 1, so index 0 keeps default values (Nothing text, zero
    ''' selection), and undoing back to it leaves the box empty.
    ''' </summary>
    Private UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' Highest index that redo may reach. Every newly recorded change resets it to TextPossitionZ1,
    ''' which discards any redo entries beyond that point.
    ''' </summary>
    Private UndoPossitionZ1 As Long
    ''' <summary>
    ''' Index of the snapshot that matches the box's current text. It is 0 before any change, and
    ''' undo and redo move it by one.
    ''' </summary>
    Private TextPossitionZ1 As Long
    ''' <summary>
    ''' Set by UndoZ1 and RedoZ1 just before they assign Text. The TextChanged that follows then
    ''' clears it instead of recording the restored text as a new change.
    ''' </summary>
    Private TextchangeFlagZ1 As Boolean
    ''' <summary>
    ''' Second copy of the scheme, for NameBoxF1, driven by UndoZ2, RedoZ2 and
    ''' NameBoxF1b_TextChanged.
    ''' </summary>
    Private Structure UnDnZ2 'Undo/Redo list
        Dim uTextZ2 As String
        Dim uSelstartZ2 As Long
        Dim uSellengthZ2 As Long
    End Structure
    Private UndoTableZ2() As UnDnZ2
    Private UndoPossitionZ2 As Long
    Private TextPossitionZ2 As Long
    Private TextchangeFlagZ2 As Boolean
    ''' <summary>
    ''' Third copy, for CityBoxF1, driven by UndoZ3, RedoZ3 and CityBoxF1b_TextChanged.
    ''' </summary>
    Private Structure UnDnZ3 'Undo/Redo list
        Dim uTextZ3 As String
        Dim uSelstartZ3 As Long
        Dim uSellengthZ3 As Long
    End Structure
    Private UndoTableZ3() As UnDnZ3
    Private UndoPossitionZ3 As Long
    Private TextPossitionZ3 As Long
    Private TextchangeFlagZ3 As Boolean
    ''' <summary>
    ''' Fourth copy, for NameBoxF2 (the last-name box searched by SearchCustomer3), driven by
    ''' UndoZ4, RedoZ4 and NameBoxF2b_TextChanged.
    ''' </summary>
    Private Structure UnDnZ4 'Undo/Redo list
        Dim uTextZ4 As String
        Dim uSelstartZ4 As Long
        Dim uSellengthZ4 As Long
    End Structure
    Private UndoTableZ4() As UnDnZ4
    Private UndoPossitionZ4 As Long
    Private TextPossitionZ4 As Long
    Private TextchangeFlagZ4 As Boolean
    ''' <summary>
    ''' Fifth copy, for ProvinceBoxF1, driven by UndoZ5, RedoZ5 and ProvinceBoxF1b_TextChanged.
    ''' </summary>
    Private Structure UnDnZ5 'Undo/Redo list
        Dim uTextZ5 As String
        Dim uSelstartZ5 As Long
        Dim uSellengthZ5 As Long
    End Structure
    Private UndoTableZ5() As UnDnZ5
    Private UndoPossitionZ5 As Long
    Private TextPossitionZ5 As Long
    Private TextchangeFlagZ5 As Boolean
    ''' <summary>
    ''' Makes the window behave like a dialog over Form1: it is kept on top and Form1 is disabled
    ''' until Form5_FormClosed enables it again. Writing "1" to Form1.Form5Box1 records that this
    ''' form is showing; the closing handler writes "0".
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Prevent use of Quit menu option
        QuitToolStripMenuItem.Enabled = False

        'Set title text
        Dim TitleStr As String = "Customer information"
        If TitleStr = "" Then
            ' Falls back to the application title that Form1 exposes when the local title text is
            ' empty.
            Me.Text = Form1.AppTitle
        Else
            Me.Text = TitleStr
        End If
        'Set topmost attribute
        Me.TopMost = True

        'Disable Form1
        Form1.Enabled = False
        'Toggle form visibility memory boxes
        Form1.Form5Box1.Text = "1"
    End Sub
    ''' <summary>
    ''' Reverses what Form5_Load did to Form1 and saves the window's left, top, width and height as
    ''' text in Form1's boxes. The numbers are converted to strings implicitly on assignment.
    ''' </summary>
    Private Sub Form5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Enable Form1
        Form1.Enabled = True
        'Toggle form visibility memory boxes
        Form1.Form5Box1.Text = "0"

        'Set form coordinates in memory boxes
        Form1.Form5LBox1.Text = Me.Left
        Form1.Form5TBox1.Text = Me.Top
        Form1.Form5WBox1.Text = Me.Width
        Form1.Form5HBox1.Text = Me.Height

        ' The fade-in timer is stopped first so that its Tick cannot raise Opacity while the loop
        ' below lowers it.
        TimerO.Enabled = False
        ' The fade-out runs in ten steps: iOP takes the values 100, 90 and so on down to 10,
        ' giving Opacity 1.0 down to 0.1. With a 5 ms sleep per step, the loop holds the UI thread
        ' for at least 50 ms.
        Dim iOP As Integer = 100
        Do
            Opacity = iOP / 100
            ' The window is repainted at each level because the loop never returns to the message
            ' loop until it ends, so nothing would be painted otherwise.
            Me.Refresh()
            System.Threading.Thread.Sleep(5)
            iOP = iOP - 10
        Loop While iOP >= 10
    End Sub
    ''' <summary>
    ''' Fade-in step. Each tick adds 0.25, so from an opacity of 0 the form is fully opaque after
    ''' four ticks (0.25, 0.5, 0.75, 1.0), and the timer then turns itself off.
    ''' </summary>
    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick
        Opacity += 0.25
        If Opacity >= 1 Then
            TimerO.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sends Cut to whichever edit control has focus. RichTextBox and TextBox are separate
    ''' TextBoxBase types, so at most one of the two branches runs, and any other active control is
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
    ''' <summary>
    ''' Same dispatch as the Cut handler, for Copy.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Copy()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Copy()
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, for Paste. Whether Paste is allowed at all is decided in Timer0_Tick, which
    ''' disables the item for read-only boxes or when the clipboard holds no text.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).Paste()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).Paste()
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, for SelectAll.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then
            CType(ActiveControl, RichTextBox).SelectAll()
        End If

        If TypeOf ActiveControl Is TextBox Then
            CType(ActiveControl, TextBox).SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' The handlers ending in 1 repeat the four above for the second set of edit menu items.
    ''' Timer0_Tick and TUndoT1_Tick keep the enabled state of both sets identical.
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
    ''' Runs on every tick and enables each edit command in both menu sets only when it would have
    ''' an effect on the active control. Because the state is recalculated every tick, no other
    ''' handler needs to update these items after a selection or clipboard change.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        If TypeOf ActiveControl Is TextBox Then
            ' Copy and Cut need a selection; with none they stay disabled.
            If CType(ActiveControl, TextBox).SelectionLength > 0 Then 'Copy
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                ' Cut also needs an editable box because it removes text. Copy works on read-only
                ' text too.
                If CType(ActiveControl, TextBox).ReadOnly = False Then 'Cut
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
            ' Paste needs both text on the clipboard and a box that is not read-only.
            If Clipboard.ContainsText Then 'Paste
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
            ' SelectAll is offered only when there is at least one character to select.
            If CType(ActiveControl, TextBox).TextLength >= 1 Then 'SelectAll
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        ElseIf TypeOf ActiveControl Is RichTextBox Then
            If CType(ActiveControl, RichTextBox).SelectionLength > 0 Then 'Copy
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                'Cut
                CutToolStripMenuItem.Enabled = True
                CutToolStripMenuItem1.Enabled = True
            Else
                CopyToolStripMenuItem.Enabled = False
                CopyToolStripMenuItem1.Enabled = False
                CutToolStripMenuItem.Enabled = False
                CutToolStripMenuItem1.Enabled = False
            End If
            If Clipboard.ContainsText Then 'Paste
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
            If CType(ActiveControl, RichTextBox).TextLength >= 1 Then 'SelectAll
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        Else
            ' When the focus is on a button, list or other control, every edit command in both
            ' menus is disabled.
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
        'Unused
    End Sub
    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns False when t contains a comma, period, forward slash, backslash, apostrophe or
    ''' double quote, and True otherwise. For example, "O'Neil" gives False and "Smith" gives True.
    ''' The argument must not be Nothing, because IndexOfAny is called on it directly.
    ''' </summary>
    Function ValidChars(ByVal t As String) As Boolean
        Dim achar As Char()
        achar = New Char() {",", ".", "/", "\", "'", ControlChars.Quote}
        If t.IndexOfAny(achar) >= 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Builds a digit string from the current local date and time followed by a tick-based suffix.
    ''' The date parts are concatenated without padding, so the length of the result varies with the
    ''' values.
    ''' </summary>
    Function GetTSecs() As String 'For Date Comparing
        ' Masking with Integer.MaxValue clears the sign bit, so the tick count is never negative
        ' even after Environment.TickCount wraps.
        Dim cTS As Long = Environment.TickCount And Integer.MaxValue
        Dim cTD As System.DateTime = System.DateTime.Now
        ' Below 100 the suffix is "0" followed by the count, so 42 becomes "042" but 7 becomes
        ' only "07".
        If cTS < 100 Then
            GetTSecs = (cTD.Year) & (cTD.Month) & (cTD.Day) & (cTD.Hour) & (cTD.Minute) & (cTD.Second) & "0" & (cTS)
        Else
            ' Right turns the number into text and keeps its last three digits, so a count of
            ' 1234567 gives "567".
            GetTSecs = (cTD.Year) & (cTD.Month) & (cTD.Day) & (cTD.Hour) & (cTD.Minute) & (cTD.Second) & (Microsoft.VisualBasic.Right(cTS, 3))
        End If
    End Function
    Private Sub NumberBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumberBoxF1.KeyDown
        'Unused
    End Sub
    Private Sub NameBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NameBoxF1.KeyDown
        'Unused
    End Sub
    Private Sub NameBoxF2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NameBoxF2.KeyDown
        'Unused
    End Sub
    Private Sub CityBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CityBoxF1.KeyDown
        'Unused
    End Sub
    Private Sub ProvinceBoxF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProvinceBoxF1.KeyDown
        'Unused
    End Sub
    ''' <summary>
    ''' ValidT1_Tick enables this button only when NumberBoxF1 holds text, so a search never starts
    ''' from an empty box.
    ''' </summary>
    Private Sub NumberButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberButton1.Click
        SearchCustomer1(NumberBoxF1.Text)
    End Sub
    ''' <summary>
    ''' Lists every customer whose cNumber equals t0 exactly. Each match becomes a ListView5 row
    ''' with the columns number, first name, last name and cTSecs. The fourth column is hidden by
    ''' LSV5T1_Tick, and EditButton1_Click and DeleteButton1_Click read it as the record key.
    ''' </summary>
    Sub SearchCustomer1(ByVal t0 As String)
        ' Old results are cleared before the query, so a search that finds nothing leaves the list
        ' empty rather than showing earlier matches.
        ListView5.Items.Clear()

        Dim cDs01 As New DataSet
        Dim sQl01 As String = "Select cNumber,cFirst,cLast,cTSecs From Customers WHERE cNumber = ?"
        Dim dA01 As New OleDb.OleDbDataAdapter(sQl01, Form1.MyConnection)
        ' OleDb binds "?" placeholders by position, and there is only one here. A Nothing argument
        ' is replaced by an empty string so that the parameter always has a value.
        dA01.SelectCommand.Parameters.AddWithValue("?", If(t0, ""))
        ' Fill opens Form1.MyConnection if it is closed and returns it to its earlier state
        ' afterwards. The rows land in a table named Customers inside the new DataSet.
        dA01.Fill(cDs01, "Customers")
        Dim rOws01 As Integer = cDs01.Tables("Customers").Rows.Count

        ' When nothing matches, status label 2 is shown and StatusL2 is started. Its first tick
        ' hides the label again, so the message is only brief.
        If rOws01 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            ' Row i maps to one ListViewItem. The item text is column 0 (cNumber), and columns 1
            ' to 3 (cFirst, cLast, cTSecs) become sub-items 1 to 3, in the same order as the
            ' SELECT list.
            For i As Integer = 0 To cDs01.Tables("Customers").Rows.Count - 1
                Dim l1 As String
                l1 = cDs01.Tables("Customers").Rows(i).Item(0)
                Dim lvwS As New ListViewItem(l1)
                ListView5.Items.Add(lvwS)
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(1))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(2))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(3))
            Next
        End If
    End Sub
    Private Sub FirstButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstButton1.Click
        SearchCustomer2(NameBoxF1.Text)
    End Sub
    ''' <summary>
    ''' Same as SearchCustomer1 but matches cFirst. It is called from FirstButton1 with the text of
    ''' NameBoxF1.
    ''' </summary>
    Sub SearchCustomer2(ByVal t0 As String)
        ListView5.Items.Clear()

        Dim cDs01 As New DataSet
        Dim sQl01 As String = "Select cNumber,cFirst,cLast,cTSecs From Customers WHERE cFirst = ?"
        Dim dA01 As New OleDb.OleDbDataAdapter(sQl01, Form1.MyConnection)
        dA01.SelectCommand.Parameters.AddWithValue("?", If(t0, ""))
        dA01.Fill(cDs01, "Customers")
        Dim rOws01 As Integer = cDs01.Tables("Customers").Rows.Count

        If rOws01 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To cDs01.Tables("Customers").Rows.Count - 1
                Dim l1 As String
                l1 = cDs01.Tables("Customers").Rows(i).Item(0)
                Dim lvwS As New ListViewItem(l1)
                ListView5.Items.Add(lvwS)
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(1))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(2))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(3))
            Next
        End If
    End Sub
    Private Sub LastButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastButton1.Click
        SearchCustomer3(NameBoxF2.Text)
    End Sub
    ''' <summary>
    ''' Same as SearchCustomer1 but matches cLast. It is called from LastButton1 with the text of
    ''' NameBoxF2.
    ''' </summary>
    Sub SearchCustomer3(ByVal t0 As String)
        ListView5.Items.Clear()

        Dim cDs01 As New DataSet
        Dim sQl01 As String = "Select cNumber,cFirst,cLast,cTSecs From Customers WHERE cLast = ?"
        Dim dA01 As New OleDb.OleDbDataAdapter(sQl01, Form1.MyConnection)
        dA01.SelectCommand.Parameters.AddWithValue("?", If(t0, ""))
        dA01.Fill(cDs01, "Customers")
        Dim rOws01 As Integer = cDs01.Tables("Customers").Rows.Count

        If rOws01 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To cDs01.Tables("Customers").Rows.Count - 1
                Dim l1 As String
                l1 = cDs01.Tables("Customers").Rows(i).Item(0)
                Dim lvwS As New ListViewItem(l1)
                ListView5.Items.Add(lvwS)
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(1))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(2))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(3))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same as SearchCustomer1 but matches cCity. It is called from CityButton1 with the text of
    ''' CityBoxF1.
    ''' </summary>
    Sub SearchCustomer4(ByVal t0 As String)
        ListView5.Items.Clear()

        Dim cDs01 As New DataSet
        Dim sQl01 As String = "Select cNumber,cFirst,cLast,cTSecs From Customers WHERE cCity = ?"
        Dim dA01 As New OleDb.OleDbDataAdapter(sQl01, Form1.MyConnection)
        dA01.SelectCommand.Parameters.AddWithValue("?", If(t0, ""))
        dA01.Fill(cDs01, "Customers")
        Dim rOws01 As Integer = cDs01.Tables("Customers").Rows.Count

        If rOws01 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To cDs01.Tables("Customers").Rows.Count - 1
                Dim l1 As String
                l1 = cDs01.Tables("Customers").Rows(i).Item(0)
                Dim lvwS As New ListViewItem(l1)
                ListView5.Items.Add(lvwS)
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(1))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(2))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(3))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Runs the city search. The button is enabled only while CityBoxF1 is non-empty.
    ''' </summary>
    Private Sub CityButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CityButton1.Click
        SearchCustomer4(CityBoxF1.Text)
    End Sub
    ''' <summary>
    ''' Runs the province search. The button is enabled only while ProvinceBoxF1 is non-empty.
    ''' </summary>
    Private Sub ProvinceButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvinceButton1.Click
        SearchCustomer5(ProvinceBoxF1.Text)
    End Sub
    ''' <summary>
    ''' Same as SearchCustomer1 but matches cProvince. Like the other searches, it shows the same
    ''' four columns whichever field was searched.
    ''' </summary>
    Sub SearchCustomer5(ByVal t0 As String)
        ListView5.Items.Clear()

        Dim cDs01 As New DataSet
        Dim sQl01 As String = "Select cNumber,cFirst,cLast,cTSecs From Customers WHERE cProvince = ?"
        Dim dA01 As New OleDb.OleDbDataAdapter(sQl01, Form1.MyConnection)
        dA01.SelectCommand.Parameters.AddWithValue("?", If(t0, ""))
        dA01.Fill(cDs01, "Customers")
        Dim rOws01 As Integer = cDs01.Tables("Customers").Rows.Count

        If rOws01 = 0 Then
            ToolStripStatusLabel2.Visible = True
            StatusL2.Enabled = True
        Else
            For i As Integer = 0 To cDs01.Tables("Customers").Rows.Count - 1
                Dim l1 As String
                l1 = cDs01.Tables("Customers").Rows(i).Item(0)
                Dim lvwS As New ListViewItem(l1)
                ListView5.Items.Add(lvwS)
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(1))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(2))
                lvwS.SubItems.Add(cDs01.Tables("Customers").Rows(i).Item(3))
            Next
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer: the first tick after a failed search hides the "no match" label and stops
    ''' the timer until the next failed search starts it again.
    ''' </summary>
    Private Sub StatusL2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusL2.Tick
        ToolStripStatusLabel2.Visible = False
        StatusL2.Enabled = False
    End Sub
    ''' <summary>
    ''' Polls the five search boxes and enables each search button only while its own box holds at
    ''' least one character. Len returns 0 for an empty or Nothing string, so an empty box always
    ''' disables its button.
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
        If Len(CityBoxF1.Text) >= 1 Then
            CityButton1.Enabled = True
        Else
            CityButton1.Enabled = False
        End If
        If Len(ProvinceBoxF1.Text) >= 1 Then
            ProvinceButton1.Enabled = True
        Else
            ProvinceButton1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets the cTSecs column to zero width on every tick, so it goes back to zero even if the user
    ''' drags it wider. The value stays in the item and is still readable by code.
    ''' </summary>
    Private Sub LSV5T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LSV5T1.Tick
        ListView5.Columns(3).Width = 0 '- column 3 with timestamp will not be displayed
    End Sub
    ''' <summary>
    ''' Okay, Edit and Delete all read SelectedItems(0). Enabling them only while at least one row
    ''' is selected is what keeps that index valid when they run.
    ''' </summary>
    Private Sub ListView5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView5.SelectedIndexChanged
        If ListView5.SelectedItems.Count >= 1 Then
            OkayButton1.Enabled = True
            EditButton1.Enabled = True
            DeleteButton1.Enabled = True
        Else
            OkayButton1.Enabled = False
            EditButton1.Enabled = False
            DeleteButton1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Passes the selected customer to Form3 and closes this window, which also re-enables Form1
    ''' through Form5_FormClosed.
    ''' </summary>
    Private Sub OkayButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkayButton1.Click
        ' At least one entry must exist in Form1.ListView2 before Form3 is opened. Otherwise the
        ' user gets a message and this window stays open.
        If Form1.ListView2.Items.Count = 0 Then
            MsgBox("There must be at least one room available.")
            Exit Sub
        End If

        ' Form3 is shown before it is positioned, so the coordinates set below are applied to the
        ' window that is already showing.
        Form3.Show()

        ' Without saved coordinates, Form3 is top-aligned with Form1 and centred on it
        ' horizontally. Otherwise the saved left and top values are parsed with CInt.
        If Form1.Form3LBox1.Text = "" Or Form1.Form3TBox1.Text = "" Then
            Form3.Top = Form1.Top

            ' Both branches give Form1.Left + (Form1.Width - Form3.Width) / 2. For example, with
            ' Form1 800 wide and Form3 600 wide, Form3.Left is Form1.Left + 100; with Form3 1000
            ' wide, it is Form1.Left - 100.
            If Form1.Width >= Form3.Width Then
                Form3.Left = Form1.Left + ((Form1.Width - Form3.Width) / 2)
            Else
                Form3.Left = Form1.Left - ((Form3.Width - Form1.Width) / 2)
            End If
        Else
            Form3.Left = CInt(Form1.Form3LBox1.Text)
            Form3.Top = CInt(Form1.Form3TBox1.Text)
        End If

        ' Only the first selected row is used, even if several are selected.
        Dim ListCount As Integer = ListView5.SelectedItems(0).Index
        Form3.ComboBox1.Text = ListView5.Items(ListCount).SubItems(0).Text
        ' Builds the display name from sub-items 1 (first name) and 2 (last name). If only one of
        ' them is filled, that one is used alone; if both are filled, they are joined with a
        ' space, so "Ann" and "Lee" give "Ann Lee".
        If ListView5.Items(ListCount).SubItems(1).Text = "" And ListView5.Items(ListCount).SubItems(2).Text <> "" Then
            Form3.InfoBoxF1.Text = ListView5.Items(ListCount).SubItems(2).Text
        ElseIf ListView5.Items(ListCount).SubItems(1).Text <> "" And ListView5.Items(ListCount).SubItems(2).Text = "" Then
            Form3.InfoBoxF1.Text = ListView5.Items(ListCount).SubItems(1).Text
        ElseIf ListView5.Items(ListCount).SubItems(1).Text = "" And ListView5.Items(ListCount).SubItems(1).Text = "" Then
            Form3.InfoBoxF1.Text = ""
        Else
            Form3.InfoBoxF1.Text = ListView5.Items(ListCount).SubItems(1).Text & " " & ListView5.Items(ListCount).SubItems(2).Text
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads the selected customer's full record into Form6 for editing and then closes this
    ''' window. The record is found by the cTSecs value in hidden sub-item 3.
    ''' </summary>
    Private Sub EditButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton1.Click
        Dim ListCount As Integer = ListView5.SelectedItems(0).Index
        Dim tSecs As String = ListView5.Items(ListCount).SubItems(3).Text
        Dim cDs01 As New DataSet
        Dim rOws01 As Integer

        ' SELECT * is used, so the reads below depend on the Customers table's column order.
        ' Column 3 holds the number, 4 the phone, 5 the first name, 7 the last name, 8 and 9 the
        ' address lines, 10 the city, 11 the province, 12 the country, 13 the first notes, 14 the
        ' card numbers, 15 the card type, 16 to 18 the day, month and year, and 19 the second
        ' notes.
        Dim sQl01 As String = "Select * From Customers WHERE cTSecs = ?"
        Dim dA01 As New OleDb.OleDbDataAdapter(sQl01, Form1.MyConnection)
        dA01.SelectCommand.Parameters.AddWithValue("?", tSecs)
        dA01.Fill(cDs01, "Customers")
        rOws01 = cDs01.Tables("Customers").Rows.Count

        ' If the key no longer matches a row, the user is told, and Form6 is never shown, so this
        ' window stays open.
        If rOws01 = 0 Then
            MsgBox("An error occurred while " & Form1.AppTitle & " tried to refer to the selected customer record.")
            Exit Sub
        End If
        Form6.Show()
        ' The country and card lists are filled, with their index-0 placeholders selected, before
        ' any field is loaded. This order lets the stored values assigned later replace the
        ' placeholders instead of being overwritten by them.
        CustomerCountry()
        CustomerCards()

        ' Form6 is positioned like Form3 in OkayButton1_Click, except that it is centred on this
        ' window rather than on Form1.
        If Form1.Form6LBox1.Text = "" Or Form1.Form6TBox1.Text = "" Then
            Form6.Top = Me.Top
            If Me.Width >= Form6.Width Then
                Form6.Left = Me.Left + ((Me.Width - Form6.Width) / 2)
            Else
                Form6.Left = Me.Left - ((Form6.Width - Me.Width) / 2)
            End If
        Else
            Form6.Left = CInt(Form1.Form6LBox1.Text)
            Form6.Top = CInt(Form1.Form6TBox1.Text)
        End If
        Try
            Form6.TSecsBox1.Text = tSecs
            ' The stored number goes to both NumberBox0 and NumberBoxF1, so Form6 has a copy of
            ' the value as loaded alongside the one the user may change.
            Form6.NumberBox0.Text = cDs01.Tables("Customers").Rows(0).Item(3)
            Form6.NumberBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(3)
            Form6.PhoneBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(4)
            Form6.NameBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(5)
            Form6.NameBoxF2.Text = cDs01.Tables("Customers").Rows(0).Item(7)
            Form6.AddressBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(8)
            Form6.AddressBoxF2.Text = cDs01.Tables("Customers").Rows(0).Item(9)
            Form6.CityBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(10)
            Form6.ProvinceBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(11)
            Form6.CountryCombo1.Text = cDs01.Tables("Customers").Rows(0).Item(12)
            Form6.NotesBoxF1.Text = cDs01.Tables("Customers").Rows(0).Item(13)
            ' Column 14 holds the card number as comma-separated text. NthField is asked for
            ' fields 1 to 4 and fills the four card boxes in that order.
            Dim CardGetStr As String = cDs01.Tables("Customers").Rows(0).Item(14)
            Form6.CardBoxF1.Text = NthField(CardGetStr, ",", 1)
            Form6.CardBoxF2.Text = NthField(CardGetStr, ",", 2)
            Form6.CardBoxF3.Text = NthField(CardGetStr, ",", 3)
            Form6.CardBoxF4.Text = NthField(CardGetStr, ",", 4)
            Form6.CardCombo1.Text = cDs01.Tables("Customers").Rows(0).Item(15)
            ' The day, month and year are read as text, joined with spaces and implicitly
            ' converted to a Date for the picker. That conversion depends on the current culture
            ' and throws if the text cannot be parsed.
            Dim cday As String = cDs01.Tables("Customers").Rows(0).Item(16).ToString
            Dim cmonth As String = cDs01.Tables("Customers").Rows(0).Item(17).ToString
            Dim cyear As String = cDs01.Tables("Customers").Rows(0).Item(18).ToString
            Form6.DateTimePicker1.Value = cday & " " & cmonth & " " & cyear
            Form6.NotesBoxF2.Text = cDs01.Tables("Customers").Rows(0).Item(19)
        Catch ex As Exception
            MsgBox("An error has occurred: " & ex.Message)
        Finally
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the country choices to Form6.CountryCombo1 and selects the "- Choose one -" entry at
    ''' index 0. Items are added without clearing the list first, so each call appends another full
    ''' set.
    ''' </summary>
    Sub CustomerCountry()
        Form6.CountryCombo1.Items.Add("- Choose one -")
        Form6.CountryCombo1.Items.Add("Andorra")
        Form6.CountryCombo1.Items.Add("Afghanistan")
        Form6.CountryCombo1.Items.Add("Antigua and Barbuda")
        Form6.CountryCombo1.Items.Add("Anguilla")
        Form6.CountryCombo1.Items.Add("Albania")
        Form6.CountryCombo1.Items.Add("Armenia")
        Form6.CountryCombo1.Items.Add("Netherlands Antilles")
        Form6.CountryCombo1.Items.Add("Angola")
        Form6.CountryCombo1.Items.Add("Antarctica")
        Form6.CountryCombo1.Items.Add("Argentina")
        Form6.CountryCombo1.Items.Add("American Samoa")
        Form6.CountryCombo1.Items.Add("Australia")
        Form6.CountryCombo1.Items.Add("Austria")
        Form6.CountryCombo1.Items.Add("Aruba")
        Form6.CountryCombo1.Items.Add("Azerbaijan")
        Form6.CountryCombo1.Items.Add("Bosnia and Herzegowina")
        Form6.CountryCombo1.Items.Add("Barbados")
        Form6.CountryCombo1.Items.Add("Bangladesh")
        Form6.CountryCombo1.Items.Add("Belgium")
        Form6.CountryCombo1.Items.Add("Burkina Faso")
        Form6.CountryCombo1.Items.Add("Bulgaria")
        Form6.CountryCombo1.Items.Add("Bahrain")
        Form6.CountryCombo1.Items.Add("Burundi")
        Form6.CountryCombo1.Items.Add("Benin")
        Form6.CountryCombo1.Items.Add("Bermuda")
        Form6.CountryCombo1.Items.Add("Brunei Darussalam")
        Form6.CountryCombo1.Items.Add("Bolivia")
        Form6.CountryCombo1.Items.Add("Brazil")
        Form6.CountryCombo1.Items.Add("Bahamas")
        Form6.CountryCombo1.Items.Add("Bhutan")
        Form6.CountryCombo1.Items.Add("Bouvet Island")
        Form6.CountryCombo1.Items.Add("Botswana")
        Form6.CountryCombo1.Items.Add("Belarus")
        Form6.CountryCombo1.Items.Add("Belize")
        Form6.CountryCombo1.Items.Add("Canada")
        Form6.CountryCombo1.Items.Add("Cocos (Keeling) Islands")
        Form6.CountryCombo1.Items.Add("Central African Republic")
        Form6.CountryCombo1.Items.Add("Congo")
        Form6.CountryCombo1.Items.Add("Congo, Democratic Republic of the (Zaire)")
        Form6.CountryCombo1.Items.Add("Switzerland")
        Form6.CountryCombo1.Items.Add("Cote D'Ivoire")
        Form6.CountryCombo1.Items.Add("Cook Islands")
        Form6.CountryCombo1.Items.Add("Chile")
        Form6.CountryCombo1.Items.Add("Cameroon")
        Form6.CountryCombo1.Items.Add("China")
        Form6.CountryCombo1.Items.Add("Colombia")
        Form6.CountryCombo1.Items.Add("Costa Rica")
        Form6.CountryCombo1.Items.Add("Cape Verde")
        Form6.CountryCombo1.Items.Add("Christmas Island")
        Form6.CountryCombo1.Items.Add("Cyprus")
        Form6.CountryCombo1.Items.Add("Czech Republic")
        Form6.CountryCombo1.Items.Add("France")
        Form6.CountryCombo1.Items.Add("Germany")
        Form6.CountryCombo1.Items.Add("Djibouti")
        Form6.CountryCombo1.Items.Add("Denmark")
        Form6.CountryCombo1.Items.Add("Dominica")
        Form6.CountryCombo1.Items.Add("Dominican Republic")
        Form6.CountryCombo1.Items.Add("Ethiopia")
        Form6.CountryCombo1.Items.Add("Algeria")
        Form6.CountryCombo1.Items.Add("Ecuador")
        Form6.CountryCombo1.Items.Add("Estonia")
        Form6.CountryCombo1.Items.Add("Egypt")
        Form6.CountryCombo1.Items.Add("Western Sahara")
        Form6.CountryCombo1.Items.Add("Eritrea")
        Form6.CountryCombo1.Items.Add("Spain")
        Form6.CountryCombo1.Items.Add("Finland")
        Form6.CountryCombo1.Items.Add("Fiji")
        Form6.CountryCombo1.Items.Add("Falkland Islands (Malvinas)")
        Form6.CountryCombo1.Items.Add("Micronesia, Federated States of")
        Form6.CountryCombo1.Items.Add("Faroe Islands")
        Form6.CountryCombo1.Items.Add("Gabon")
        Form6.CountryCombo1.Items.Add("Grenada")
        Form6.CountryCombo1.Items.Add("Georgia")
        Form6.CountryCombo1.Items.Add("French Guiana")
        Form6.CountryCombo1.Items.Add("Ghana")
        Form6.CountryCombo1.Items.Add("Gibraltar")
        Form6.CountryCombo1.Items.Add("Greenland")
        Form6.CountryCombo1.Items.Add("Gambia")
        Form6.CountryCombo1.Items.Add("Guinea")
        Form6.CountryCombo1.Items.Add("Guadeloupe")
        Form6.CountryCombo1.Items.Add("Equatorial Guinea")
        Form6.CountryCombo1.Items.Add("Greece")
        Form6.CountryCombo1.Items.Add("South Georgia/S. Sandwich Islands")
        Form6.CountryCombo1.Items.Add("Guatemala")
        Form6.CountryCombo1.Items.Add("Guam")
        Form6.CountryCombo1.Items.Add("Guinea-Bissau")
        Form6.CountryCombo1.Items.Add("Guyana")
        Form6.CountryCombo1.Items.Add("Hong Kong")
        Form6.CountryCombo1.Items.Add("Heard and Mc Donald Islands")
        Form6.CountryCombo1.Items.Add("Honduras")
        Form6.CountryCombo1.Items.Add("Croatia")
        Form6.CountryCombo1.Items.Add("Haiti")
        Form6.CountryCombo1.Items.Add("Hungary")
        Form6.CountryCombo1.Items.Add("Indonesia")
        Form6.CountryCombo1.Items.Add("Ireland")
        Form6.CountryCombo1.Items.Add("Israel")
        Form6.CountryCombo1.Items.Add("India")
        Form6.CountryCombo1.Items.Add("British Indian Ocean Territory")
        Form6.CountryCombo1.Items.Add("Iceland")
        Form6.CountryCombo1.Items.Add("Italy")
        Form6.CountryCombo1.Items.Add("Jamaica")
        Form6.CountryCombo1.Items.Add("Japan")
        Form6.CountryCombo1.Items.Add("Jordan")
        Form6.CountryCombo1.Items.Add("Kenya")
        Form6.CountryCombo1.Items.Add("Kyrgyzstan")
        Form6.CountryCombo1.Items.Add("Cambodia")
        Form6.CountryCombo1.Items.Add("Kiribati")
        Form6.CountryCombo1.Items.Add("Comoros")
        Form6.CountryCombo1.Items.Add("Saint Kitts and Nevis")
        Form6.CountryCombo1.Items.Add("Korea, Republic of")
        Form6.CountryCombo1.Items.Add("Kuwai")
        Form6.CountryCombo1.Items.Add("Cayman Islands")
        Form6.CountryCombo1.Items.Add("Kazakhstan")
        Form6.CountryCombo1.Items.Add("Lao Peoples Democratic Republic")
        Form6.CountryCombo1.Items.Add("Lebanon")
        Form6.CountryCombo1.Items.Add("Saint Lucia")
        Form6.CountryCombo1.Items.Add("Liechtenstein")
        Form6.CountryCombo1.Items.Add("Sri Lanka")
        Form6.CountryCombo1.Items.Add("Liberia")
        Form6.CountryCombo1.Items.Add("Lesotho")
        Form6.CountryCombo1.Items.Add("Lithuania")
        Form6.CountryCombo1.Items.Add("Luxembourg")
        Form6.CountryCombo1.Items.Add("Latvia")
        Form6.CountryCombo1.Items.Add("Morocco")
        Form6.CountryCombo1.Items.Add("Monaco")
        Form6.CountryCombo1.Items.Add("Moldova, Republic of")
        Form6.CountryCombo1.Items.Add("Madagascar")
        Form6.CountryCombo1.Items.Add("Marshall Islands")
        Form6.CountryCombo1.Items.Add("Macedonia")
        Form6.CountryCombo1.Items.Add("Mali")
        Form6.CountryCombo1.Items.Add("Myanmar")
        Form6.CountryCombo1.Items.Add("Mongolia")
        Form6.CountryCombo1.Items.Add("Macau")
        Form6.CountryCombo1.Items.Add("Northern Mariana Islands")
        Form6.CountryCombo1.Items.Add("Martinique")
        Form6.CountryCombo1.Items.Add("Mauritania")
        Form6.CountryCombo1.Items.Add("Montserrat")
        Form6.CountryCombo1.Items.Add("Malta")
        Form6.CountryCombo1.Items.Add("Mauritius")
        Form6.CountryCombo1.Items.Add("Maldives")
        Form6.CountryCombo1.Items.Add("Malawi")
        Form6.CountryCombo1.Items.Add("Mexico")
        Form6.CountryCombo1.Items.Add("Malaysia")
        Form6.CountryCombo1.Items.Add("Mozambique")
        Form6.CountryCombo1.Items.Add("Namibia")
        Form6.CountryCombo1.Items.Add("New Caledonia")
        Form6.CountryCombo1.Items.Add("Niger")
        Form6.CountryCombo1.Items.Add("Norfolk Island")
        Form6.CountryCombo1.Items.Add("Nigeria")
        Form6.CountryCombo1.Items.Add("Nicaragua")
        Form6.CountryCombo1.Items.Add("Netherlands")
        Form6.CountryCombo1.Items.Add("Norway")
        Form6.CountryCombo1.Items.Add("Nepal")
        Form6.CountryCombo1.Items.Add("Nauru")
        Form6.CountryCombo1.Items.Add("Niue")
        Form6.CountryCombo1.Items.Add("New Zealand")
        Form6.CountryCombo1.Items.Add("Oman")
        Form6.CountryCombo1.Items.Add("Panama")
        Form6.CountryCombo1.Items.Add("Peru")
        Form6.CountryCombo1.Items.Add("French Polynesia")
        Form6.CountryCombo1.Items.Add("Papua New Guinea")
        Form6.CountryCombo1.Items.Add("Philippines")
        Form6.CountryCombo1.Items.Add("Pakistan")
        Form6.CountryCombo1.Items.Add("Poland")
        Form6.CountryCombo1.Items.Add("Saint Pierre and Miquelon")
        Form6.CountryCombo1.Items.Add("Pitcairn")
        Form6.CountryCombo1.Items.Add("Puerto Rico")
        Form6.CountryCombo1.Items.Add("Palestinian Territory, Occupied")
        Form6.CountryCombo1.Items.Add("Portugal")
        Form6.CountryCombo1.Items.Add("Palau")
        Form6.CountryCombo1.Items.Add("Paraguay")
        Form6.CountryCombo1.Items.Add("Qatar")
        Form6.CountryCombo1.Items.Add("Reunion")
        Form6.CountryCombo1.Items.Add("Romania")
        Form6.CountryCombo1.Items.Add("Russian Federation")
        Form6.CountryCombo1.Items.Add("Rwanda")
        Form6.CountryCombo1.Items.Add("Saudi Arabia")
        Form6.CountryCombo1.Items.Add("Solomon Islands")
        Form6.CountryCombo1.Items.Add("Seychelles")
        Form6.CountryCombo1.Items.Add("Sweden")
        Form6.CountryCombo1.Items.Add("Singapore")
        Form6.CountryCombo1.Items.Add("St. Helena")
        Form6.CountryCombo1.Items.Add("Slovenia")
        Form6.CountryCombo1.Items.Add("Svalbard and Jan Mayen Islands")
        Form6.CountryCombo1.Items.Add("Slovakia (Slovak Republic)")
        Form6.CountryCombo1.Items.Add("Sierra Leone")
        Form6.CountryCombo1.Items.Add("San Marino")
        Form6.CountryCombo1.Items.Add("Senegal")
        Form6.CountryCombo1.Items.Add("Somalia")
        Form6.CountryCombo1.Items.Add("Suriname")
        Form6.CountryCombo1.Items.Add("Sao Tome and Principe")
        Form6.CountryCombo1.Items.Add("El Salvador")
        Form6.CountryCombo1.Items.Add("Swaziland")
        Form6.CountryCombo1.Items.Add("Turks and Caicos Islands")
        Form6.CountryCombo1.Items.Add("Chad")
        Form6.CountryCombo1.Items.Add("French Southern Territories")
        Form6.CountryCombo1.Items.Add("Togo")
        Form6.CountryCombo1.Items.Add("Thailand")
        Form6.CountryCombo1.Items.Add("Tajikistan")
        Form6.CountryCombo1.Items.Add("Tokelau")
        Form6.CountryCombo1.Items.Add("Turkmenistan")
        Form6.CountryCombo1.Items.Add("Tunisia")
        Form6.CountryCombo1.Items.Add("Tonga")
        Form6.CountryCombo1.Items.Add("East Timor")
        Form6.CountryCombo1.Items.Add("Turkey")
        Form6.CountryCombo1.Items.Add("Trinidad and Tobago")
        Form6.CountryCombo1.Items.Add("Tuvalu")
        Form6.CountryCombo1.Items.Add("Taiwan")
        Form6.CountryCombo1.Items.Add("Tanzania, United Republic of")
        Form6.CountryCombo1.Items.Add("Ukraine")
        Form6.CountryCombo1.Items.Add("Uganda")
        Form6.CountryCombo1.Items.Add("United Arab Emirates")
        Form6.CountryCombo1.Items.Add("United Kingdom")
        Form6.CountryCombo1.Items.Add("United States Minor Outlying Islands")
        Form6.CountryCombo1.Items.Add("United States of America")
        Form6.CountryCombo1.Items.Add("Uruguay")
        Form6.CountryCombo1.Items.Add("Uzbekistan")
        Form6.CountryCombo1.Items.Add("Vatican City State (Holy See)")
        Form6.CountryCombo1.Items.Add("Saint Vincent and the Grenadines")
        Form6.CountryCombo1.Items.Add("Venezuela")
        Form6.CountryCombo1.Items.Add("Virgin Islands (British)")
        Form6.CountryCombo1.Items.Add("Virgin Islands (U.S.)")
        Form6.CountryCombo1.Items.Add("Viet Nam")
        Form6.CountryCombo1.Items.Add("Vanuatu")
        Form6.CountryCombo1.Items.Add("Wallis and Futuna Islands")
        Form6.CountryCombo1.Items.Add("Samoa")
        Form6.CountryCombo1.Items.Add("Yemen")
        Form6.CountryCombo1.Items.Add("Mayotte")
        Form6.CountryCombo1.Items.Add("Yugoslavia")
        Form6.CountryCombo1.Items.Add("South Africa")
        Form6.CountryCombo1.Items.Add("Zambia")
        Form6.CountryCombo1.Items.Add("Zimbabwe")
        ' The trailing empty entry gives the list an item whose text is blank.
        Form6.CountryCombo1.Items.Add("")
        ' Selecting index 0 shows the placeholder until a stored country is assigned to the
        ' combo's Text.
        Form6.CountryCombo1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills Form6.CardCombo1 the same way, with a placeholder at index 0 followed by three card
    ''' types. It also appends without clearing.
    ''' </summary>
    Sub CustomerCards()
        Form6.CardCombo1.Items.Add("- Choose one -")
        Form6.CardCombo1.Items.Add("Visa")
        Form6.CardCombo1.Items.Add("MasterCard")
        Form6.CardCombo1.Items.Add("American Express")
        Form6.CardCombo1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Deletes the selected customer, matched by its cTSecs key, from the Customers table and from
    ''' the list.
    ''' </summary>
    Private Sub DeleteButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton1.Click
        Dim row As Integer = ListView5.SelectedItems(0).Index
        ' Sub-item 3 is the hidden cTSecs column, filled by the search routines.
        Dim tSecs As String = ListView5.Items(row).SubItems(3).Text
        Dim hkField As Boolean = False
        ' When B02_Read.set007 equals "1" the confirmation prompt is skipped and deletion goes
        ' ahead. Otherwise the user must answer Yes.
        If B02_Read.set007 = "1" Then
            hkField = True
        Else
            If MessageBox.Show("Are you sure you want to delete this customer record?", "Confirm deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                hkField = True
            End If
        End If
        If hkField Then
            Try
                Dim sQl01 As String = "Delete From Customers WHERE cTSecs = ?"
                ' Unlike Fill, ExecuteNonQuery does not open the connection, so Form1.MyConnection
                ' must already be open here. The command removes every row that has this cTSecs
                ' value.
                Dim myCommand01 As New OleDb.OleDbCommand(sQl01, Form1.MyConnection)
                myCommand01.Parameters.AddWithValue("?", tSecs)
                myCommand01.ExecuteNonQuery()
                ' The list row is removed only after the database delete succeeds. If the command
                ' throws, the error is shown and the list is left as it was.
                ListView5.Items.RemoveAt(row)
                ' Shows status label 1 and starts StatusL1, whose first tick hides it again.
                ToolStripStatusLabel1.Visible = True
                StatusL1.Enabled = True
            Catch ex As Exception
                MsgBox("An error has occured: " & ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer for the deletion message, with the same pattern as StatusL2_Tick.
    ''' </summary>
    Private Sub StatusL1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusL1.Tick
        ToolStripStatusLabel1.Visible = False
        StatusL1.Enabled = False
    End Sub
    ''' <summary>
    ''' Steps NumberBoxF1 back one snapshot. For example, after typing "1", "12" and "123" the table
    ''' holds "1", "12" and "123" at indexes 1 to 3 with the position at 3; undo moves to 2 and
    ''' restores "12". At position 0 nothing happens.
    ''' </summary>
    Private Sub UndoZ1()
        If TextPossitionZ1 <> 0 Then
            ' The flag is raised before Text changes so that NumberBoxF1b_TextChanged does not
            ' record the restored text as a new entry.
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 - 1
            NumberBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            ' The selection is restored after the text because assigning Text resets the caret.
            ' The stored Long values are narrowed to Integer on assignment.
            NumberBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            NumberBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            NumberBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Steps forward one snapshot, but only while entries beyond the current position survive.
    ''' Continuing the undo example, position 2 is below UndoPossitionZ1 = 3, so redo restores
    ''' "123".
    ''' </summary>
    Private Sub RedoZ1()
        If TextPossitionZ1 < UndoPossitionZ1 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 + 1
            NumberBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            NumberBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            NumberBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            NumberBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records a snapshot after each change the user makes. If the box was at position 2 after an
    ''' undo and the user types, the new text goes to index 3 and the array is shrunk to end there,
    ''' so older redo entries are lost and redo becomes unavailable.
    ''' </summary>
    Private Sub NumberBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberBoxF1.TextChanged
        If TextchangeFlagZ1 = False Then
            TextPossitionZ1 = TextPossitionZ1 + 1
            ' ReDim Preserve keeps indexes 0 to TextPossitionZ1 and drops anything higher. The
            ' array therefore grows by one per recorded change.
            ReDim Preserve UndoTableZ1(TextPossitionZ1)
            UndoPossitionZ1 = TextPossitionZ1
            UndoTableZ1(TextPossitionZ1).uSellengthZ1 = NumberBoxF1.SelectionLength
            UndoTableZ1(TextPossitionZ1).uSelstartZ1 = NumberBoxF1.SelectionStart
            UndoTableZ1(TextPossitionZ1).uTextZ1 = NumberBoxF1.Text
        Else
            TextchangeFlagZ1 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for NameBoxF1, the same as UndoZ1 but using the Z2 history.
    ''' </summary>
    Private Sub UndoZ2()
        If TextPossitionZ2 <> 0 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 - 1
            NameBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
            NameBoxF1.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            NameBoxF1.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            NameBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for NameBoxF1, the same as RedoZ1 but using the Z2 history.
    ''' </summary>
    Private Sub RedoZ2()
        If TextPossitionZ2 < UndoPossitionZ2 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 + 1
            NameBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
            NameBoxF1.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            NameBoxF1.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            NameBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records NameBoxF1 snapshots in the same way as NumberBoxF1b_TextChanged.
    ''' </summary>
    Private Sub NameBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBoxF1.TextChanged
        If TextchangeFlagZ2 = False Then
            TextPossitionZ2 = TextPossitionZ2 + 1
            ReDim Preserve UndoTableZ2(TextPossitionZ2)
            UndoPossitionZ2 = TextPossitionZ2
            UndoTableZ2(TextPossitionZ2).uSellengthZ2 = NameBoxF1.SelectionLength
            UndoTableZ2(TextPossitionZ2).uSelstartZ2 = NameBoxF1.SelectionStart
            UndoTableZ2(TextPossitionZ2).uTextZ2 = NameBoxF1.Text
        Else
            TextchangeFlagZ2 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for CityBoxF1 using the Z3 history.
    ''' </summary>
    Private Sub UndoZ3()
        If TextPossitionZ3 <> 0 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 - 1
            CityBoxF1.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
            CityBoxF1.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            CityBoxF1.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            CityBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for CityBoxF1 using the Z3 history.
    ''' </summary>
    Private Sub RedoZ3()
        If TextPossitionZ3 < UndoPossitionZ3 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 + 1
            CityBoxF1.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
            CityBoxF1.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            CityBoxF1.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            CityBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records CityBoxF1 snapshots in the same way as NumberBoxF1b_TextChanged.
    ''' </summary>
    Private Sub CityBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CityBoxF1.TextChanged
        If TextchangeFlagZ3 = False Then
            TextPossitionZ3 = TextPossitionZ3 + 1
            ReDim Preserve UndoTableZ3(TextPossitionZ3)
            UndoPossitionZ3 = TextPossitionZ3
            UndoTableZ3(TextPossitionZ3).uSellengthZ3 = CityBoxF1.SelectionLength
            UndoTableZ3(TextPossitionZ3).uSelstartZ3 = CityBoxF1.SelectionStart
            UndoTableZ3(TextPossitionZ3).uTextZ3 = CityBoxF1.Text
        Else
            TextchangeFlagZ3 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for NameBoxF2 using the Z4 history.
    ''' </summary>
    Private Sub UndoZ4()
        If TextPossitionZ4 <> 0 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 - 1
            NameBoxF2.Text = UndoTableZ4(TextPossitionZ4).uTextZ4
            NameBoxF2.SelectionStart = UndoTableZ4(TextPossitionZ4).uSelstartZ4
            NameBoxF2.SelectionLength = UndoTableZ4(TextPossitionZ4).uSellengthZ4
            NameBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for NameBoxF2 using the Z4 history.
    ''' </summary>
    Private Sub RedoZ4()
        If TextPossitionZ4 < UndoPossitionZ4 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 + 1
            NameBoxF2.Text = UndoTableZ4(TextPossitionZ4).uTextZ4
            NameBoxF2.SelectionStart = UndoTableZ4(TextPossitionZ4).uSelstartZ4
            NameBoxF2.SelectionLength = UndoTableZ4(TextPossitionZ4).uSellengthZ4
            NameBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records NameBoxF2 snapshots in the same way as NumberBoxF1b_TextChanged.
    ''' </summary>
    Private Sub NameBoxF2b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBoxF2.TextChanged
        If TextchangeFlagZ4 = False Then
            TextPossitionZ4 = TextPossitionZ4 + 1
            ReDim Preserve UndoTableZ4(TextPossitionZ4)
            UndoPossitionZ4 = TextPossitionZ4
            UndoTableZ4(TextPossitionZ4).uSellengthZ4 = NameBoxF2.SelectionLength
            UndoTableZ4(TextPossitionZ4).uSelstartZ4 = NameBoxF2.SelectionStart
            UndoTableZ4(TextPossitionZ4).uTextZ4 = NameBoxF2.Text
        Else
            TextchangeFlagZ4 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for ProvinceBoxF1 using the Z5 history.
    ''' </summary>
    Private Sub UndoZ5()
        If TextPossitionZ5 <> 0 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 - 1
            ProvinceBoxF1.Text = UndoTableZ5(TextPossitionZ5).uTextZ5
            ProvinceBoxF1.SelectionStart = UndoTableZ5(TextPossitionZ5).uSelstartZ5
            ProvinceBoxF1.SelectionLength = UndoTableZ5(TextPossitionZ5).uSellengthZ5
            ProvinceBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for ProvinceBoxF1 using the Z5 history.
    ''' </summary>
    Private Sub RedoZ5()
        If TextPossitionZ5 < UndoPossitionZ5 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 + 1
            ProvinceBoxF1.Text = UndoTableZ5(TextPossitionZ5).uTextZ5
            ProvinceBoxF1.SelectionStart = UndoTableZ5(TextPossitionZ5).uSelstartZ5
            ProvinceBoxF1.SelectionLength = UndoTableZ5(TextPossitionZ5).uSellengthZ5
            ProvinceBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records ProvinceBoxF1 snapshots in the same way as NumberBoxF1b_TextChanged.
    ''' </summary>
    Private Sub ProvinceBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvinceBoxF1.TextChanged
        If TextchangeFlagZ5 = False Then
            TextPossitionZ5 = TextPossitionZ5 + 1
            ReDim Preserve UndoTableZ5(TextPossitionZ5)
            UndoPossitionZ5 = TextPossitionZ5
            UndoTableZ5(TextPossitionZ5).uSellengthZ5 = ProvinceBoxF1.SelectionLength
            UndoTableZ5(TextPossitionZ5).uSelstartZ5 = ProvinceBoxF1.SelectionStart
            UndoTableZ5(TextPossitionZ5).uTextZ5 = ProvinceBoxF1.Text
        Else
            TextchangeFlagZ5 = False
        End If
    End Sub
    ''' <summary>
    ''' Enables Undo and Redo in both menu sets according to the history of whichever search box has
    ''' focus. When no search box has focus, both commands are disabled.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick
        ' Before a box's first change its history array is Nothing, and Count on it throws. The
        ' Catch handles that case by disabling Undo.
        Try
            ' Counts whether any branch enabled Undo. If none did, the check at the end disables
            ' it.
            Dim iCount2 As Integer = 0
            If NumberBoxF1.Focused = True Then
                ' Undo is offered only while the focused box is non-empty, even if its history
                ' could take it back further.
                If NumberBoxF1.Text <> "" Then
                    If UndoTableZ1.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        iCount2 += 1
                    End If
                End If
            ElseIf NameBoxF1.Focused = True Then
                If NameBoxF1.Text <> "" Then
                    If UndoTableZ2.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        iCount2 += 1
                    End If
                End If
            ElseIf CityBoxF1.Focused = True Then
                If CityBoxF1.Text <> "" Then
                    If UndoTableZ3.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        iCount2 += 1
                    End If
                End If
            ElseIf NameBoxF2.Focused = True Then
                If NameBoxF2.Text <> "" Then
                    If UndoTableZ4.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        iCount2 += 1
                    End If
                End If
            ElseIf ProvinceBoxF1.Focused = True Then
                If ProvinceBoxF1.Text <> "" Then
                    If UndoTableZ5.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        iCount2 += 1
                    End If
                End If
            End If
            ' Reached when no search box has focus, or when the focused one is empty or has no
            ' history.
            If iCount2 = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If
        Catch ex As Exception
            UndoToolStripMenuItem.Enabled = False
            UndoToolStripMenuItem1.Enabled = False
        End Try
        ' Redo needs no Try because it compares only the two Long positions, which start at 0 and
        ' never touch the array. Redo is offered while the current position is below the last
        ' recorded one.
        Dim iCount3 As Integer = 0
        If NumberBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                iCount3 += 1
            End If
        ElseIf NameBoxF1.Focused = True Then
            If TextPossitionZ2 < UndoPossitionZ2 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                iCount3 += 1
            End If
        ElseIf CityBoxF1.Focused = True Then
            If TextPossitionZ3 < UndoPossitionZ3 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                iCount3 += 1
            End If
        ElseIf NameBoxF2.Focused = True Then
            If TextPossitionZ4 < UndoPossitionZ4 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                iCount3 += 1
            End If
        ElseIf ProvinceBoxF1.Focused = True Then
            If TextPossitionZ5 < UndoPossitionZ5 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                iCount3 += 1
            End If
        End If
        ' Disables Redo when the focused box has nothing ahead of its position or no search box
        ' has focus.
        If iCount3 = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Applies undo to whichever search box has focus. The five Focused checks mirror the ones in
    ''' TUndoT1_Tick, so the command acts on the box whose state enabled it.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        If NumberBoxF1.Focused = True Then
            UndoZ1()
        ElseIf NameBoxF1.Focused = True Then
            UndoZ2()
        ElseIf CityBoxF1.Focused = True Then
            UndoZ3()
        ElseIf NameBoxF2.Focused = True Then
            UndoZ4()
        ElseIf ProvinceBoxF1.Focused = True Then
            UndoZ5()
        End If
    End Sub

    ''' <summary>
    ''' Applies redo to the focused search box, using the same dispatch as the Undo handler.
    ''' </summary>
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If NumberBoxF1.Focused = True Then
            RedoZ1()
        ElseIf NameBoxF1.Focused = True Then
            RedoZ2()
        ElseIf CityBoxF1.Focused = True Then
            RedoZ3()
        ElseIf NameBoxF2.Focused = True Then
            RedoZ4()
        ElseIf ProvinceBoxF1.Focused = True Then
            RedoZ5()
        End If
    End Sub
    ''' <summary>
    ''' Undo for the second menu set, with the same dispatch as UndoToolStripMenuItem_Click.
    ''' </summary>
    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        If NumberBoxF1.Focused = True Then
            UndoZ1()
        ElseIf NameBoxF1.Focused = True Then
            UndoZ2()
        ElseIf CityBoxF1.Focused = True Then
            UndoZ3()
        ElseIf NameBoxF2.Focused = True Then
            UndoZ4()
        ElseIf ProvinceBoxF1.Focused = True Then
            UndoZ5()
        End If
    End Sub

    ''' <summary>
    ''' Redo for the second menu set, with the same dispatch as RedoToolStripMenuItem_Click.
    ''' </summary>
    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        If NumberBoxF1.Focused = True Then
            RedoZ1()
        ElseIf NameBoxF1.Focused = True Then
            RedoZ2()
        ElseIf CityBoxF1.Focused = True Then
            RedoZ3()
        ElseIf NameBoxF2.Focused = True Then
            RedoZ4()
        ElseIf ProvinceBoxF1.Focused = True Then
            RedoZ5()
        End If
    End Sub
End Class
