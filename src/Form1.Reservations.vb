' Implements the main form's reservation screen: it builds a room-by-hour grid for the chosen day,
' shows details of the booking under the selected cell, and opens the dialogs for reserving rooms,
' managing reservations and adding customers. Times are stored in the Rooms table as whole seconds
' counted from 1 January 1980, so tSecs1980 and GetDate1980 convert between those counts and
' calendar hours for RoomRead and GetRSV. RoomRead fills ListView1 from the room list in
' ListView2, and GetRSV reads the selected row's room key from that grid. The status-bar label
' also lets the user copy a replacement data file, and a timer confirms when the copy is in place.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports FocusedTBox
Imports System.Threading.Thread
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripStatusLabel4_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel4.Click
        Dim openFileDialog1 As New OpenFileDialog With {.Filter = "Data File (accdb)|*accdb", .Title = "Locating the data file (Data01955.accdb)..."}
        ' The dialog opens in the set002 folder when it exists, otherwise on the desktop.
        Dim DefDataFolderPath As String = set002   'first setting in the earlier location to see if this folder exists
        If Not Directory.Exists(DefDataFolderPath) Then   'if not then use the desktop folder
            openFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            openFileDialog1.InitialDirectory = DefDataFolderPath
        End If
        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim strFileSelected As String = openFileDialog1.FileName   'Get filename including path
                ' The destination is always the fixed file name under the per-user application
                ' data folder, whatever folder the source came from.
                Dim strDataFile = Path.GetFullPath(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & CompanyFolder & "\" & AppFolder & "\Data01955.accdb"), strFileSelected2 As String = Path.GetFileName(strFileSelected)
                ' The name comparison is exact and case-sensitive, so a file with the same name in
                ' different letter case is refused.
                If strFileSelected2 = "Data01955.accdb" Then
                    ' AllDialogs shows the shell progress and overwrite prompts; if the user
                    ' cancels, DoNothing returns without an exception and the timer below still
                    ' starts.
                    My.Computer.FileSystem.CopyFile(strFileSelected, strDataFile, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
                    ' Completion is not checked here; FileCopyT1 polls the destination until it is
                    ' large enough.
                    FileCopyT1.Enabled = True
                Else
                    MsgBox("Please select a file whose name is Data01955.accdb")
                End If
            Catch ex As FileNotFoundException
                MsgBox(AppTitle & " cannot locate the selected file.")
                Exit Sub
            Catch ex As FileLoadException
                MsgBox(AppTitle & " cannot load the selected file.")
                Exit Sub
            Catch ex As Exception
                ' Any other failure is ignored silently.
                Exit Sub
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Runs repeatedly until the destination file reaches a fixed minimum byte size, then reports
    ''' success, stops itself and sets IsDownloaded so the label no longer shows a hand cursor.
    ''' </summary>
    Private Sub FileCopyT1_Tick(sender As Object, e As EventArgs) Handles FileCopyT1.Tick
        Dim strDataFile = Path.GetFullPath(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" + CompanyFolder + "\" + AppFolder + "\Data01955.accdb")
        Dim myFile As New System.IO.FileInfo(strDataFile)
        Dim Length1 As Long = myFile.Length
        If Length1 >= 1171456 Then
            ToolStripStatusLabel4.ForeColor = Color.FromArgb(0, 204, 0)
            ToolStripStatusLabel4.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            ToolStripStatusLabel4.Text = "The date file has been successfully copied.  Please restart the application."
            FileCopyT1.Enabled = False
            IsDownloaded = True
        End If
    End Sub


    Private Sub ToolStripStatusLabel4_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripStatusLabel4.MouseEnter
        ' The hand cursor signals the label is clickable only until a data file has been copied.
        If IsDownloaded = False Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ToolStripStatusLabel4_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripStatusLabel4.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ReserveRoomsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReserveRoomsToolStripMenuItem.Click
        ' The reservation dialog needs at least one room row to work with.
        If ListView2.Items.Count = 0 Then
            MsgBox("There must be at least one room available.")
            Exit Sub
        End If

        Form3.Show()
        ' With no saved position, Form3 is aligned with this form's top and centred horizontally
        ' over it; both branches reduce to the same formula, e.g. Width 800 and Form3.Width 400
        ' give Left + 200.
        If Form3LBox1.Text = "" Or Form3TBox1.Text = "" Then
            Form3.Top = Top
            If Width >= Form3.Width Then Form3.Left = Left + (Width - Form3.Width) / 2 Else Form3.Left = Left - (Form3.Width - Width) / 2
        Else
            Form3.Left = Form3LBox1.Text
            Form3.Top = Form3TBox1.Text
        End If

        ' Column order in the query fixes the item indexes used below: 0 is the customer number, 1
        ' the first name, 2 the last name.
        Dim myData As New DataSet, cDataAdapt As New OleDbDataAdapter("Select cNumber,cFirst,cLast From Customers", MyConnection), Index1 As Integer
        cDataAdapt.Fill(myData, "Customers")
        Index1 = myData.Tables("Customers").Rows.Count
        Form3.ComboBox1.Items.Add("- Choose one -")
        Dim firstName As String
        Dim lastName As String
        Dim CName As String
        Dim CNumber As String
        For ii = 0 To Index1 - 1
            firstName = myData.Tables("Customers").Rows.Item(ii).Item(1)
            lastName = myData.Tables("Customers").Rows.Item(ii).Item(2)
            ' Joins the names with a space only when both are present, so a missing part leaves no
            ' stray space.
            If firstName = "" And lastName <> "" Then
                CName = lastName
            ElseIf firstName <> "" And lastName = "" Then
                CName = firstName
            ElseIf firstName = "" And firstName = "" Then
                CName = ""
            Else
                CName = firstName & " " & lastName
            End If
            CNumber = myData.Tables("Customers").Rows.Item(ii).Item(0)
            ' Each row shows the customer number with the display name as its subitem.
            Form3.ListView1.Items.Add(CNumber).SubItems.Add(CName)
        Next
        ' The combo box lists customer numbers taken from the list view's first column, after the
        ' placeholder at index 0, which stays selected.
        For ii = 0 To Form3.ListView1.Items.Count - 1
            Form3.ComboBox1.Items.Add(Form3.ListView1.Items(ii).SubItems(0).Text)
        Next
        Form3.ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' One-shot timer: hides the status label and disables itself.
    ''' </summary>
    Private Sub StatusL2_Tick(sender As Object, e As EventArgs) Handles StatusL2.Tick
        ToolStripStatusLabel2.Visible = False
        StatusL2.Enabled = False

    End Sub

    Private Sub ReserveShowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReserveShowToolStripMenuItem.Click
        ' The list view height is tied to the form height, so the larger margin leaves room for
        ' the reservation detail area below it.
        ListView1.Height = Me.Height - 290
        ReserveShowToolStripMenuItem.Checked = True
        ReserveHideToolStripMenuItem.Checked = False
    End Sub

    Private Sub ReserveHideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReserveHideToolStripMenuItem.Click
        ListView1.Height = Me.Height - 195
        ReserveShowToolStripMenuItem.Checked = False
        ReserveHideToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 as one row per room in ListView2, with one cell per hour of the day in
    ''' the year, month and day boxes, colouring each hour that falls inside a stored reservation.
    ''' </summary>
    Public Sub RoomRead()
        Dim Day1 As Integer, Month1 As Integer
        Dim Index1 As Integer, Length1 As Integer
        Dim myData As DataSet, rDataAdapt As OleDbDataAdapter
        ' Nothing is read when the data file at myPath is missing or there are no rooms.
        If Not File.Exists(myPath) Then Exit Sub
        If ListView2.Items.Count = 0 Then Exit Sub
        ListView1.Items.Clear()
        Dim Time1 As Date = Date.Now
        Dim itYear As Integer = YearBox1.Text
        Month1 = MonthBox1.Text
        Day1 = DayBox1.Text
        For ii = 0 To ListView2.Items.Count - 1
            Dim RoomDescr As String = ListView2.Items(ii).SubItems(0).Text
            Dim RoomSecs As String = ListView2.Items(ii).SubItems(1).Text
            ' Row layout: subitem 0 is the room description, subitems 1 to 24 are hours 0 to 23,
            ' and subitem 25 holds the room key that GetRSV reads back.
            With ListView1.Items.Add(RoomDescr)
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add("")
                .SubItems.Add(RoomSecs)
            End With
            For jj = 0 To 23
                ' The start of hour jj as seconds since 1980; e.g. 2 January 1980 at hour 3 gives
                ' 86400 + 10800 = 97200.
                Dim hh As Integer = jj, eTSec As Long = tSecs1980(itYear, Month1, Day1, hh)
                myData = New DataSet
                ' A reservation covers an hour when sTSecs <= hour start < eTSecs, so a booking
                ' ending exactly at an hour's start leaves that hour free.
                rDataAdapt = New OleDbDataAdapter("Select RSVSecs From Rooms WHERE RoomSecs = ? And sTSecs <= " & eTSec & " And eTSecs > " & eTSec & "", MyConnection)
                rDataAdapt.SelectCommand.Parameters.AddWithValue("RoomSecs", RoomSecs)
                rDataAdapt.Fill(myData, "Rooms")
                Length1 = myData.Tables("Rooms").Rows.Count
                If Length1 = 0 Then
                    ListView1.Items(ii).SubItems(jj + 1).BackColor = Color.White
                    ListView1.Items(ii).SubItems(jj + 1).Text = ""
                Else
                    ' Subitem colours only show once the row stops using its item style.
                    ListView1.Items(ii).UseItemStyleForSubItems = False
                    ListView1.Items(ii).SubItems(jj + 1).BackColor = Color1
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Steps the selected hour back by one and refreshes the details, converting the 12-hour box
    ''' and AM/PM label to a 0–23 value first; e.g. 0 PM becomes 12, then 11, shown as 11 AM; hour 0
    ''' stays put.
    ''' </summary>
    Private Sub HourButton1_Click(sender As Object, e As EventArgs) Handles HourButton1.Click
        Dim th As String = Label4.Text, ch As Integer = HoursBoxF1.Text
        If th = "PM" Then ch += 12
        ' Midnight is the lower bound, so the click does nothing there.
        If ch = 0 Then Exit Sub
        ch -= 1
        If ch >= 12 Then
            HoursBoxF1.Text = ch - 12
            Label4.Text = "PM"
        Else
            HoursBoxF1.Text = ch
            Label4.Text = "AM"
        End If
        GetRSV()
    End Sub

    ''' <summary>
    ''' Steps the hour forward, stopping at 23; e.g. 11 AM becomes 12 and shows as 0 PM.
    ''' </summary>
    Private Sub HourButton2_Click(sender As Object, e As EventArgs) Handles HourButton2.Click
        Dim th As String = Label4.Text, ch As Integer = HoursBoxF1.Text
        If th = "PM" Then ch += 12
        If ch = 23 Then Exit Sub
        ch += 1
        If ch >= 12 Then
            HoursBoxF1.Text = ch - 12
            Label4.Text = "PM"
        Else
            HoursBoxF1.Text = ch
        End If
        GetRSV()
    End Sub

    ''' <summary>
    ''' Shows the reservation covering the selected room at the chosen date and hour, or clears
    ''' every detail field and disables both buttons when no row is selected or nothing matches.
    ''' </summary>
    Public Sub GetRSV()
        Dim ii As Integer, cDataAdapt As OleDbDataAdapter, Day1 As Integer, ch As Integer
        Dim Month1 As Integer, Time1 As Date, Secs1 As Long, Length1 As Integer, myData As DataSet
        If ListView1.SelectedItems.Count < 1 Then
            CustomerButton1.Enabled = False
            RSVButton1.Enabled = False
            RSVTSecBox1.Text = ""
            CNumberBoxF1.Text = ""
            RSVBoxF1.Text = ""
            HourBoxF1.Text = ""
            HourBoxF2.Text = ""
            DateBoxF1.Text = ""
            DateBoxF2.Text = ""
            Label7.Text = "-"
            Label8.Text = "-"
        Else
            If Not File.Exists(myPath) Then Exit Sub
            ' The room key comes from subitem 25 written by RoomRead.
            ii = ListView1.SelectedItems(0).Index : Dim RSecs As String = ListView1.Items(ii).SubItems(25).Text
            Time1 = Date.Now
            Dim itYear As Integer = YearBox1.Text
            Month1 = MonthBox1.Text : Day1 = DayBox1.Text : ch = HoursBoxF1.Text
            ' Converts the 12-hour box to 0–23 before building the second count; e.g. 3 PM gives
            ' hour 15.
            If Label4.Text = "PM" Then ch += 12
            Secs1 = tSecs1980(itYear, Month1, Day1, ch)
            myData = New DataSet
            ' Uses the same half-open time test as RoomRead, so the details always agree with the
            ' coloured cells.
            cDataAdapt = New OleDbDataAdapter("Select * From Rooms WHERE RoomSecs = ? And sTSecs <= " & Secs1 & " And eTSecs > " & Secs1 & "", MyConnection)
            cDataAdapt.SelectCommand.Parameters.AddWithValue("RoomSecs", RSecs)
            cDataAdapt.Fill(myData, "Rooms")
            Length1 = myData.Tables("Rooms").Rows.Count
            If Length1 = 0 Then
                CustomerButton1.Enabled = False
                RSVButton1.Enabled = False
                RSVTSecBox1.Text = ""
                CNumberBoxF1.Text = ""
                RSVBoxF1.Text = ""
                HourBoxF1.Text = ""
                HourBoxF2.Text = ""
                DateBoxF1.Text = ""
                DateBoxF2.Text = ""
                Label7.Text = "-"
                Label8.Text = "-"
            Else
                ' Fields are read by position from the Rooms row: 3 feeds RSVTSecBox1, 8 the
                ' customer number, 7 the reservation number, 1 the start seconds and 2 the end
                ' seconds.
                RSVTSecBox1.Text = myData.Tables("Rooms").Rows.Item(0).Item(3)
                Dim CNumberL As String = myData.Tables("Rooms").Rows.Item(0).Item(8)
                ' A customer number of "0" means no linked customer, so the customer button stays
                ' disabled.
                If CNumberL = "0" Then
                    CNumberBoxF1.Text = ""
                    CustomerButton1.Enabled = False
                Else
                    CNumberBoxF1.Text = CNumberL
                    CustomerButton1.Enabled = True
                End If
                RSVBoxF1.Text = myData.Tables("Rooms").Rows.Item(0).Item(7)
                Dim MyDate1 As String = myData.Tables("Rooms").Rows.Item(0).Item(1)
                ' The start is split into year, month, day and hour; the date part is shown as a
                ' long date and the hour in 12-hour form with its own AM/PM label.
                Dim ArrayDate1() As Integer = GetDate1980(MyDate1), MyTime1 As DateTimePicker, hh As Integer
                MyTime1 = New DateTimePicker With {.Value = ArrayDate1(0) & " " & ArrayDate1(1) & " " & ArrayDate1(2)}
                DateBoxF1.Text = MyTime1.Value.ToLongDateString()
                hh = ArrayDate1(3)
                If hh >= 12 Then
                    HourBoxF1.Text = hh - 12
                    Label7.Text = "PM"
                Else
                    HourBoxF1.Text = hh
                    Label7.Text = "AM"
                End If
                Dim MyDate2 As String = myData.Tables("Rooms").Rows.Item(0).Item(2)
                Dim ArrayDate2() As Integer = GetDate1980(MyDate2), MyTime2 As DateTimePicker
                MyTime2 = New DateTimePicker With {.Value = ArrayDate2(0) & " " & ArrayDate2(1) & " " & ArrayDate2(2)}
                DateBoxF2.Text = MyTime2.Value.ToLongDateString()
                hh = ArrayDate2(3)
                If hh >= 12 Then
                    HourBoxF2.Text = hh - 12
                    Label8.Text = "PM"
                Else
                    HourBoxF2.Text = hh
                    Label8.Text = "AM"
                End If
                ' The reservation button is enabled only when a value from position 3 is present.
                If RSVTSecBox1.Text <> "" Then RSVButton1.Enabled = True Else RSVButton1.Enabled = False

            End If
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        GetRSV()
    End Sub

    Private Sub ManageReserveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageReserveToolStripMenuItem.Click
        Form8.Show()
        ' Form8 reopens at its saved position when one exists, otherwise centred over this form as
        ' for Form3.
        If Form8LBox1.Text = "" Or Form8TBox1.Text = "" Then
            Form8.Top = Top
            If Width >= Form8.Width Then Form8.Left = Left + (Width - Form8.Width) / 2 Else Form8.Left = Left - (Form8.Width - Width) / 2
        Else
            Form8.Left = Form8LBox1.Text
            Form8.Top = Form8TBox1.Text
        End If
    End Sub


    Private Sub RSVButton1_Click(sender As Object, e As EventArgs) Handles RSVButton1.Click
        Form8.Show()
        If Form8LBox1.Text = "" Or Form8TBox1.Text = "" Then
            Form8.Top = Top
            If Width >= Form8.Width Then Form8.Left = Left + (Width - Form8.Width) / 2 Else Form8.Left = Left - (Form8.Width - Width) / 2
        Else
            Form8.Left = Form8LBox1.Text
            Form8.Top = Form8TBox1.Text
        End If
        ' Hands the displayed reservation number to Form8 so it opens on that reservation.
        Form8.NumberBoxF1.Text = RSVBoxF1.Text
    End Sub

    ''' <summary>
    ''' Whole seconds from 1 January 1980 00:00 to the start of the given hour; minutes and seconds
    ''' are always zero, and an invalid date or hour throws from the DateTime constructor.
    ''' </summary>
    Public Function tSecs1980(ByVal y0 As Integer, ByVal m0 As Integer, ByVal d0 As Integer, ByVal h0 As Integer) As Long
        Dim DefaultDate As DateTime = New DateTime(1980, 1, 1, 0, 0, 0)
        Dim MyDate As DateTime = New DateTime(y0, m0, d0, h0, 0, 0)
        tSecs1980 = MyDate.Subtract(DefaultDate).TotalSeconds
    End Function

    ''' <summary>
    ''' Inverse of tSecs1980 to hour precision: returns year, month, day and hour at indexes 0 to 3,
    ''' discarding minutes and seconds; e.g. 97200 gives 1980, 1, 2, 3.
    ''' </summary>
    Public Function GetDate1980(ByVal n As Long) As Integer()
        Dim DefaultDate As DateTime = New DateTime(1980, 1, 1, 0, 0, 0)
        Dim MyDate As DateTime = DefaultDate.AddSeconds(n)
        Dim MyArray(3) As Integer
        MyArray(0) = MyDate.Year : MyArray(1) = MyDate.Month : MyArray(2) = MyDate.Day : MyArray(3) = MyDate.Hour
        GetDate1980 = MyArray
    End Function

    Private Sub CustomerAddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomerAddToolStripMenuItem.Click
        Form4.Show()
        CustomerCountry()
        CustomerCards()
        ' The expiry picker cannot go before now and defaults to the date three months ahead at
        ' midnight.
        Dim Time1 As Date = Date.Now, Time2 As Date = Time1.AddMonths(3), Time3 As DateTime
        Form4.DateTimePicker1.MinDate = Date.Now
        Time3 = New DateTime(Time2.Year, Time2.Month, Time2.Day)
        Form4.DateTimePicker1.Value = Time3
        If Form4LBox1.Text = "" Or Form4TBox1.Text = "" Then
            Form4.Top = Top
            If Width >= Form4.Width Then Form4.Left = Left + (Width - Form4.Width) / 2 Else Form4.Left = Left - (Form4.Width - Width) / 2
        Else
            Form4.Left = Form4LBox1.Text
            Form4.Top = Form4TBox1.Text
        End If
    End Sub
End Class
