' A booking dialog that takes a start and an end as a date picker, an hour box holding 0 to 11 and
' an AM/PM label, and turns both into whole seconds since 1 January 1980. Every change goes
' through tValid, which only calls tDiff when both hour texts are acceptable. tDiff checks the
' order of the two ends and whether either is in the past, shows the length of the stay and calls
' SearchRooms to list the rooms from Form1.ListView2 that have no overlapping booking. Polling
' timers keep the Okay button, the duplicate check on the reservation number and the edit menus up
' to date. Okay inserts one row into Rooms through Form1.MyConnection. Each of five text boxes
' also keeps its own undo/redo history.
Imports System.Data.OleDb
Imports System.Threading

Public Class Form3
    ''' <summary>
    ''' Set only by tDiff: True once the current span is positive and accepted. ValidT1 reads it as
    ''' the first of its six conditions.
    ''' </summary>
    Dim dIsValid As Boolean = False
    ''' <summary>
    ''' Start and end of the last span computed by tDiff, in seconds since 1980. OkayButton1 writes
    ''' exactly these values into the new row.
    ''' </summary>
    Dim sTsecs, eTsecs As Long
    ''' <summary>
    ''' Starts True, so Okay stays disabled until RSVT1 has looked up a non-empty reservation number
    ''' and found no matching row.
    ''' </summary>
    Dim IsDuplicate As Boolean = True
    ''' <summary>
    ''' Hours on the 12-hour dial (0 to 11) chosen at load. ValidH1 puts them back whenever an hour
    ''' box is emptied or given a number of 12 or more.
    ''' </summary>
    Dim dHour1, dHour2 As Integer

    ''' <summary>
    ''' One undo snapshot of a text box: selection length, selection start and the whole text.
    ''' </summary>
    Private Structure UnDnZ1
        Dim uSellengthZ1 As Long
        Dim uSelstartZ1 As Long
        Dim uTextZ1 As String
    End Structure
    ''' <summary>
    ''' Snapshots for HourBoxF1. Slot 0 is never filled by the TextChanged handler, because the
    ''' position is raised before each write, so undoing all the way down leaves the box empty.
    ''' </summary>
    Dim UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' Highest slot that Redo may reach. A new edit sets it to the current position, which drops
    ''' any redo steps above that position.
    ''' </summary>
    Dim UndoPossitionZ1 As Long
    ''' <summary>
    ''' Slot whose snapshot the box currently shows.
    ''' </summary>
    Dim TextPossitionZ1 As Long
    ''' <summary>
    ''' Raised by Undo and Redo just before they set Text, so that the TextChanged they cause clears
    ''' it instead of recording a new snapshot.
    ''' </summary>
    Dim TextchangeFlagZ1 As Boolean

    ''' <summary>
    ''' Same layout as UnDnZ1, for HourBoxF2.
    ''' </summary>
    Private Structure UnDnZ2
        Dim uSellengthZ2 As Long
        Dim uSelstartZ2 As Long
        Dim uTextZ2 As String
    End Structure
    Dim UndoTableZ2() As UnDnZ2
    Dim UndoPossitionZ2 As Long
    Dim TextPossitionZ2 As Long
    Dim TextchangeFlagZ2 As Boolean

    ''' <summary>
    ''' Same layout as UnDnZ1, for InfoBoxF1.
    ''' </summary>
    Private Structure UnDnZ3
        Dim uSellengthZ3 As Long
        Dim uSelstartZ3 As Long
        Dim uTextZ3 As String
    End Structure
    Dim UndoTableZ3() As UnDnZ3
    Dim UndoPossitionZ3 As Long
    Dim TextPossitionZ3 As Long
    Dim TextchangeFlagZ3 As Boolean

    ''' <summary>
    ''' Same layout as UnDnZ1, for RSVBoxF1.
    ''' </summary>
    Private Structure UnDnZ4
        Dim uSellengthZ4 As Long
        Dim uSelstartZ4 As Long
        Dim uTextZ4 As String
    End Structure
    Dim UndoTableZ4() As UnDnZ4
    Dim UndoPossitionZ4 As Long
    Dim TextPossitionZ4 As Long
    Dim TextchangeFlagZ4 As Boolean

    ''' <summary>
    ''' Same layout as UnDnZ1, for NotesBoxF1.
    ''' </summary>
    Private Structure UnDnZ5
        Dim uSellengthZ5 As Long
        Dim uSelstartZ5 As Long
        Dim uTextZ5 As String
    End Structure
    Dim UndoTableZ5() As UnDnZ5
    Dim UndoPossitionZ5 As Long
    Dim TextPossitionZ5 As Long
    Dim TextchangeFlagZ5 As Boolean

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Quit stays disabled while the dialog is open.
        QuitToolStripMenuItem.Enabled = False
        Dim ATL2 As String = "Booking room reservation"
        If ATL2 = "" Then
            Me.Text = Form1.AppTitle
        Else
            Me.Text = ATL2
        End If
        Me.TopMost = True
        ' set015 is read as a 24-hour start hour. Empty or "0" both fall back to 3 PM, so a stored
        ' midnight also becomes 3 PM. For example, "15" gives 3 PM, "12" gives 0 PM (noon in
        ' tDiff) and "9" gives 9 AM. A non-numeric value makes CInt throw.
        If set015 = "" Or set015 = "0" Then
            dHour1 = 3
            Label7.Text = "PM"
            HourBoxF1.Text = "3"
        Else
            If CInt(set015) >= 12 Then
                dHour1 = CInt(set015) - 12
                Label7.Text = "PM"
            Else
                dHour1 = CInt(set015)
                Label7.Text = "AM"
            End If
            HourBoxF1.Text = dHour1
        End If
        ' Same conversion for set016, the end hour, with a default of 10 AM.
        If set016 = "" Or set016 = "0" Then
            dHour2 = 10
            Label8.Text = "AM"
            HourBoxF2.Text = "10"
        Else
            If CInt(set016) >= 12 Then
                dHour2 = CInt(set016) - 12
                Label8.Text = "PM"
            Else
                dHour2 = CInt(set016)
                Label8.Text = "AM"
            End If
            HourBoxF2.Text = dHour2
        End If
        ' While the dialog is open, Form1 is disabled and Form3Box1 reads "1". FormClosed undoes
        ' both.
        Form1.Form3Box1.Text = "1"
        Form1.Enabled = False
    End Sub

    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Form1 gets the dialog's last bounds through its text boxes, so that it can reopen the
        ' dialog in the same place.
        Form1.Enabled = True
        Form1.Form3Box1.Text = "0"
        Form1.Form3LBox1.Text = CStr(Me.Left)
        Form1.Form3TBox1.Text = CStr(Me.Top)
        Form1.Form3WBox1.Text = CStr(Me.Width)
        Form1.Form3HBox1.Text = CStr(Me.Height)
        ' The fade-in timer is stopped first so its ticks cannot raise the opacity again during
        ' the fade-out.
        TimerO.Enabled = False
        Dim XOpacity As Integer = 100
        ' Blocking fade-out on the UI thread. Opacity goes 1.0, 0.9 down to 0.1, ten frames in
        ' all, with at least 5 ms each. The loop ends once the counter drops to 0.
        Do
            Me.Opacity = XOpacity / 100
            Me.Refresh()
            Thread.Sleep(5)
            XOpacity -= 10
        Loop Until XOpacity < 10
    End Sub

    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick
        ' Fades in by a quarter per tick, so the form is fully opaque after at most four ticks
        ' from zero, and then the timer stops itself.
        Me.Opacity += 0.25 ' change 0.25 to various % fade
        If Me.Opacity >= 1 Then TimerO.Enabled = False
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' main menu's cut operation
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).Cut()
        ' Only one of the two type tests can match, because neither box type derives from the
        ' other.
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).Copy()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).Paste()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).SelectAll()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' The context-menu items (suffix 1) repeat the main-menu handlers one for one.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        ' context menu's cut operation
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).Cut()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).Copy()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).Paste()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).SelectAll()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Polls the active control and keeps both copies of Cut, Copy, Paste and Select All, in the
    ''' main menu and in the context menu, enabled or disabled together.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        If TypeOf Me.ActiveControl Is TextBox Then
            ' Copy and Cut need a selection; with none they stay disabled.
            If CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                ' In a TextBox, Cut also needs the box to be editable, while Copy does not.
                If CType(Me.ActiveControl, TextBox).ReadOnly = False Then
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
            ' Paste needs text on the clipboard and an editable box.
            If Clipboard.ContainsText() = True Then
                If CType(Me.ActiveControl, TextBox).ReadOnly = False Then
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
            If CType(Me.ActiveControl, TextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        ElseIf TypeOf Me.ActiveControl Is RichTextBox Then
            ' Unlike the TextBox branch, Cut here follows the selection alone, and ReadOnly is not
            ' checked.
            If CType(Me.ActiveControl, RichTextBox).SelectionLength > 0 Then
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
            If Clipboard.ContainsText() = True Then
                If CType(Me.ActiveControl, RichTextBox).ReadOnly = False Then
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
            If CType(Me.ActiveControl, RichTextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        Else
            ' Focus on any other control disables all eight items.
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
    ''' Polls both hour boxes. An empty box, or a number of 12 or more, is replaced by its default
    ''' hour, so typing "13" turns back into "3" when set015 was unset. Non-numeric text is left for
    ''' tValid to reject. Each reset fires TextChanged and so reaches tValid and the undo history.
    ''' </summary>
    Private Sub ValidH1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidH1.Tick
        ' validating hours
        Dim x As String = HourBoxF1.Text
        If x = "" Then
            HourBoxF1.Text = dHour1
        ElseIf IsNumeric(x) Then
            If CInt(x) >= 12 Then HourBoxF1.Text = dHour1
        End If
        Dim y As String = HourBoxF2.Text
        If y = "" Then
            HourBoxF2.Text = dHour2
        ElseIf IsNumeric(y) Then
            If CInt(y) >= 12 Then HourBoxF2.Text = dHour2
        End If
    End Sub

    Private Sub Label7_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label7.MouseClick
        ' Flips the label between AM and PM and recomputes the span at once, because tDiff adds 12
        ' to the hour when the label reads PM.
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
    ''' HourBoxF1 has a second TextChanged handler (HourBoxF1b) that records undo snapshots. Both
    ''' run on every change.
    ''' </summary>
    Private Sub HourBoxF1a1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF1.TextChanged
        ' 1st hour time box updated
        tValid()
    End Sub

    Private Sub HourBoxF2a1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF2.TextChanged
        ' 2nd hour time box updated
        tValid()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' 1st datetime picker (day 1) updated
        tValid()
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        ' 2nd datetime picker (day 2) updated
        tValid()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' A guest has been selected
        If ComboBox1.SelectedIndex = 0 Then
            InfoBoxF1.Text = ""
        Else
            Dim LIndex As Integer = ComboBox1.SelectedIndex - 1
            InfoBoxF1.Text = ListView1.Items(LIndex).SubItems(1).Text
        End If
    End Sub

    ''' <summary>
    ''' Returns the whole seconds from 1980-01-01 00:00 to the given day and hour. For example, year
    ''' 1980, month 1, day 2, hour 1 gives 86400 + 3600 = 90000. The hour must be 0 to 23, or the
    ''' Date constructor throws. Dates before 1980 come out negative.
    ''' </summary>
    Public Function tSecs1980(ByVal y0 As Integer, ByVal m0 As Integer, ByVal d0 As Integer, ByVal h0 As Integer) As Long
        ' pass y,m,d,h
        Dim d1980 As New Date(1980, 1, 1, 0, 0, 0)
        Dim d02 As New Date(y0, m0, d0, h0, 0, 0)
        ' calculate number of seconds passed since 1st day 1980
        tSecs1980 = d02.Subtract(d1980).TotalSeconds
    End Function

    ''' <summary>
    ''' Splits a number of seconds into days, hours, minutes and seconds by repeated floor division.
    ''' For example, 93784 = 1×86400 + 2×3600 + 3×60 + 4 gives {1, 2, 3, 4}.
    ''' </summary>
    Private Function xTimeTick(ByVal t0 As ULong) As Integer()
        ' t0 passed as seconds
        ' xTimeTick(0) = days , xTimeTick(1) = hours , xTimeTick(2) = minutes, xTimeTick(3) = seconds, return an integer array
        Dim ds, hs, ms, ts As Integer
        If t0 < 60 Then
            ' return only seconds
            ds = 0
            hs = 0
            ms = 0
            ts = t0
        ElseIf t0 >= 60 And t0 < 3600 Then
            ' return minutes, seconds
            ds = 0
            hs = 0
            ms = Math.Floor(t0 / 60)
            ts = t0 - (ms * 60)
        ElseIf t0 >= 3600 And t0 < 86400 Then
            ' return hours, minutes, seconds
            ds = 0
            hs = Math.Floor(t0 / 3600)
            ms = (Math.Floor((t0 - (hs * 3600)) / 60))
            ts = t0 - (hs * 3600) - (ms * 60)
        Else
            ' return days, hours, minutes, seconds
            ds = Math.Floor(t0 / 86400)
            hs = Math.Floor((t0 - (ds * 86400)) / 3600)
            ms = Math.Floor(((t0 - (ds * 86400)) - (hs * 3600)) / 60)
            ts = t0 - (ds * 86400) - (hs * 3600) - (ms * 60)
        End If
        Dim XTimeTick1() As Integer = {ds, hs, ms, ts}
        Return XTimeTick1
    End Function

    Public Sub tValid()
        ' calculating time
        ' firstly check if all hour textboxes contain a valid character
        ' then, call difference sub
        Dim bt1 As Integer ' if bt1=1 then time text 1 is a number
        ' Only the exact strings "0" to "11" pass, so "03", " 3" or "12" fail. When either box
        ' fails, nothing is updated: the previous Label5 text and dIsValid stay as they were.
        Select Case HourBoxF1.Text
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"
                bt1 = 1
            Case Else
                bt1 = 0
        End Select
        Dim bt2 As Integer ' if bt2=1 then time text 2 is a number
        Select Case HourBoxF2.Text
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"
                bt2 = 1
            Case Else
                bt2 = 0
        End Select
        If bt1 = 1 And bt2 = 1 Then tDiff()
    End Sub

    Public Sub tDiff()
        ' calculating time difference (read and display results)
        Dim dd1, dd2, hh1, hh2 As Integer ' 1st day, 2nd day, 1st hour, 2nd hour
        Dim bt1 As Integer ' if bt1=1 then time text 1 is a number
        ' Same string test as tValid. Its result is combined with the time-order test further
        ' down.
        Select Case HourBoxF1.Text
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"
                bt1 = 1
            Case Else
                bt1 = 0
        End Select
        Dim bt2 As Integer ' if bt2=1 then time text 2 is a number
        Select Case HourBoxF2.Text
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"
                bt2 = 1
            Case Else
                bt2 = 0
        End Select
        Dim dy1 As Integer = DateTimePicker1.Value.Year
        Dim dm1 As Integer = DateTimePicker1.Value.Month
        dd1 = DateTimePicker1.Value.Day
        ' AM keeps the hour and PM adds 12, so 0 AM is 0, 0 PM is 12 and 11 PM is 23. These values
        ' stay inside the 0 to 23 range that tSecs1980 needs.
        If Label7.Text = "AM" Then
            hh1 = HourBoxF1.Text
        Else
            hh1 = CInt(HourBoxF1.Text) + 12
        End If
        Dim dy2 As Integer = DateTimePicker2.Value.Year
        Dim dm2 As Integer = DateTimePicker2.Value.Month
        dd2 = DateTimePicker2.Value.Day
        If Label8.Text = "AM" Then
            hh2 = HourBoxF2.Text
        Else
            hh2 = CInt(HourBoxF2.Text) + 12
        End If
        ' readout calculation ********************************************************************
        sTsecs = tSecs1980(dy1, dm1, dd1, hh1)
        eTsecs = tSecs1980(dy2, dm2, dd2, hh2)
        ' A span of zero or less, such as the same day and hour at both ends, goes to the invalid
        ' branch.
        If eTsecs - sTsecs > 0 And bt1 = 1 And bt2 = 1 Then
            ' the end time is always greater than start time
            ' date/time warning
            Dim iWarn As Integer = 0
            Dim xDatetime As Date = Date.Now
            ' The current time is cut down to the whole hour, so a start within the current hour
            ' already counts as past.
            Dim nowTSecs As Long = tSecs1980(xDatetime.Year, xDatetime.Month, xDatetime.Day, xDatetime.Hour)
            ' A start or end at or before now shows the warning icon. It is still accepted only
            ' when set006 is "1".
            If sTsecs <= nowTSecs Or eTsecs <= nowTSecs Then
                ' first date must be greater than current date
                ' there is a warning for a past date selection
                WarnBox1.Image = My.Resources.warning16
                If set006 = "1" Then
                    iWarn = 1
                Else
                    iWarn = 0
                End If
            Else
                WarnBox1.Image = Nothing
                iWarn = 1
            End If
            If iWarn = 1 Then
                ValidBox1.Image = My.Resources.accept1_16
                Dim xTick() As Integer = xTimeTick(eTsecs - sTsecs)
                ' format time to a nice string
                Dim s1, s2 As String
                ' Only days and hours are shown. Both ends are whole hours, so minutes and seconds
                ' are always zero here. Counts of 0 or 1 take the singular, as in "0 day 5 hour".
                If xTick(0) >= 2 Then
                    s1 = xTick(0).ToString & " days "
                Else
                    s1 = xTick(0).ToString & " day "
                End If
                If xTick(1) >= 2 Then
                    s2 = xTick(1).ToString & " hours"
                Else
                    s2 = xTick(1).ToString & " hour"
                End If
                Label5.Text = s1 & s2
                dIsValid = True
                ' Any room chosen for the previous span is dropped, so the user has to choose
                ' again from the refreshed list.
                RoomBox1.Text = ""
                SearchRooms(sTsecs, eTsecs)
                ListView3.Enabled = True
            Else
                ValidBox1.Image = My.Resources.accept0_16
                Label5.Text = ""
                dIsValid = False
                ListView3.Enabled = False
            End If
        Else
            ValidBox1.Image = My.Resources.accept0_16
            Label5.Text = ""
            dIsValid = False
            ListView3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Polled gate for the Okay button. It needs a valid span, a chosen room, a customer name when
    ''' set008 is "1", a reservation number that is not a duplicate and is not empty, and a customer
    ''' entry other than the placeholder.
    ''' </summary>
    Private Sub ValidT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidT1.Tick
        ' final test before enabling Okay button ********************************************
        Dim i1, i2, i3, i4, i5, i6 As Integer
        If dIsValid Then i1 = 1 Else i1 = 0
        ' i1=1 then a time difference is given
        If RoomBox1.Text <> "" Then i2 = 1 Else i2 = 0
        ' i2=1 then a room is selected
        If set008 = "1" Then
            ' mandatory selection of customer's name
            If Len(InfoBoxF1.Text) >= 1 Then
                ' A name made only of spaces counts as missing. Other whitespace is not removed.
                If Replace(InfoBoxF1.Text, " ", "") <> "" Then
                    i3 = 1
                Else
                    i3 = 0
                End If
            Else
                i3 = 0
            End If
        Else
            i3 = 1
        End If
        ' i3=1 then a customer's name is given or not a mandatory selection
        If IsDuplicate = False Then i4 = 1 Else i4 = 0
        ' i4=1 then reservation no. is not a duplicate of an existing one
        If Len(RSVBoxF1.Text) >= 1 Then
            ' i5=1 then reservation no. is given
            i5 = 1
            ToolStripStatusLabel1.Visible = False
        Else
            i5 = 0
            ToolStripStatusLabel1.Visible = True
        End If
        ' Only the placeholder text fails, so an empty combo text passes, and OkayButton1 then
        ' stores "0".
        If ComboBox1.Text <> "- Choose one -" Then i6 = 1 Else i6 = 0
        ' i6=1 then customer ID is selected
        If i1 = 1 And i2 = 1 And i3 = 1 And i4 = 1 And i5 = 1 And i6 = 1 Then
            ' all items are ready. Enable the Okay button
            OkayButton1.Enabled = True
        Else
            OkayButton1.Enabled = False
        End If
    End Sub

    Private Sub RSVBoxF1A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSVBoxF1.TextChanged
        ' Each edit counts as a duplicate until the one-second lookup timer, re-armed here, has
        ' checked the new text; it switches itself off after a lookup on non-empty text. While the
        ' box is empty it keeps ticking.
        IsDuplicate = True
        RSVT1.Enabled = True
    End Sub

    Private Sub RSVT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSVT1.Tick
        ' Search for duplicate reservation numbers
        If Len(RSVBoxF1.Text) >= 1 Then
            ' The number is passed as a parameter. The adapter's Fill opens a closed connection
            ' and closes it again afterwards.
            Dim uRSVNum As String = RSVBoxF1.Text
            Dim MyTable As New DataSet
            Dim MyRecCount As Integer
            Dim Adapter As New OleDbDataAdapter("Select RSVNum From Rooms WHERE RSVNum = ?", Form1.MyConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("?", uRSVNum)
            Adapter.Fill(MyTable, "Rooms")
            MyRecCount = MyTable.Tables("Rooms").Rows.Count
            If MyRecCount = 0 Then
                ToolStripStatusLabel2.Visible = False
                IsDuplicate = False
            Else
                ToolStripStatusLabel2.Visible = True
                IsDuplicate = True
            End If
            ' The timer stops only after a lookup has run, so an empty box keeps it ticking with
            ' IsDuplicate still True.
            RSVT1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists the rooms that are free for the span. Form1.ListView2 gives the room number in column
    ''' 0 and the RoomSecs key in column 1. A room is added to ListView3 only when Rooms has no
    ''' booking with that key that overlaps the span. This costs one query per room.
    ''' </summary>
    Public Sub SearchRooms(ByVal startSecs As Long, ByVal endSecs As Long)
        ' for valid room selection...
        ListView3.Clear()
        Dim i As Integer
        Dim RoomNo, RoomSecs As String
        Dim MyRecCount As Integer
        Dim MyTable As DataSet
        Dim Adapter As OleDbDataAdapter
        For i = 0 To Form1.ListView2.Items.Count - 1
            RoomNo = Form1.ListView2.Items(i).SubItems(0).Text
            RoomSecs = Form1.ListView2.Items(i).SubItems(1).Text
            MyTable = New DataSet
            ' The test is for overlap: an existing booking conflicts when it starts before the new
            ' end and ends after the new start. Bookings that only touch do not conflict. For
            ' example, an existing 100–200 against a new 200–300 fails eTSecs > 200, so the room
            ' stays free. The two bounds are Long values from tDiff that are concatenated into the
            ' SQL.
            Adapter = New OleDbDataAdapter("Select RoomSecs From Rooms WHERE RoomSecs = ? And sTSecs < " & endSecs & " And eTSecs > " & startSecs & "", Form1.MyConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("?", RoomSecs)
            Adapter.Fill(MyTable, "Rooms")
            MyRecCount = MyTable.Tables("Rooms").Rows.Count
            If MyRecCount = 0 Then ListView3.Items.Add(RoomNo).SubItems.Add(RoomSecs)
        Next
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        ' send room no and corresponding room secs to RoomBox1
        If ListView3.SelectedItems.Count >= 1 Then
            Dim index As Integer
            index = ListView3.SelectedItems(0).Index
            ' RoomBox1 receives the RoomSecs key rather than the room number. That key is the
            ' value inserted into the RoomSecs column.
            RoomBox1.Text = ListView3.Items(index).SubItems(1).Text
        Else
            ' With no selection the box is empty, which makes ValidT1 disable Okay.
            RoomBox1.Text = ""
        End If
    End Sub

    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click
        ' Cancel button
        Me.Close()
    End Sub

    Private Sub OkayButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkayButton1.Click
        ' Ok button. Create a new reservation...
        Dim x1 As String = RoomBox1.Text
        If IsNothing(x1) Then
            MsgBox(Form1.AppTitle & " encountered an error when trying to refer to the selected room.")
        Else
            Try
                ' OleDb binds ? markers by position, not by name, so the AddWithValue calls below
                ' must follow the column list exactly. ExecuteNonQuery does not open the
                ' connection itself, so Form1.MyConnection must already be open, or the Catch
                ' reports the error.
                Dim MyCommand As New OleDbCommand("Insert INTO Rooms (Customer,sTsecs,eTsecs,RSVSecs,RoomSecs,Notes,RSVNum,x1,x2,x3,x4,x5) VALUES (?,?,?,?,?,?,?,?,?,?,?,?)", Form1.MyConnection)
                Dim CCustomer As String
                If ComboBox1.Text = "" Then
                    CCustomer = "0"
                Else
                    CCustomer = ComboBox1.Text
                End If
                Dim SCustomer As String
                If InfoBoxF1.Text = "" Then
                    SCustomer = "0"
                Else
                    SCustomer = InfoBoxF1.Text
                End If
                ' Customer gets the name from InfoBoxF1, and x1 gets the combo text. Each becomes
                ' "0" when empty.
                MyCommand.Parameters.AddWithValue("?", SCustomer)     ' Customer
                MyCommand.Parameters.AddWithValue("?", sTsecs)        ' sTsecs
                MyCommand.Parameters.AddWithValue("?", eTsecs)        ' eTsecs
                ' RSVSecs is "V" followed by the time-and-tick string from GetTSecs.
                MyCommand.Parameters.AddWithValue("?", "V" & GetTSecs())        ' RSVSecs
                MyCommand.Parameters.AddWithValue("?", x1)            ' RoomSecs
                MyCommand.Parameters.AddWithValue("?", NotesBoxF1.Text)           ' Notes
                MyCommand.Parameters.AddWithValue("?", RSVBoxF1.Text)           ' RSVNum
                MyCommand.Parameters.AddWithValue("?", CCustomer)           ' x1
                MyCommand.Parameters.AddWithValue("?", "0")           ' x2
                MyCommand.Parameters.AddWithValue("?", "0")           ' x3
                MyCommand.Parameters.AddWithValue("?", "0")           ' x4
                MyCommand.Parameters.AddWithValue("?", "0")           ' x5
                MyCommand.ExecuteNonQuery()
                ' change status bar message
                Form1.ToolStripStatusLabel2.Visible = True
                Form1.ToolStripStatusLabel2.Text = "Reservation booked...   "
                Form1.StatusL2.Enabled = True
                Form1.RoomRead()
                Me.Close()
            Catch ex As Exception
                MsgBox("An error has occurred: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Joins year, month, day, hour, minute and second without zero padding, so the string's length
    ''' varies, and then adds three digits from the tick counter.
    ''' </summary>
    Public Function GetTSecs() As String
        ' get a unique id (string)
        ' the T (but not limit to) variable is referring to a timer
        Dim sTSecs As String
        ' The mask clears the sign bit, so the counter is never negative even after TickCount
        ' wraps.
        Dim tCounter As Long = Environment.TickCount And Integer.MaxValue
        Dim dtNow As Date = Date.Now
        ' Below 100 the counter gets a "0" in front: 42 becomes "042", but 7 becomes only "07".
        ' Otherwise its last three digits are used, so 1234567 gives "567".
        If tCounter < 100 Then
            sTSecs = CStr(dtNow.Year) & CStr(dtNow.Month) & CStr(dtNow.Day) & CStr(dtNow.Hour) & CStr(dtNow.Minute) & CStr(dtNow.Second) & "0" & CStr(tCounter)
        Else
            sTSecs = CStr(dtNow.Year) & CStr(dtNow.Month) & CStr(dtNow.Day) & CStr(dtNow.Hour) & CStr(dtNow.Minute) & CStr(dtNow.Second) & Strings.Right(CStr(tCounter), 3)
        End If
        Return sTSecs
    End Function

    ''' <summary>
    ''' True when s ≤ i ≤ e. For example, with s = 3 and e = 10, i = 10 is True and i = 11 or 2 is
    ''' False.
    ''' </summary>
    Public Function IsStartHour(ByVal s As Integer, ByVal e As Integer, ByVal i As Integer) As Boolean
        If i >= s Then
            If i <= e Then
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' True when i ≤ e. There is no lower bound.
    ''' </summary>
    Public Function IsEndHour(ByVal e As Integer, ByVal i As Integer) As Boolean
        If i <= e Then Return True
        Return False
    End Function

    Private Sub UndoZ1()
        ' HourBoxF1 Undo
        If TextPossitionZ1 <> 0 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 - 1
            HourBoxF1.Text = UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1
            HourBoxF1.SelectionStart = UndoTableZ1(CInt(TextPossitionZ1)).uSelstartZ1
            HourBoxF1.SelectionLength = UndoTableZ1(CInt(TextPossitionZ1)).uSellengthZ1
            HourBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub RedoZ1()
        ' HourBoxF1 Redo
        If TextPossitionZ1 < UndoPossitionZ1 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 + 1
            HourBoxF1.Text = UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1
            HourBoxF1.SelectionStart = UndoTableZ1(CInt(TextPossitionZ1)).uSelstartZ1
            HourBoxF1.SelectionLength = UndoTableZ1(CInt(TextPossitionZ1)).uSellengthZ1
            HourBoxF1.ScrollToCaret()
        End If
    End Sub

    Private Sub HourBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF1.TextChanged
        ' HourBoxF1 changed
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
    ''' Undo for HourBoxF2, working the same way as UndoZ1.
    ''' </summary>
    Private Sub UndoZ2()
        ' HourBoxF2 Undo
        If TextPossitionZ2 <> 0 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 - 1
            HourBoxF2.Text = UndoTableZ2(CInt(TextPossitionZ2)).uTextZ2
            HourBoxF2.SelectionStart = UndoTableZ2(CInt(TextPossitionZ2)).uSelstartZ2
            HourBoxF2.SelectionLength = UndoTableZ2(CInt(TextPossitionZ2)).uSellengthZ2
            HourBoxF2.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Redo for HourBoxF2, working the same way as RedoZ1.
    ''' </summary>
    Private Sub RedoZ2()
        ' HourBoxF2 Redo
        If TextPossitionZ2 < UndoPossitionZ2 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 + 1
            HourBoxF2.Text = UndoTableZ2(CInt(TextPossitionZ2)).uTextZ2
            HourBoxF2.SelectionStart = UndoTableZ2(CInt(TextPossitionZ2)).uSelstartZ2
            HourBoxF2.SelectionLength = UndoTableZ2(CInt(TextPossitionZ2)).uSellengthZ2
            HourBoxF2.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Records HourBoxF2 edits, working the same way as HourBoxF1b_TextChanged.
    ''' </summary>
    Private Sub HourBoxF2b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF2.TextChanged
        ' HourBoxF2 changed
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
    ''' Undo for InfoBoxF1, working the same way as UndoZ1. Text filled in by ComboBox1 can be
    ''' undone here too.
    ''' </summary>
    Private Sub UndoZ3()
        ' InfoBoxF1 Undo
        If TextPossitionZ3 <> 0 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 - 1
            InfoBoxF1.Text = UndoTableZ3(CInt(TextPossitionZ3)).uTextZ3
            InfoBoxF1.SelectionStart = UndoTableZ3(CInt(TextPossitionZ3)).uSelstartZ3
            InfoBoxF1.SelectionLength = UndoTableZ3(CInt(TextPossitionZ3)).uSellengthZ3
            InfoBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Redo for InfoBoxF1, working the same way as RedoZ1.
    ''' </summary>
    Private Sub RedoZ3()
        ' InfoBoxF1 Redo
        If TextPossitionZ3 < UndoPossitionZ3 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 + 1
            InfoBoxF1.Text = UndoTableZ3(CInt(TextPossitionZ3)).uTextZ3
            InfoBoxF1.SelectionStart = UndoTableZ3(CInt(TextPossitionZ3)).uSelstartZ3
            InfoBoxF1.SelectionLength = UndoTableZ3(CInt(TextPossitionZ3)).uSellengthZ3
            InfoBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Records InfoBoxF1 edits, working the same way as HourBoxF1b_TextChanged.
    ''' </summary>
    Private Sub InfoBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoBoxF1.TextChanged
        ' InfoBoxF1 changed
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
    ''' Undo for RSVBoxF1. The restored text also fires RSVBoxF1A_TextChanged, which triggers a new
    ''' duplicate check.
    ''' </summary>
    Private Sub UndoZ4()
        ' RSVBoxF1 Undo
        If TextPossitionZ4 <> 0 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 - 1
            RSVBoxF1.Text = UndoTableZ4(CInt(TextPossitionZ4)).uTextZ4
            RSVBoxF1.SelectionStart = UndoTableZ4(CInt(TextPossitionZ4)).uSelstartZ4
            RSVBoxF1.SelectionLength = UndoTableZ4(CInt(TextPossitionZ4)).uSellengthZ4
            RSVBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Redo for RSVBoxF1, working the same way as RedoZ1.
    ''' </summary>
    Private Sub RedoZ4()
        ' RSVBoxF1 Redo
        If TextPossitionZ4 < UndoPossitionZ4 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 + 1
            RSVBoxF1.Text = UndoTableZ4(CInt(TextPossitionZ4)).uTextZ4
            RSVBoxF1.SelectionStart = UndoTableZ4(CInt(TextPossitionZ4)).uSelstartZ4
            RSVBoxF1.SelectionLength = UndoTableZ4(CInt(TextPossitionZ4)).uSellengthZ4
            RSVBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Records RSVBoxF1 edits. This runs alongside RSVBoxF1A_TextChanged, which restarts the
    ''' duplicate lookup.
    ''' </summary>
    Private Sub RSVBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RSVBoxF1.TextChanged
        ' RSVBoxF1 changed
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
    ''' Undo for NotesBoxF1, working the same way as UndoZ1.
    ''' </summary>
    Private Sub UndoZ5()
        ' NotesBoxF1 Undo
        If TextPossitionZ5 <> 0 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 - 1
            NotesBoxF1.Text = UndoTableZ5(CInt(TextPossitionZ5)).uTextZ5
            NotesBoxF1.SelectionStart = UndoTableZ5(CInt(TextPossitionZ5)).uSelstartZ5
            NotesBoxF1.SelectionLength = UndoTableZ5(CInt(TextPossitionZ5)).uSellengthZ5
            NotesBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Redo for NotesBoxF1, working the same way as RedoZ1.
    ''' </summary>
    Private Sub RedoZ5()
        ' NotesBoxF1 Redo
        If TextPossitionZ5 < UndoPossitionZ5 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 + 1
            NotesBoxF1.Text = UndoTableZ5(CInt(TextPossitionZ5)).uTextZ5
            NotesBoxF1.SelectionStart = UndoTableZ5(CInt(TextPossitionZ5)).uSelstartZ5
            NotesBoxF1.SelectionLength = UndoTableZ5(CInt(TextPossitionZ5)).uSellengthZ5
            NotesBoxF1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Records NotesBoxF1 edits, working the same way as HourBoxF1b_TextChanged.
    ''' </summary>
    Private Sub NotesBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesBoxF1.TextChanged
        ' NotesBoxF1 changed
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
    ''' Polls which of the five boxes has focus. Undo is enabled when that box has text and a
    ''' history. Redo is enabled when its position is below its redo limit.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick
        ' Undo button (UndoToolStripMenuItem) status (bug fixing)
        Dim i As Integer
        Try
            i = 0
            If HourBoxF1.Focused Then
                ' text box 1
                If HourBoxF1.Text <> "" Then
                    ' Before a box's first edit its table is Nothing, and Count on it throws. The
                    ' Catch then disables Undo.
                    If UndoTableZ1.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        i = i + 1
                    End If
                End If
            ElseIf HourBoxF2.Focused Then
                ' text box 2
                If HourBoxF2.Text <> "" Then
                    If UndoTableZ2.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        i = i + 1
                    End If
                End If
            ElseIf InfoBoxF1.Focused Then
                ' text box 3
                If InfoBoxF1.Text <> "" Then
                    If UndoTableZ3.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        i = i + 1
                    End If
                End If
            ElseIf RSVBoxF1.Focused Then
                ' text box 4
                If RSVBoxF1.Text <> "" Then
                    If UndoTableZ4.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        i = i + 1
                    End If
                End If
            ElseIf NotesBoxF1.Focused Then
                ' text box 5
                If NotesBoxF1.Text <> "" Then
                    If UndoTableZ5.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        i = i + 1
                    End If
                End If
            End If
            ' i stays 0 when no box is focused or the focused box does not qualify, and both Undo
            ' items are then disabled.
            If i = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If
        Catch ex As Exception
            UndoToolStripMenuItem.Enabled = False
            UndoToolStripMenuItem1.Enabled = False
        End Try
        ' Redo needs no Try, because it compares only the two Long counters, which start at 0.
        i = 0
        If HourBoxF1.Focused Then
            ' text box 1
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                i = i + 1
            End If
        ElseIf HourBoxF2.Focused Then
            ' text box 2
            If TextPossitionZ2 < UndoPossitionZ2 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                i = i + 1
            End If
        ElseIf InfoBoxF1.Focused Then
            ' text box 3
            If TextPossitionZ3 < UndoPossitionZ3 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                i = i + 1
            End If
        ElseIf RSVBoxF1.Focused Then
            ' text box 4
            If TextPossitionZ4 < UndoPossitionZ4 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                i = i + 1
            End If
        ElseIf NotesBoxF1.Focused Then
            ' text box 5
            If TextPossitionZ5 < UndoPossitionZ5 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                i = i + 1
            End If
        End If
        If i = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the box that has focus is affected. With none of the five focused, nothing happens. The
    ''' Z procedures check their own bounds.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        ' The undo procedure
        If HourBoxF1.Focused Then
            ' text box 1
            UndoZ1()
        ElseIf HourBoxF2.Focused Then
            ' text box 2
            UndoZ2()
        ElseIf InfoBoxF1.Focused Then
            ' text box 3
            UndoZ3()
        ElseIf RSVBoxF1.Focused Then
            ' text box 4
            UndoZ4()
        ElseIf NotesBoxF1.Focused Then
            ' text box 5
            UndoZ5()
        End If
    End Sub

    ''' <summary>
    ''' Redo follows the same focus dispatch as Undo.
    ''' </summary>
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        ' The redo procedure
        If HourBoxF1.Focused Then
            ' text box 1
            RedoZ1()
        ElseIf HourBoxF2.Focused Then
            ' text box 2
            RedoZ2()
        ElseIf InfoBoxF1.Focused Then
            ' text box 3
            RedoZ3()
        ElseIf RSVBoxF1.Focused Then
            ' text box 4
            RedoZ4()
        ElseIf NotesBoxF1.Focused Then
            ' text box 5
            RedoZ5()
        End If
    End Sub

    ''' <summary>
    ''' The context-menu Undo runs the same dispatch as the main-menu item.
    ''' </summary>
    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        ' The undo procedure
        If HourBoxF1.Focused Then
            ' text box 1
            UndoZ1()
        ElseIf HourBoxF2.Focused Then
            ' text box 2
            UndoZ2()
        ElseIf InfoBoxF1.Focused Then
            ' text box 3
            UndoZ3()
        ElseIf RSVBoxF1.Focused Then
            ' text box 4
            UndoZ4()
        ElseIf NotesBoxF1.Focused Then
            ' text box 5
            UndoZ5()
        End If
    End Sub

    ''' <summary>
    ''' The context-menu Redo runs the same dispatch as the main-menu item.
    ''' </summary>
    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        ' The redo procedure
        If HourBoxF1.Focused Then
            ' text box 1
            RedoZ1()
        ElseIf HourBoxF2.Focused Then
            ' text box 2
            RedoZ2()
        ElseIf InfoBoxF1.Focused Then
            ' text box 3
            RedoZ3()
        ElseIf RSVBoxF1.Focused Then
            ' text box 4
            RedoZ4()
        ElseIf NotesBoxF1.Focused Then
            ' text box 5
            RedoZ5()
        End If
    End Sub
End Class
