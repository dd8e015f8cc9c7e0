' Lets the user update a room reservation by choosing start and end dates with 12-hour clock
' hours, a free room, a customer and a reservation number, then writing a new row to the Rooms
' table through Form1.MyConnection. A change to an hour box, an AM/PM label or a date picker runs
' tValid. When both hours are acceptable, tValid calls tDiff, which turns both ends into seconds
' from a 1980 reference, checks the range and fills ListView3 with rooms that have no overlapping
' booking. Several timers poll the form: ValidT1 gates the Update button, RSVT1 looks up the
' reservation number for duplicates, and others keep the edit, undo and redo menus in step with
' the focused box. If the form closes without a successful update, FormClosed inserts the row held
' in RoomsBox01 to RoomsBox12 into Rooms.
Imports System.Data.OleDb

Public Class Form9
    ''' <summary>
    ''' Set by tDiff only when the chosen range is positive and allowed. ValidT1_Tick needs it True
    ''' before it enables OkayButton1.
    ''' </summary>
    Dim dIsValid As Boolean = False
    ''' <summary>
    ''' Start and end of the chosen range in seconds from tSecs1980's reference. tDiff writes them,
    ''' and OkayButton1_Click stores them in the new row.
    ''' </summary>
    Dim sTsecs, eTsecs As Long
    ''' <summary>
    ''' Starts True so Update stays disabled until RSVT1_Tick finds no existing row with the entered
    ''' reservation number.
    ''' </summary>
    Dim IsDuplicate As Boolean = True
    ''' <summary>
    ''' Becomes True only after a successful insert in OkayButton1_Click. FormClosed reads it to
    ''' decide whether to put the saved row back.
    ''' </summary>
    Dim IsUpdated As Boolean = False
    ''' <summary>
    ''' Default hours from 0 to 11 shown in HourBoxF1 and HourBoxF2. ValidH1_Tick restores them when
    ''' a box is emptied or holds 12 or more.
    ''' </summary>
    Dim dHour1 As Integer
    Dim dHour2 As Integer
    Dim rFound As Boolean = False

    'Defining data type for Undoing features
    Private Structure UnDnZ1
        Dim uSellengthZ1 As Long
        Dim uSelstartZ1 As Long
        Dim uTextZ1 As String
    End Structure
    ''' <summary>
    ''' Holds one snapshot per recorded change of HourBoxF1: its text plus its selection. The
    ''' TextChanged handler never writes slot 0, so that slot keeps its empty default, and undoing
    ''' down to it clears the box.
    ''' </summary>
    Dim UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' Highest slot that holds a recorded change. RedoZ1 may advance TextPossitionZ1 up to this
    ''' value and no further.
    ''' </summary>
    Dim UndoPossitionZ1 As Long
    ''' <summary>
    ''' Slot currently shown in the box. Undo moves it down, redo moves it up, and a fresh edit
    ''' moves it up and cuts the table off there.
    ''' </summary>
    Dim TextPossitionZ1 As Long
    ''' <summary>
    ''' Set just before undo or redo assigns Text, so the TextChanged handler that fires skips
    ''' recording and clears the flag again.
    ''' </summary>
    Dim TextchangeFlagZ1 As Boolean

    Private Structure UnDnZ2
        Dim uSellengthZ2 As Long
        Dim uSelstartZ2 As Long
        Dim uTextZ2 As String
    End Structure
    ''' <summary>
    ''' The Z2 to Z5 sets repeat the Z1 scheme for HourBoxF2, InfoBoxF1, RSVBoxF1 and NotesBoxF1, in
    ''' that order.
    ''' </summary>
    Dim UndoTableZ2() As UnDnZ2
    Dim UndoPossitionZ2 As Long
    Dim TextPossitionZ2 As Long
    Dim TextchangeFlagZ2 As Boolean

    Private Structure UnDnZ3
        Dim uSellengthZ3 As Long
        Dim uSelstartZ3 As Long
        Dim uTextZ3 As String
    End Structure
    Dim UndoTableZ3() As UnDnZ3
    Dim UndoPossitionZ3 As Long
    Dim TextPossitionZ3 As Long
    Dim TextchangeFlagZ3 As Boolean

    Private Structure UnDnZ4
        Dim uSellengthZ4 As Long
        Dim uSelstartZ4 As Long
        Dim uTextZ4 As String
    End Structure
    Dim UndoTableZ4() As UnDnZ4
    Dim UndoPossitionZ4 As Long
    Dim TextPossitionZ4 As Long
    Dim TextchangeFlagZ4 As Boolean

    Private Structure UnDnZ5
        Dim uSellengthZ5 As Long
        Dim uSelstartZ5 As Long
        Dim uTextZ5 As String
    End Structure
    Dim UndoTableZ5() As UnDnZ5
    Dim UndoPossitionZ5 As Long
    Dim TextPossitionZ5 As Long
    Dim TextchangeFlagZ5 As Boolean

    ''' <summary>
    ''' Prepares the window before it is shown: title, topmost, default hours from set015 and
    ''' set016, the indicator on Form1, and Form1 disabled so only this form takes input until
    ''' FormClosed enables it again.
    ''' </summary>
    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Disables quit button
        QuitToolStripMenuItem.Enabled = False

        'Checks if the title text is empty
        Dim tempTitle As String = "Updating room reservation..."
        If tempTitle = "" Then
            Me.Text = Form1.AppTitle
        Else
            'Assigns value to Text property of this window
            Me.Text = tempTitle
        End If

        'Sets the window always on top of other windows in the screen until closed
        Me.TopMost = True

        'Sets dHour pattern
        '------------------------------------------------------------------------
        'sets the default value of dHour1
        If set015 = "" Or set015 = "0" Then
            dHour1 = 3
            Label7.Text = "PM"
            HourBoxF1.Text = "3"
        Else
            ' Treats set015 as a 24-hour value and splits it into a 12-hour number plus AM/PM. For
            ' example, 15 gives dHour1 3 with PM, 12 gives 0 with PM, and 9 gives 9 with AM. An
            ' empty value or "0" falls back to 3 PM.
            Dim set015i As Integer = CInt(set015)
            If set015i >= 12 Then
                dHour1 = set015i - 12
                Label7.Text = "PM"
            Else
                dHour1 = set015i
                Label7.Text = "AM"
            End If
            ' When the text actually changes, this assignment raises HourBoxF1's TextChanged
            ' handlers, so tValid runs and the undo table records the default as its first entry.
            HourBoxF1.Text = dHour1
        End If

        'sets the default value of dHour2
        If set016 = "" Or set016 = "0" Then
            dHour2 = 10
            Label8.Text = "AM"
            HourBoxF2.Text = "10"
        Else
            ' Splits set016 the same way: 21 gives 9 with PM, and an empty value or "0" falls back
            ' to 10 AM.
            Dim set016i As Integer = CInt(set016)
            If set016i >= 12 Then
                dHour2 = set016i - 12
                Label8.Text = "PM"
            Else
                dHour2 = set016i
                Label8.Text = "AM"
            End If
            HourBoxF2.Text = dHour2
        End If
        '------------------------------------------------------------------------

        'Shows LED
        Form1.Form9Box1.Text = "1"

        'Keeps Form1 disabled when Form9 is in focus
        Form1.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs once the form has closed by any route, including Me.Close in OkayButton1_Click. It
    ''' reverses what Form9_Load set on Form1 and saves the window bounds into Form1's boxes.
    ''' </summary>
    Private Sub Form9_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Restores the original reservation when it is not updated
        If IsUpdated = False Then
            Try
                'Sets SQL command to insert data in the database
                Dim MyUpdateCommand As New OleDbCommand("Insert INTO Rooms (sTsecs,eTsecs,RSVSecs,RoomSecs,Customer,Notes,RSVNum,x1,x2,x3,x4,x5) VALUES (?,?,?,?,?,?,?,?,?,?,?,?)", Form1.MyConnection)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox01.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox02.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox03.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox04.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox05.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox06.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox07.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox08.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox09.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox10.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox11.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RoomsBox12.Text)
                'Executes INSERT command
                MyUpdateCommand.ExecuteNonQuery()
            Catch ex As Exception
                'Displays error message
                MsgBox("An error has occurred: " & ex.Message)
            Finally
            End Try
        End If

        'Releases Form1's disable when form9 is closed
        Form1.Enabled = True

        'Clears LED
        Form1.Form9Box1.Text = "0"

        'Records the left, top, width, and height of the current window
        Form1.Form9LBox1.Text = Me.Left
        Form1.Form9TBox1.Text = Me.Top
        Form1.Form9WBox1.Text = Me.Width
        Form1.Form9HBox1.Text = Me.Height

        'Turns off the opacity timer
        TimerO.Enabled = False

        'Fades out the window before closing 
        Dim tempOp As Integer
        ' Steps the opacity from 1.0 down to 0.1 in ten steps with a 5 ms pause each, about 50 ms
        ' on the UI thread. Refresh repaints each step because no messages are processed in
        ' between.
        For tempOp = 100 To 10 Step -10
            Me.Opacity = tempOp / 100
            Me.Refresh()
            System.Threading.Thread.Sleep(5)
        Next tempOp
    End Sub

    ''' <summary>
    ''' Raises the opacity by 0.25 per tick and stops the timer once the window is fully opaque, so
    ''' from zero it takes four ticks.
    ''' </summary>
    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick
        'Fades in the opacity of the window
        Me.Opacity += 0.25
        If Me.Opacity >= 1 Then
            TimerO.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The menu-bar items and their context-menu twins, whose names end in 1, run identical code.
    ''' RichTextBox and TextBox are sibling types, so at most one of the two checks matches. Any
    ''' other focused control makes the click do nothing.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Cut process
            CType(Me.ActiveControl, RichTextBox).Cut()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Cut process
            CType(Me.ActiveControl, TextBox).Cut()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Copy process
            CType(Me.ActiveControl, RichTextBox).Copy()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Copy process
            CType(Me.ActiveControl, TextBox).Copy()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Paste process
            CType(Me.ActiveControl, RichTextBox).Paste()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Paste process
            CType(Me.ActiveControl, TextBox).Paste()
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Select all process
            CType(Me.ActiveControl, RichTextBox).SelectAll()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Select all process
            CType(Me.ActiveControl, TextBox).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Context-menu copies of the four handlers above, with the same behaviour.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Cut process
            CType(Me.ActiveControl, RichTextBox).Cut()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Cut process
            CType(Me.ActiveControl, TextBox).Cut()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Copy process
            CType(Me.ActiveControl, RichTextBox).Copy()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Copy process
            CType(Me.ActiveControl, TextBox).Copy()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Paste process
            CType(Me.ActiveControl, RichTextBox).Paste()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Paste process
            CType(Me.ActiveControl, TextBox).Paste()
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        'Checks if the active contol is RichTextBox
        If TypeOf (Me.ActiveControl) Is RichTextBox Then
            'Select all process
            CType(Me.ActiveControl, RichTextBox).SelectAll()
        End If
        'Checks if the active control is TextBox
        If TypeOf (Me.ActiveControl) Is TextBox Then
            'Select all process
            CType(Me.ActiveControl, TextBox).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Runs on Timer0's default 100 ms interval to keep the Edit menu and the context menu in step
    ''' with the focused box. Copy and Cut need a selection, and Cut and
    ''' Paste also need ReadOnly to be False. Any other control disables all four items.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        'Checks if the active control is TextBox 
        If TypeOf Me.ActiveControl Is TextBox Then
            ' Check if there is selected text
            If CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then
                'Enables copy button
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                'Checks if ReadOnly property is not true
                If CType(Me.ActiveControl, TextBox).ReadOnly = False Then
                    'Enables cut button
                    CutToolStripMenuItem.Enabled = True
                    CutToolStripMenuItem1.Enabled = True
                Else
                    'Disables cut button
                    CutToolStripMenuItem.Enabled = False
                    CutToolStripMenuItem1.Enabled = False
                End If
            Else
                'Disables copy button
                CopyToolStripMenuItem.Enabled = False
                CopyToolStripMenuItem1.Enabled = False
                'Disables cut button
                CutToolStripMenuItem.Enabled = False
                CutToolStripMenuItem1.Enabled = False
            End If

            'Checks if clipbboard contains text
            If Clipboard.ContainsText = True Then
                'Checks if ReadOnly property is not true 
                If CType(Me.ActiveControl, TextBox).ReadOnly = False Then
                    'Enables paste button
                    PasteToolStripMenuItem.Enabled = True
                    PasteToolStripMenuItem1.Enabled = True
                Else
                    'Disables paste button
                    PasteToolStripMenuItem.Enabled = False
                    PasteToolStripMenuItem1.Enabled = False
                End If
            Else
                'Disables paste button
                PasteToolStripMenuItem.Enabled = False
                PasteToolStripMenuItem1.Enabled = False
            End If

            'Checks if there is any text
            If CType(Me.ActiveControl, TextBox).TextLength >= 1 Then
                'Enables select all button
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                'Disable select all button
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
            'Checks if the active control is RichTextBox
        ElseIf TypeOf Me.ActiveControl Is RichTextBox Then
            'Check if there is selected text
            If CType(Me.ActiveControl, RichTextBox).SelectionLength > 0 Then
                'Enables copy button
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                'Enables cut button
                CutToolStripMenuItem.Enabled = True
                CutToolStripMenuItem1.Enabled = True
            Else
                'Disables copy button
                CopyToolStripMenuItem.Enabled = False
                CopyToolStripMenuItem1.Enabled = False
                'Disables cut button
                CutToolStripMenuItem.Enabled = False
                CutToolStripMenuItem1.Enabled = False
            End If
            'Checks if clipbboard contains text
            If Clipboard.ContainsText = True Then
                'Checks if ReadOnly property is not true 
                If CType(Me.ActiveControl, RichTextBox).ReadOnly = False Then
                    'Enables paste button
                    PasteToolStripMenuItem.Enabled = True
                    PasteToolStripMenuItem1.Enabled = True
                Else
                    'Disables paste button
                    PasteToolStripMenuItem.Enabled = False
                    PasteToolStripMenuItem1.Enabled = False
                End If
            Else
                'Disables paste button
                PasteToolStripMenuItem.Enabled = False
                PasteToolStripMenuItem1.Enabled = False
            End If

            'Checks if there is any text
            If CType(Me.ActiveControl, RichTextBox).TextLength >= 1 Then
                'Enables select all button
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                'Disable select all button
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        Else
            'Disable edit buttons for ToolStripMenuItem and ContextMenuStrip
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
    ''' Runs on the ValidH1 timer. An empty hour box, or a numeric value of 12 or more, is put back
    ''' to its default: "15" becomes dHour1. Other non-numeric text such as "ab" stays, and tValid
    ''' rejects it.
    ''' </summary>
    Private Sub ValidH1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidH1.Tick
        Dim txtH1 = HourBoxF1.Text

        If txtH1 = "" Then
            ' Assigning Text raises both HourBoxF1 TextChanged handlers, so validation runs again
            ' and the reset is recorded for undo.
            HourBoxF1.Text = dHour1
        ElseIf IsNumeric(txtH1) AndAlso CInt(txtH1) >= 12 Then
            HourBoxF1.Text = dHour1
        End If

        Dim txtH2 = HourBoxF2.Text

        If txtH2 = "" Then
            HourBoxF2.Text = dHour2
        ElseIf IsNumeric(txtH2) AndAlso CInt(txtH2) >= 12 Then
            HourBoxF2.Text = dHour2
        End If

    End Sub

    ''' <summary>
    ''' Flips the AM/PM label of the start hour and validates again, because the same hour text now
    ''' means a time 12 hours away.
    ''' </summary>
    Private Sub Label7_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label7.MouseClick
        If Label7.Text = "AM" Then
            Label7.Text = "PM"
        Else
            Label7.Text = "AM"
        End If
        tValid()
    End Sub

    Private Sub Label8_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label8.MouseClick
        If Label8.Text = "AM" Then
            Label8.Text = "PM"
        Else
            Label8.Text = "AM"
        End If
        tValid()
    End Sub

    ''' <summary>
    ''' HourBoxF1.TextChanged has two handlers: this one only validates, while
    ''' HourBoxF1b_TextChanged records undo history.
    ''' </summary>
    Private Sub HourBoxF1a1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF1.TextChanged
        tValid()
    End Sub

    Private Sub HourBoxF2a1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF2.TextChanged
        tValid()
    End Sub

    ''' <summary>
    ''' Any date change recomputes the range and the free-room list through tValid.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        tValid()
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        tValid()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'Displays a cusomter name in InfoBoxF1 based on the selected Cusomter ID 
        If ComboBox1.SelectedIndex = 0 Then
            InfoBoxF1.Text = ""
        Else
            Dim tempIndex As Integer = ComboBox1.SelectedIndex - 1
            InfoBoxF1.Text = ListView1.Items(tempIndex).SubItems(1).Text
        End If
    End Sub

    ''' <summary>
    ''' Converts a date and an hour into whole seconds from the 1980 reference built on the next
    ''' line. h0 must lie between 0 and 23 or the Date constructor throws, and tDiff keeps it there
    ''' with hours 0 to 11 plus 12 for PM. Minutes and seconds are zero, so the result is exact. For
    ''' example, 9 and 15 on the same day differ by 21600.
    ''' </summary>
    Function tSecs1980(ByVal y0 As Integer, ByVal m0 As Integer, ByVal d0 As Integer, ByVal h0 As Integer) As Long
        Dim tDateS As Date = New Date(1980, 1, 1, 0, 0, 0)
        Dim tDateE As Date = New Date(y0, m0, d0, h0, 0, 0)
        tSecs1980 = tDateE.Subtract(tDateS).TotalSeconds
    End Function

    ''' <summary>
    ''' Splits a positive second count into {days, hours, minutes, seconds}. The smaller-range
    ''' branches give the same result the last branch would. For example, 93600 gives {1, 2, 0, 0}
    ''' and 3725 gives {0, 1, 2, 5}.
    ''' </summary>
    Private Function xTimeTick(ByVal t0 As ULong) As Integer()
        Dim tDy, tHr, tMn, tSc As Integer
        If t0 < 60 Then
            tDy = 0
            tHr = 0
            tMn = 0
            tSc = t0
        ElseIf t0 >= 60 And t0 < 3600 Then
            tDy = 0
            tHr = 0
            tMn = Math.Floor(t0 / 60)
            tSc = t0 - tMn * 60
        ElseIf t0 >= 3600 And t0 < 86400 Then
            tDy = 0
            tHr = Math.Floor(t0 / 3600)
            tMn = Math.Floor((t0 - tHr * 3600) / 60)
            tSc = t0 - tHr * 3600 - tMn * 60
        Else
            tDy = Math.Floor(t0 / 86400)
            tHr = Math.Floor((t0 - tDy * 86400) / 3600)
            tMn = Math.Floor((t0 - tDy * 86400 - tHr * 3600) / 60)
            tSc = t0 - tDy * 86400 - tHr * 3600 - tMn * 60
        End If
        xTimeTick = {tDy, tHr, tMn, tSc}
    End Function

    ''' <summary>
    ''' Accepts an hour only as one of the exact strings "0" to "11", so " 3", "03" and "12" all
    ''' fail. tDiff runs only when both boxes pass, which keeps its CInt calls away from unparsable
    ''' text.
    ''' </summary>
    Sub tValid()
        'Validates input time and check if it's in the right range or not
        Dim txtH1 = HourBoxF1.Text
        Dim tvH1 As Integer
        If txtH1 = "0" Or txtH1 = "1" Or txtH1 = "2" Or txtH1 = "3" _
           Or txtH1 = "4" Or txtH1 = "5" Or txtH1 = "6" Or txtH1 = "7" _
           Or txtH1 = "8" Or txtH1 = "9" _
           Or txtH1 = "10" Or txtH1 = "11" Then
            tvH1 = 1
        Else
            tvH1 = 0
        End If
        Dim txtH2 = HourBoxF2.Text
        Dim tvH2 As Integer
        If txtH2 = "0" Or txtH2 = "1" Or txtH2 = "2" Or txtH2 = "3" _
           Or txtH2 = "4" Or txtH2 = "5" Or txtH2 = "6" Or txtH2 = "7" _
           Or txtH2 = "8" Or txtH2 = "9" _
           Or txtH2 = "10" Or txtH2 = "11" Then
            tvH2 = 1
        Else
            tvH2 = 0
        End If
        If tvH1 = 1 And tvH2 = 1 Then
            tDiff()
        End If
    End Sub

    ''' <summary>
    ''' Builds 24-hour times from the pickers and the AM/PM labels, stores sTsecs and eTsecs,
    ''' decides whether the range is acceptable, shows its length and refreshes the free-room list.
    ''' Every failure path leaves dIsValid False and ListView3 disabled.
    ''' </summary>
    Sub tDiff()
        'Calculates time difference between 2 dates and their times
        Dim d1, h1, d2, h2, m1, m2, y1, y2 As Integer

        Dim txtH1 = HourBoxF1.Text
        Dim tvH1 As Integer
        ' Repeats tValid's exact-string check, and the range test below also requires both flags
        ' to be set.
        If txtH1 = "0" Or txtH1 = "1" Or txtH1 = "2" Or txtH1 = "3" _
           Or txtH1 = "4" Or txtH1 = "5" Or txtH1 = "6" Or txtH1 = "7" _
           Or txtH1 = "8" Or txtH1 = "9" _
           Or txtH1 = "10" Or txtH1 = "11" Then
            tvH1 = 1
        Else
            tvH1 = 0
        End If
        Dim txtH2 = HourBoxF2.Text
        Dim tvH2 As Integer
        If txtH2 = "0" Or txtH2 = "1" Or txtH2 = "2" Or txtH2 = "3" _
           Or txtH2 = "4" Or txtH2 = "5" Or txtH2 = "6" Or txtH2 = "7" _
           Or txtH2 = "8" Or txtH2 = "9" _
           Or txtH2 = "10" Or txtH2 = "11" Then
            tvH2 = 1
        Else
            tvH2 = 0
        End If

        y1 = DateTimePicker1.Value.Year
        m1 = DateTimePicker1.Value.Month
        d1 = DateTimePicker1.Value.Day

        ' PM adds 12, giving hours from 0 to 23. "11" PM becomes 23 and "0" PM becomes 12, which
        ' is how noon is entered, while "0" AM is midnight.
        Dim tempTime As Integer
        If Label7.Text = "AM" Then
            tempTime = CInt(HourBoxF1.Text)
        Else
            tempTime = CInt(HourBoxF1.Text) + 12
        End If
        h1 = tempTime

        y2 = DateTimePicker2.Value.Year
        m2 = DateTimePicker2.Value.Month
        d2 = DateTimePicker2.Value.Day
        If Label8.Text = "AM" Then
            tempTime = CInt(HourBoxF2.Text)
        Else
            tempTime = CInt(HourBoxF2.Text) + 12
        End If
        h2 = tempTime

        ' Both ends are whole hours, so their difference is a multiple of 3600. A start at 3 PM
        ' one day and an end at 10 AM the next day gives 68400, which is 19 hours.
        sTsecs = tSecs1980(y1, m1, d1, h1)
        eTsecs = tSecs1980(y2, m2, d2, h2)
        ' A zero or negative range fails here, so a start and an end at the same hour are
        ' rejected.
        If (eTsecs - sTsecs) > 0 And tvH1 = 1 And tvH2 = 1 Then
            Dim dVal1 As Integer = 0
            Dim t1 As DateTime = DateTime.Now
            ' The current time is cut to the whole hour before comparing, so during 14:xx a start
            ' of 14:00 already counts as past.
            Dim tempTS As Long = tSecs1980(t1.Year, t1.Month, t1.Day, t1.Hour)
            ' If either end is at or before that hour, the warning icon appears. With set006 = "1"
            ' such a range still passes; any other value rejects it.
            If sTsecs <= tempTS Or eTsecs <= tempTS Then
                WarnBox1.Image = My.Resources.warning16
                If set006 = "1" Then
                    dVal1 = 1
                Else
                    dVal1 = 0
                End If
            Else
                WarnBox1.Image = Nothing
                dVal1 = 1
            End If

            If dVal1 = 1 Then
                ValidBox1.Image = My.Resources.accept1_16

                ' Only days and hours are shown, since minutes and seconds are always zero here.
                ' 68400 gives "0 day 19 hours" and 93600 gives "1 day 2 hours". The plural needs 2
                ' or more, so 0 and 1 stay singular.
                Dim timeTRange As Integer() = xTimeTick(eTsecs - sTsecs)
                Dim tempDay, tempHour As String
                If timeTRange(0) >= 2 Then
                    tempDay = timeTRange(0).ToString & " days "
                Else
                    tempDay = timeTRange(0).ToString & " day "
                End If
                If timeTRange(1) >= 2 Then
                    tempHour = timeTRange(1).ToString & " hours"
                Else
                    tempHour = timeTRange(1).ToString & " hour"
                End If
                Label5.Text = tempDay & tempHour

                dIsValid = True
                ' Clearing RoomBox1 drops any room picked for an earlier range, so Update stays
                ' disabled until a room is chosen from the new list.
                RoomBox1.Text = ""
                SearchRooms(sTsecs, eTsecs)
                ListView3.Enabled = True
            Else
                ' Reached when the range is positive but lies in the past and set006 is not "1",
                ' so the duration label is cleared as well.
                ValidBox1.Image = My.Resources.accept0_16
                Label5.Text = ""
                dIsValid = False
                ListView3.Enabled = False
            End If
        Else
            ' Reached when an hour is not acceptable or the end is not after the start.
            ValidBox1.Image = My.Resources.accept0_16
            Label5.Text = ""
            dIsValid = False
            ListView3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on the ValidT1 timer and enables OkayButton1 only when all six checks pass: a valid
    ''' range, a non-blank room, a customer name when set008 is "1", a reservation number found
    ''' unused, a non-empty reservation number, and a combo text other than the placeholder.
    ''' </summary>
    Private Sub ValidT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidT1.Tick
        'Validates date and time inputs
        Dim tVof0, tVof1, tVof2, tVof3, tVof4, tVof5 As Integer
        If dIsValid = True Then
            tVof0 = 1
        Else
            tVof0 = 0
        End If
        If RoomBox1.Text <> "" Then
            ' A room value made only of spaces counts as no room.
            If Replace(RoomBox1.Text, " ", "") <> "" Then
                tVof1 = 1
            Else
                tVof1 = 0
            End If
        Else
            tVof1 = 0
        End If
        ' When set008 holds any other value, the customer name is optional.
        If set008 = "1" Then
            If Len(InfoBoxF1.Text) >= 1 Then
                tVof2 = 1
            Else
                tVof2 = 0
            End If
        Else
            tVof2 = 1
        End If
        If IsDuplicate = False Then
            tVof3 = 1
        Else
            tVof3 = 0
        End If
        If Len(RSVBoxF1.Text) >= 1 Then
            tVof4 = 1
            ToolStripStatusLabel1.Visible = False
        Else
            tVof4 = 0
            ToolStripStatusLabel1.Visible = True
        End If
        ' The comparison is by text, so only the exact placeholder string fails here, and an empty
        ' combo text passes.
        If ComboBox1.Text <> "- Choose one -" Then
            tVof5 = 1
        Else
            tVof5 = 0
        End If


        If tVof0 = 1 And tVof1 = 1 And tVof2 = 1 And tVof3 = 1 And tVof4 = 1 And tVof5 = 1 Then
            OkayButton1.Enabled = True
        Else
            OkayButton1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Undo and redo in RSVBoxF1 also set its Text, so they raise this handler too and cause a
    ''' fresh lookup.
    ''' </summary>
    Private Sub RSVBoxF1A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSVBoxF1.TextChanged
        IsDuplicate = True
        RSVT1.Enabled = True
    End Sub

    ''' <summary>
    ''' Debounces the lookup. A change in RSVBoxF1 enables this one-second timer, so the query runs
    ''' after typing pauses, not on every keystroke. RSVBoxF1A_TextChanged sets IsDuplicate until
    ''' then, and while the box is empty nothing is queried.
    ''' </summary>
    Private Sub RSVT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSVT1.Tick
        ' With empty text the timer stays enabled and IsDuplicate stays True, so this check
        ' repeats on every tick until something is typed.
        If Len(RSVBoxF1.Text) >= 1 Then
            Dim tempRsv As String
            tempRsv = RSVBoxF1.Text

            Dim dsCT As New DataSet
            ' Passes the number as a parameter, and only the count of matching rows is used.
            Dim MyDACT = New OleDbDataAdapter("Select RSVNum From Rooms WHERE RSVNum = ?", Form1.MyConnection)
            MyDACT.SelectCommand.Parameters.AddWithValue("?", tempRsv)
            MyDACT.Fill(dsCT, "Rooms")
            Dim rowCountCT As Integer = dsCT.Tables("Rooms").Rows.Count()
            ' Any row whose RSVNum equals the entered text marks it as duplicate, which keeps Update
            ' disabled through ValidT1_Tick.
            If rowCountCT = 0 Then
                ToolStripStatusLabel2.Visible = False
                IsDuplicate = False
            Else
                ToolStripStatusLabel2.Visible = True
                IsDuplicate = True
            End If
            ' Stopping the timer here means one lookup after each change; the next change enables
            ' it again.
            RSVT1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists in ListView3 each room from Form1.ListView2 that has no Rooms row for its id
    ''' overlapping the span from startSecs to endSecs. Column 0 of ListView2 holds the name and
    ''' column 1 the room id. One query runs per room.
    ''' </summary>
    Sub SearchRooms(startSecs As Long, endSecs As Long)
        ListView3.Clear()
        Dim i1 As Integer = 0
        Dim i2 As Integer
        For i2 = i1 To Form1.ListView2.Items.Count - 1
            Dim rNameT As String = Form1.ListView2.Items(i2).SubItems(0).Text
            Dim rSecsT As String = Form1.ListView2.Items(i2).SubItems(1).Text
            Dim dsCT As New DataSet
            ' A booking clashes when it starts before the new end and ends after the new start.
            ' For a booking from 10 to 20 and a request from 20 to 30, 10 < 30 holds but 20 > 20
            ' does not, so back-to-back bookings are allowed.
            Dim MyDACT = New OleDbDataAdapter("Select RoomSecs From Rooms WHERE RoomSecs = ?" & _
                                              " And sTSecs < " & endSecs & _
                                              " And eTSecs > " & startSecs & _
                                              "", Form1.MyConnection)
            MyDACT.SelectCommand.Parameters.AddWithValue("?", rSecsT)
            MyDACT.Fill(dsCT, "Rooms")
            Dim rowCountCT As Integer = dsCT.Tables("Rooms").Rows.Count()
            If rowCountCT = 0 Then
                ' Puts the name in the first column and the room id in the second, which
                ' ListView3_SelectedIndexChanged copies into RoomBox1.
                ListView3.Items.Add(rNameT).SubItems.Add(rSecsT)
            End If
        Next
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        If ListView3.SelectedItems.Count >= 1 Then
            Dim tempIndex As Integer
            ' Only the first selected item is used.
            tempIndex = ListView3.SelectedItems(0).Index
            RoomBox1.Text = ListView3.Items(tempIndex).SubItems(1).Text
        Else
            ' With nothing selected, RoomBox1 is emptied, and ValidT1_Tick then treats that as no
            ' room chosen.
            RoomBox1.Text = ""
        End If
    End Sub

    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the new reservation row. This column list starts with Customer, unlike the one in
    ''' FormClosed. The values go in this order: name, start, end, generated RSVSecs, room id,
    ''' notes, reservation number, combo text into x1, and "0" for x2 to x5.
    ''' </summary>
    Private Sub OkayButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkayButton1.Click
        'Get rSecs from RoomBox1
        Dim tempRm As String
        tempRm = RoomBox1.Text
        If IsNothing(tempRm) = True Then
            MsgBox(Form1.AppTitle & " encountered an error when trying to refer to the selected room.")
        Else
            Try
                'Records a new row of data in Rooms table
                'Sets SQL command to insert data to the database
                Dim MyUpdateCommand As New OleDbCommand("Insert INTO Rooms (Customer,sTsecs,eTsecs,RSVSecs,RoomSecs,Notes,RSVNum,x1,x2,x3,x4,x5) VALUES (?,?,?,?,?,?,?,?,?,?,?,?)", Form1.MyConnection)
                'Checks if an item is selected in ComboBox1
                Dim strComboBox1 As String
                ' An empty combo text or an empty customer name is stored as "0" rather than as an
                ' empty string.
                If ComboBox1.Text = "" Then
                    strComboBox1 = "0"
                Else
                    strComboBox1 = ComboBox1.Text
                End If
                'Checks if there is text in InfoBoxF1
                Dim strInfoBoxF1 As String
                If InfoBoxF1.Text = "" Then
                    strInfoBoxF1 = "0"
                Else
                    strInfoBoxF1 = InfoBoxF1.Text
                End If

                'Adds the entered data as parameters
                MyUpdateCommand.Parameters.AddWithValue("?", strInfoBoxF1)
                MyUpdateCommand.Parameters.AddWithValue("?", sTsecs)
                MyUpdateCommand.Parameters.AddWithValue("?", eTsecs)
                ' RSVSecs receives GetTSecs' timestamp string with a V prefix.
                MyUpdateCommand.Parameters.AddWithValue("?", "V" & GetTSecs())
                MyUpdateCommand.Parameters.AddWithValue("?", tempRm)
                MyUpdateCommand.Parameters.AddWithValue("?", NotesBoxF1.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", RSVBoxF1.Text)
                MyUpdateCommand.Parameters.AddWithValue("?", strComboBox1)
                MyUpdateCommand.Parameters.AddWithValue("?", "0")
                MyUpdateCommand.Parameters.AddWithValue("?", "0")
                MyUpdateCommand.Parameters.AddWithValue("?", "0")
                MyUpdateCommand.Parameters.AddWithValue("?", "0")
                'Executes INSERT command
                MyUpdateCommand.ExecuteNonQuery()
                'Displays status message 
                Form1.ToolStripStatusLabel2.Visible = True
                ' Everything from here to Me.Close runs only after the insert succeeded; a failed
                ' insert leaves the form open with IsUpdated False. IsUpdated must be set before
                ' Me.Close, because FormClosed reads it during that call to decide whether to
                ' reinsert the saved row.
                Form1.ToolStripStatusLabel2.Text = "Reservation updated...   "
                Form1.StatusL2.Enabled = True

                'Refreshes the reservation table
                Form1.RoomRead()

                'Records IsUpdate to true
                IsUpdated = True

                'Closes this window
                Me.Close()
            Catch ex As Exception
                'Displays error message
                MsgBox("An error has occurred: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a digit string from the current local date and time with no zero padding, then adds
    ''' three digits from the tick counter. Masking with Integer.MaxValue clears the sign bit, so a
    ''' wrapped negative TickCount becomes non-negative. A tick count of 123456 contributes "456",
    ''' and 57 contributes "057".
    ''' </summary>
    Function GetTSecs() As String
        Dim t0 As Long = System.Environment.TickCount() And Integer.MaxValue
        Dim dt1 As DateTime = DateTime.Now
        If t0 < 100 Then
            GetTSecs = dt1.Year & dt1.Month & dt1.Day & dt1.Hour & dt1.Minute & dt1.Second & "0" & t0
        Else
            GetTSecs = dt1.Year & dt1.Month & dt1.Day & dt1.Hour & dt1.Minute & dt1.Second & Microsoft.VisualBasic.Right(CStr(t0), 3)
        End If
    End Function

    ''' <summary>
    ''' Returns True when i lies in the inclusive range from s to e. With s = 9 and e = 17, both 9
    ''' and 17 pass and 18 fails.
    ''' </summary>
    Function IsStartHour(s As Integer, e As Integer, i As Integer) As Boolean
        If i >= s Then
            If i <= e Then
                IsStartHour = True
            Else
                IsStartHour = False
            End If
        Else
            IsStartHour = False
        End If
    End Function
    ''' <summary>
    ''' Returns True when i is at most e, with no lower bound. With e = 17, both 0 and 17 pass and
    ''' 18 fails.
    ''' </summary>
    Function IsEndHour(e As Integer, i As Integer) As Boolean
        If i <= e Then
            IsEndHour = True
        Else
            IsEndHour = False
        End If
    End Function

    ''' <summary>
    ''' Steps back one recorded change of HourBoxF1 and restores its text and selection. Setting the
    ''' flag first makes the TextChanged handler skip recording this assignment. At slot 0 nothing
    ''' happens.
    ''' </summary>
    Private Sub UndoZ1()
        If TextPossitionZ1 <> 0 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 - 1
            HourBoxF1.Text = UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1
            HourBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            HourBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            HourBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Moves forward one slot while recorded changes remain above the current one, with the same
    ''' flag handling as UndoZ1.
    ''' </summary>
    Private Sub RedoZ1()
        If TextPossitionZ1 < UndoPossitionZ1 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 + 1
            HourBoxF1.Text = UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1
            HourBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            HourBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            HourBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Records each user change of HourBoxF1. Moving to the next slot and resizing the table to it
    ''' keeps earlier entries and drops any above, so a new edit discards redo history. For example,
    ''' after "1" and then "10", slots 1 and 2 hold them; an undo goes to slot 1, and a new edit
    ''' overwrites slot 2 and sets UndoPossitionZ1 to 2.
    ''' </summary>
    Private Sub HourBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF1.TextChanged
        If TextchangeFlagZ1 = False Then
            TextPossitionZ1 = TextPossitionZ1 + 1
            ReDim Preserve UndoTableZ1(CInt(TextPossitionZ1))
            UndoPossitionZ1 = TextPossitionZ1
            UndoTableZ1(CInt(TextPossitionZ1)).uSellengthZ1 = HourBoxF1.SelectionLength
            UndoTableZ1(CInt(TextPossitionZ1)).uSelstartZ1 = HourBoxF1.SelectionStart
            UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1 = HourBoxF1.Text
        Else
            TextchangeFlagZ1 = False
        End If
    End Sub

    ''' <summary>
    ''' The Z2 methods act on HourBoxF2 exactly as the Z1 ones act on HourBoxF1.
    ''' </summary>
    Private Sub UndoZ2()
        If TextPossitionZ2 <> 0 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 - 1
            HourBoxF2.Text = UndoTableZ2(CInt(TextPossitionZ2)).uTextZ2
            HourBoxF2.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            HourBoxF2.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            HourBoxF2.ScrollToCaret()
        End If
    End Sub

    Private Sub RedoZ2()
        If TextPossitionZ2 < UndoPossitionZ2 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 + 1
            HourBoxF2.Text = UndoTableZ2(CInt(TextPossitionZ2)).uTextZ2
            HourBoxF2.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            HourBoxF2.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            HourBoxF2.ScrollToCaret()
        End If
    End Sub

    Private Sub HourBoxF2b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF2.TextChanged
        If TextchangeFlagZ2 = False Then
            TextPossitionZ2 = TextPossitionZ2 + 1
            ReDim Preserve UndoTableZ2(CInt(TextPossitionZ2))
            UndoPossitionZ2 = TextPossitionZ2
            UndoTableZ2(CInt(TextPossitionZ2)).uSellengthZ2 = HourBoxF2.SelectionLength
            UndoTableZ2(CInt(TextPossitionZ2)).uSelstartZ2 = HourBoxF2.SelectionStart
            UndoTableZ2(CInt(TextPossitionZ2)).uTextZ2 = HourBoxF2.Text
        Else
            TextchangeFlagZ2 = False
        End If
    End Sub

    ''' <summary>
    ''' Same scheme for InfoBoxF1. ComboBox1_SelectedIndexChanged also sets this box's text, and
    ''' those assignments are recorded as changes too.
    ''' </summary>
    Private Sub UndoZ3()
        If TextPossitionZ3 <> 0 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 - 1
            InfoBoxF1.Text = UndoTableZ3(CInt(TextPossitionZ3)).uTextZ3
            InfoBoxF1.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            InfoBoxF1.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            InfoBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub RedoZ3()
        If TextPossitionZ3 < UndoPossitionZ3 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 + 1
            InfoBoxF1.Text = UndoTableZ3(CInt(TextPossitionZ3)).uTextZ3
            InfoBoxF1.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            InfoBoxF1.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            InfoBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub InfoBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoBoxF1.TextChanged
        If TextchangeFlagZ3 = False Then
            TextPossitionZ3 = TextPossitionZ3 + 1
            ReDim Preserve UndoTableZ3(CInt(TextPossitionZ3))
            UndoPossitionZ3 = TextPossitionZ3
            UndoTableZ3(CInt(TextPossitionZ3)).uSellengthZ3 = InfoBoxF1.SelectionLength
            UndoTableZ3(CInt(TextPossitionZ3)).uSelstartZ3 = InfoBoxF1.SelectionStart
            UndoTableZ3(CInt(TextPossitionZ3)).uTextZ3 = InfoBoxF1.Text
        Else
            TextchangeFlagZ3 = False
        End If
    End Sub

    ''' <summary>
    ''' Same scheme for RSVBoxF1. Restoring its text also raises RSVBoxF1A_TextChanged, which starts
    ''' the duplicate check again.
    ''' </summary>
    Private Sub UndoZ4()
        If TextPossitionZ4 <> 0 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 - 1
            RSVBoxF1.Text = UndoTableZ4(CInt(TextPossitionZ4)).uTextZ4
            RSVBoxF1.SelectionStart = UndoTableZ4(TextPossitionZ4).uSelstartZ4
            RSVBoxF1.SelectionLength = UndoTableZ4(TextPossitionZ4).uSellengthZ4
            RSVBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub RedoZ4()
        If TextPossitionZ4 < UndoPossitionZ4 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 + 1
            RSVBoxF1.Text = UndoTableZ4(CInt(TextPossitionZ4)).uTextZ4
            RSVBoxF1.SelectionStart = UndoTableZ4(TextPossitionZ4).uSelstartZ4
            RSVBoxF1.SelectionLength = UndoTableZ4(TextPossitionZ4).uSellengthZ4
            RSVBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub RSVBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSVBoxF1.TextChanged
        If TextchangeFlagZ4 = False Then
            TextPossitionZ4 = TextPossitionZ4 + 1
            ReDim Preserve UndoTableZ4(CInt(TextPossitionZ4))
            UndoPossitionZ4 = TextPossitionZ4
            UndoTableZ4(CInt(TextPossitionZ4)).uSellengthZ4 = RSVBoxF1.SelectionLength
            UndoTableZ4(CInt(TextPossitionZ4)).uSelstartZ4 = RSVBoxF1.SelectionStart
            UndoTableZ4(CInt(TextPossitionZ4)).uTextZ4 = RSVBoxF1.Text
        Else
            TextchangeFlagZ4 = False
        End If
    End Sub

    ''' <summary>
    ''' Same scheme for NotesBoxF1.
    ''' </summary>
    Private Sub UndoZ5()
        If TextPossitionZ5 <> 0 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 - 1
            NotesBoxF1.Text = UndoTableZ5(CInt(TextPossitionZ5)).uTextZ5
            NotesBoxF1.SelectionStart = UndoTableZ5(TextPossitionZ5).uSelstartZ5
            NotesBoxF1.SelectionLength = UndoTableZ5(TextPossitionZ5).uSellengthZ5
            NotesBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub RedoZ5()
        If TextPossitionZ5 < UndoPossitionZ5 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 + 1
            NotesBoxF1.Text = UndoTableZ5(CInt(TextPossitionZ5)).uTextZ5
            NotesBoxF1.SelectionStart = UndoTableZ5(TextPossitionZ5).uSelstartZ5
            NotesBoxF1.SelectionLength = UndoTableZ5(TextPossitionZ5).uSellengthZ5
            NotesBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub NotesBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesBoxF1.TextChanged
        If TextchangeFlagZ5 = False Then
            TextPossitionZ5 = TextPossitionZ5 + 1
            ReDim Preserve UndoTableZ5(CInt(TextPossitionZ5))
            UndoPossitionZ5 = TextPossitionZ5
            UndoTableZ5(CInt(TextPossitionZ5)).uSellengthZ5 = NotesBoxF1.SelectionLength
            UndoTableZ5(CInt(TextPossitionZ5)).uSelstartZ5 = NotesBoxF1.SelectionStart
            UndoTableZ5(CInt(TextPossitionZ5)).uTextZ5 = NotesBoxF1.Text
        Else
            TextchangeFlagZ5 = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on the TUndoT1 timer and considers only whichever of the five boxes has focus. Undo is
    ''' offered when that box has text and its table exists. Before a box's first recorded change
    ''' its table is Nothing, so Enumerable.Count throws and the Catch disables Undo.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick
        'Determines if Undo is possible
        Try
            Dim undoCount As Integer = 0
            If HourBoxF1.Focused = True Then
                ' An empty box keeps Undo disabled even when history exists for it.
                If HourBoxF1.Text <> "" Then
                    Dim undoCountZ1 As Integer
                    undoCountZ1 = Enumerable.Count(UndoTableZ1)
                    If undoCountZ1 >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        undoCount = undoCount + 1
                    End If
                End If
            ElseIf HourBoxF2.Focused = True Then
                If HourBoxF2.Text <> "" Then
                    Dim undoCountZ2 As Integer
                    undoCountZ2 = Enumerable.Count(UndoTableZ2)
                    If undoCountZ2 >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        undoCount = undoCount + 1
                    End If
                End If
            ElseIf InfoBoxF1.Focused = True Then
                If InfoBoxF1.Text <> "" Then
                    Dim undoCountZ3 As Integer
                    undoCountZ3 = Enumerable.Count(UndoTableZ3)
                    If undoCountZ3 >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        undoCount = undoCount + 1
                    End If
                End If
            ElseIf RSVBoxF1.Focused = True Then
                If RSVBoxF1.Text <> "" Then
                    Dim undoCountZ4 As Integer
                    undoCountZ4 = Enumerable.Count(UndoTableZ4)
                    If undoCountZ4 >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        undoCount = undoCount + 1
                    End If
                End If
            ElseIf NotesBoxF1.Focused = True Then
                If NotesBoxF1.Text <> "" Then
                    Dim undoCountZ5 As Integer
                    undoCountZ5 = Enumerable.Count(UndoTableZ5)
                    If undoCountZ5 >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        undoCount = undoCount + 1
                    End If
                End If
            End If
            If undoCount = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If
        Catch ex As Exception
            UndoToolStripMenuItem.Enabled = False
            UndoToolStripMenuItem1.Enabled = False
        End Try
        'Determines if Redo is possible
        Dim RedoCount As Integer = 0
        ' Redo depends only on the slot positions, not on whether the box has text.
        If HourBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RedoCount = RedoCount + 1
            End If
        ElseIf HourBoxF2.Focused = True Then
            If TextPossitionZ2 < UndoPossitionZ2 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RedoCount = RedoCount + 1
            End If
        ElseIf InfoBoxF1.Focused = True Then
            If TextPossitionZ3 < UndoPossitionZ3 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RedoCount = RedoCount + 1
            End If
        ElseIf RSVBoxF1.Focused = True Then
            If TextPossitionZ4 < UndoPossitionZ4 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RedoCount = RedoCount + 1
            End If
        ElseIf NotesBoxF1.Focused = True Then
            If TextPossitionZ5 < UndoPossitionZ5 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RedoCount = RedoCount + 1
            End If

        End If
        If RedoCount = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the click to the undo stack of whichever tracked box has focus; with any other control
    ''' focused, nothing happens.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        If HourBoxF1.Focused = True Then
            UndoZ1()
        ElseIf HourBoxF2.Focused = True Then
            UndoZ2()
        ElseIf InfoBoxF1.Focused = True Then
            UndoZ3()
        ElseIf RSVBoxF1.Focused = True Then
            UndoZ4()
        ElseIf NotesBoxF1.Focused = True Then
            UndoZ5()
        End If
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If HourBoxF1.Focused = True Then
            RedoZ1()
        ElseIf HourBoxF2.Focused = True Then
            RedoZ2()
        ElseIf InfoBoxF1.Focused = True Then
            RedoZ3()
        ElseIf RSVBoxF1.Focused = True Then
            RedoZ4()
        ElseIf NotesBoxF1.Focused = True Then
            RedoZ5()
        End If
    End Sub

    ''' <summary>
    ''' Context-menu versions of the two handlers above, with the same routing.
    ''' </summary>
    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        If HourBoxF1.Focused = True Then
            UndoZ1()
        ElseIf HourBoxF2.Focused = True Then
            UndoZ2()
        ElseIf InfoBoxF1.Focused = True Then
            UndoZ3()
        ElseIf RSVBoxF1.Focused = True Then
            UndoZ4()
        ElseIf NotesBoxF1.Focused = True Then
            UndoZ5()
        End If
    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        If HourBoxF1.Focused = True Then
            RedoZ1()
        ElseIf HourBoxF2.Focused = True Then
            RedoZ2()
        ElseIf InfoBoxF1.Focused = True Then
            RedoZ3()
        ElseIf RSVBoxF1.Focused = True Then
            RedoZ4()
        ElseIf NotesBoxF1.Focused = True Then
            RedoZ5()
        End If
    End Sub
End Class
