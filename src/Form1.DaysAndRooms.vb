' Handles the edit menu for whichever TextBox or RichTextBox has focus, steps the selected date
' one day at a time, saves and loads the room list, and places child windows. Timers check the
' focused control, the clipboard and ListView2's row count, then enable or disable the menu items
' and toolbar buttons to match. Date stepping goes through mDays, PrevDay and NextDay, writes the
' year, month and day boxes and DateTimePicker1, and then calls RoomRead followed by GetRSV.
' RoomsSave and RoomsLoad write and read ListView2's eight columns as an XML-serialized Rooms
' array at settingsxml1. Child forms are either centred horizontally on this form or placed at
' coordinates kept in text boxes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextBox and RichTextBox both derive from TextBoxBase but not from each other, so at most one
    ''' of the two checks matches. Any other focused control makes this a no-op.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).SelectAll()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Takes effect only when the matching Cut item is enabled, which Timer1_Tick controls from the
    ''' focused control's selection and read-only state.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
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

    ''' <summary>
    ''' Does the same work as the first Select All handler, so both sets of items act alike.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then CType(Me.ActiveControl, RichTextBox).SelectAll()
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Polls the active control and keeps both sets of clipboard items in step. Copy and Cut are
    ''' enabled only when some text is selected. For a TextBox, Cut and Paste also
    ''' require it to be editable.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If TypeOf Me.ActiveControl Is TextBox Then
            If CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then : CopyToolStripMenuItem.Enabled = True : CopyToolStripMenuItem1.Enabled = True
                ' Only the TextBox branch checks ReadOnly before enabling Cut. The RichTextBox
                ' branch enables Cut whenever some text is selected.
                If Not CType(Me.ActiveControl, TextBox).ReadOnly Then CutToolStripMenuItem.Enabled = True : CutToolStripMenuItem1.Enabled = True Else CutToolStripMenuItem.Enabled = False : CutToolStripMenuItem1.Enabled = False
            Else : CopyToolStripMenuItem.Enabled = False : CopyToolStripMenuItem1.Enabled = False : CutToolStripMenuItem.Enabled = False : CutToolStripMenuItem1.Enabled = False
            End If
            ' Paste needs text on the clipboard and an editable control. If either is missing,
            ' both Paste items are disabled.
            If Clipboard.ContainsText Then
                If Not CType(Me.ActiveControl, TextBox).ReadOnly Then PasteToolStripMenuItem.Enabled = True : PasteToolStripMenuItem1.Enabled = True Else PasteToolStripMenuItem.Enabled = False : PasteToolStripMenuItem1.Enabled = False
            Else : PasteToolStripMenuItem.Enabled = False : PasteToolStripMenuItem1.Enabled = False
            End If
            ' Select All needs at least one character in the control, whether or not any text is
            ' selected.
            If CType(Me.ActiveControl, TextBox).TextLength >= 1 Then SelectAllToolStripMenuItem.Enabled = True : SelectAllToolStripMenuItem1.Enabled = True Else SelectAllToolStripMenuItem.Enabled = False : SelectAllToolStripMenuItem1.Enabled = False

        ElseIf TypeOf Me.ActiveControl Is RichTextBox Then
            ' For a RichTextBox, Copy and Cut always change together, because Cut here ignores
            ' ReadOnly.
            If CType(Me.ActiveControl, RichTextBox).SelectionLength > 0 Then : CopyToolStripMenuItem.Enabled = True : CopyToolStripMenuItem1.Enabled = True : CutToolStripMenuItem.Enabled = True : CutToolStripMenuItem1.Enabled = True
            Else : CopyToolStripMenuItem.Enabled = False : CopyToolStripMenuItem1.Enabled = False : CutToolStripMenuItem.Enabled = False : CutToolStripMenuItem1.Enabled = False
            End If
            If Clipboard.ContainsText Then
                If Not CType(Me.ActiveControl, RichTextBox).ReadOnly Then PasteToolStripMenuItem.Enabled = True : PasteToolStripMenuItem1.Enabled = True Else PasteToolStripMenuItem.Enabled = False : PasteToolStripMenuItem1.Enabled = False
            Else : PasteToolStripMenuItem.Enabled = False : PasteToolStripMenuItem1.Enabled = False
            End If
            If CType(Me.ActiveControl, RichTextBox).TextLength >= 1 Then SelectAllToolStripMenuItem.Enabled = True : SelectAllToolStripMenuItem1.Enabled = True Else SelectAllToolStripMenuItem.Enabled = False : SelectAllToolStripMenuItem1.Enabled = False

        Else : CopyToolStripMenuItem.Enabled = False : CutToolStripMenuItem.Enabled = False : PasteToolStripMenuItem.Enabled = False : SelectAllToolStripMenuItem.Enabled = False
            ' When no text control has focus, all eight clipboard items are disabled, so the click
            ' handlers above are never reached.
            CutToolStripMenuItem1.Enabled = False : CopyToolStripMenuItem1.Enabled = False : PasteToolStripMenuItem1.Enabled = False : SelectAllToolStripMenuItem1.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Making PictureBoxT the parent lets Color.Transparent show the picture box behind each
    ''' control instead of the form, and the locations then count from the picture box's corner.
    ''' Each label sits 45 pixels down and 20 pixels left of its button, for example 0 under the
    ''' button at 20.
    ''' </summary>
    Public Sub ControlsOver()
        ToolButton1.Parent = PictureBoxT : ToolButton1.BackColor = Color.Transparent : ToolButton1.Location = New Point(20, 6)
        ToolButton2.Parent = PictureBoxT : ToolButton2.BackColor = Color.Transparent : ToolButton2.Location = New Point(120, 6)
        Label30.Parent = PictureBoxT : Label30.BackColor = Color.Transparent : Label30.Location = New Point(0, 45)
        Label31.Parent = PictureBoxT : Label31.BackColor = Color.Transparent : Label31.Location = New Point(100, 45)
    End Sub

    ''' <summary>
    ''' The room commands and ToolButton2 need at least one row in ListView2. The check runs on each
    ''' timer tick, so it also catches rows added or removed elsewhere.
    ''' </summary>
    Private Sub MenuItems1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItems1.Tick
        If ListView2.Items.Count >= 1 Then ToolButton2.Enabled = True : ManageRoomsToolStripMenuItem.Enabled = True : ReserveRoomsToolStripMenuItem.Enabled = True _
        Else ToolButton2.Enabled = False : ManageRoomsToolStripMenuItem.Enabled = False : ReserveRoomsToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Swapping the background image gives a pressed look. MouseUp puts back the normal image.
    ''' </summary>
    Private Sub ToolButton1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolButton1.MouseDown
        ToolButton1.BackgroundImage = My.Resources.ToolPrefs2
    End Sub
    Private Sub ToolButton1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolButton1.MouseUp
        ToolButton1.BackgroundImage = My.Resources.ToolPrefs1
    End Sub

    Private Sub ToolButton2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolButton2.MouseDown
        ToolButton2.BackgroundImage = My.Resources.ToolBook2
    End Sub
    Private Sub ToolButton2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolButton2.MouseUp
        ToolButton2.BackgroundImage = My.Resources.ToolBook
    End Sub

    ''' <summary>
    ''' settingsxml0 is loaded before anything else, so if the file is missing or unreadable, the
    ''' preferences window is not opened and only the message box appears.
    ''' </summary>
    Private Sub ToolButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton1.Click
        Try
            Dim xmlDoc As New Xml.XmlDocument
            ' With no resolver, loading does not fetch external resources such as DTDs that the
            ' file refers to.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(settingsxml0)
            ' This form stays disabled while Preferences1 is shown. Nothing in this handler
            ' enables it again.
            Me.Enabled = False
            Preferences1.Show()
            ' With no saved position, Preferences1 goes to the same top edge and is centred
            ' horizontally. For example, Left 100, Width 800 and a 400-wide window give 100 + 200
            ' = 300, and a 1000-wide window gives 100 - 100 = 0.
            If FormPLBox1.Text = "" Or FormPTBox1.Text = "" Then
                Preferences1.Top = Me.Top
                If Me.Width >= Preferences1.Width Then
                    Preferences1.Left = CInt(Me.Left + ((Me.Width - (Preferences1.Width)) / 2))
                Else : Preferences1.Left = CInt(Me.Left - (((Preferences1.Width) - Me.Width) / 2))
                End If
            Else
                ' CInt throws on text that is not numeric, and the general handler then reports it
                ' as a file-read error.
                Preferences1.Left = CInt(FormPLBox1.Text) : Preferences1.Top = CInt(FormPTBox1.Text)
            End If
        Catch ex As IO.FileNotFoundException : MsgBox("An error has occurred reading application's file")
        Catch ex As Exception : MsgBox("An error has occurred reading application's file")
        Finally
        End Try
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tPath As String
        Dim OpnFileDialog1 As New OpenFileDialog
        OpnFileDialog1.Filter = "Image Files (bmp, jpg, png, tif)|*.bmp;*.jpg; *.jpeg; *.png; *.tif; *.tiff"
        tPath = set002
        ' Falls back to the desktop when set002 does not name an existing folder.
        If Not IO.Directory.Exists(tPath) Then
            OpnFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            OpnFileDialog1.InitialDirectory = tPath
        End If

        If OpnFileDialog1.ShowDialog = DialogResult.OK Then
            Try
                Dim path As String = OpnFileDialog1.FileName
                ' Copying into a new Bitmap and disposing the original releases the file lock that
                ' Image.FromFile holds on the chosen file.
                Dim img As Image = Image.FromFile(path)
                Dim tImg As Bitmap = New Bitmap(img)
                img.Dispose()
                Form2.Show()
                ' Uses the same centring rule as the preferences window, but the window is placed
                ' 100 pixels below this form's top.
                If Form2LBox1.Text = "" Or Form2TBox1.Text = "" Then
                    Form2.Top = Me.Top + 100
                    If Me.Width >= Form2.Width Then
                        Form2.Left = CInt(Me.Left + ((Me.Width - (Form2.Width)) / 2))
                    Else : Form2.Left = CInt(Me.Left - (((Form2.Width) - Me.Width) / 2))
                    End If
                Else
                    Form2.Left = CInt(Form2LBox1.Text) : Form2.Top = CInt(Form2TBox1.Text)
                End If
                ' A saved size is applied only when both width and height are present, so a
                ' half-saved size is ignored.
                If Not Form2WBox1.Text = "" And Not Form2HBox1.Text = "" Then
                    Form2.Width = CInt(Form2WBox1.Text) : Form2.Height = CInt(Form2HBox1.Text)
                End If

            Catch ex As IO.FileNotFoundException : MsgBox(AppTitle & " cannot locate the selected file.")
            Catch ex As IO.FileLoadException : MsgBox(AppTitle & " cannot load the selected file.")
            Catch ex As Exception : MsgBox("An error has occurred: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the Gregorian leap rule: 2024 gives 29, 1900 gives 28 because it divides by 100 and not
    ''' by 400, and 2000 gives 29. A month outside 1 to 12 matches no case and returns 0.
    ''' </summary>
    Public Function mDays(ByVal m As Integer, ByVal y As Integer) As Integer
        Dim d As Integer
        Select Case m
            Case 1 : d = 31
            Case 2 : If (y Mod 4 = 0 And y Mod 100 <> 0) Or y Mod 400 = 0 Then d = 29 Else d = 28
            Case 3 : d = 31
            Case 4 : d = 30
            Case 5 : d = 31
            Case 6 : d = 30
            Case 7 : d = 31
            Case 8 : d = 31
            Case 9 : d = 30
            Case 10 : d = 31
            Case 11 : d = 30
            Case 12 : d = 31
        End Select
        Return d
    End Function

    ''' <summary>
    ''' Returns {year, month, day}. For example, (2024, 3, 1) goes back to February, and mDays gives
    ''' 29, so the result is {2024, 2, 29}. (2024, 1, 1) becomes {2023, 12, 31}.
    ''' </summary>
    Public Function PrevDay(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As Integer()
        If (d - 1) >= 1 Then
            Dim x() As Integer = {y, m, (d - 1)}
            Return x
        End If
        If (m - 1) >= 1 Then
            Dim dm As Integer
            dm = Me.mDays((m - 1), y)
            Dim x() As Integer = {y, (m - 1), dm}
            Return x
        End If
        Dim ddm As Integer = Me.mDays(12, (y - 1))
        Dim x1() As Integer = {(y - 1), 12, ddm}
        Return x1
    End Function

    ''' <summary>
    ''' Returns {year, month, day}. For example, (2023, 12, 31): 32 exceeds 31 and 13 exceeds 12, so
    ''' the result is {2024, 1, 1}. A day past the month's end, such as (2023, 2, 30), moves to
    ''' {2023, 3, 1}.
    ''' </summary>
    Public Function NextDay(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As Integer()
        Dim dm As Integer
        dm = Me.mDays(m, y)
        If (d + 1) <= dm Then
            Dim x() As Integer = {y, m, (d + 1)}
            Return x
        End If
        If (m + 1) <= 12 Then
            Dim x() As Integer = {y, (m + 1), 1}
            Return x
        End If
        Dim x1() As Integer = {(y + 1), 1, 1}
        Return x1
    End Function

    Private Sub ExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Any empty box falls back to the matching part of today's date, so the first click steps from
    ''' today.
    ''' </summary>
    Private Sub PrvButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrvButton1.Click
        Dim tDATE As DateTime = DateTime.Now
        Dim y, m, d As Integer
        If YearBox1.Text = "" Then y = tDATE.Year Else y = CInt(YearBox1.Text)
        If MonthBox1.Text = "" Then m = tDATE.Month Else m = CInt(MonthBox1.Text)
        If DayBox1.Text = "" Then d = tDATE.Day Else d = CInt(DayBox1.Text)
        Dim x() As Integer = Me.PrevDay(y, m, d)
        ' The Integer results are converted to text implicitly when assigned to the boxes.
        YearBox1.Text = x(0) : MonthBox1.Text = x(1) : DayBox1.Text = x(2)
        ' The "year month day" string is converted to a Date implicitly. A changed Value raises
        ' DateTimePicker1_ValueChanged, which rewrites the boxes and also runs RoomRead and
        ' GetRSV.
        DateTimePicker1.Value = YearBox1.Text & " " & MonthBox1.Text & " " & DayBox1.Text
        Me.RoomRead() : Me.GetRSV()
    End Sub

    Private Sub NxtButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NxtButton1.Click
        Dim tDATE As DateTime = DateTime.Now
        Dim y, m, d As Integer
        If YearBox1.Text = "" Then y = tDATE.Year Else y = CInt(YearBox1.Text)
        If MonthBox1.Text = "" Then m = tDATE.Month Else m = CInt(MonthBox1.Text)
        If DayBox1.Text = "" Then d = tDATE.Day Else d = CInt(DayBox1.Text)
        Dim x() As Integer = Me.NextDay(y, m, d)
        YearBox1.Text = x(0) : MonthBox1.Text = x(1) : DayBox1.Text = x(2)
        DateTimePicker1.Value = YearBox1.Text & " " & MonthBox1.Text & " " & DayBox1.Text
        Me.RoomRead() : Me.GetRSV()
    End Sub

    ''' <summary>
    ''' RoomRead and GetRSV are called directly, so the view refreshes even when ValueChanged does
    ''' not fire.
    ''' </summary>
    Private Sub TodayButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodayButton1.Click
        Dim tDATE As DateTime = DateTime.Now
        DateTimePicker1.Value = tDATE
        Me.RoomRead()
        Me.GetRSV()
    End Sub

    ''' <summary>
    ''' Every date change ends here: the three boxes are refilled from the picker before the rooms
    ''' and reservations are read.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        YearBox1.Text = DateTimePicker1.Value.Year
        MonthBox1.Text = DateTimePicker1.Value.Month
        DayBox1.Text = DateTimePicker1.Value.Day
        Me.RoomRead()
        Me.GetRSV()
    End Sub

    ''' <summary>
    ''' Joins the date and time parts without zero padding, then adds three digits from the tick
    ''' count. For example, 2024-3-5 9:07:02 with tick 123456 gives "202435972456". A tick below
    ''' 100, such as 42, is added as "042".
    ''' </summary>
    Public Function GetTSecs() As String
        Dim TSecs As String
        ' Masking with Integer.MaxValue clears the sign bit, so the value stays non-negative after
        ' TickCount wraps around.
        Dim TC As Long = System.Environment.TickCount And Integer.MaxValue
        Dim CurrentTime As DateTime = DateTime.Now
        If TC < 100 Then
            TSecs = CurrentTime.Year & CurrentTime.Month & CurrentTime.Day & CurrentTime.Hour & CurrentTime.Minute & CurrentTime.Second & "0" & TC
        Else : TSecs = CurrentTime.Year & CurrentTime.Month & CurrentTime.Day & CurrentTime.Hour & CurrentTime.Minute & CurrentTime.Second & Microsoft.VisualBasic.Right(TC, 3)
        End If
        Return TSecs
    End Function

    ''' <summary>
    ''' The toolbar button reuses the Reserve Rooms menu handler, so both run the same code.
    ''' </summary>
    Private Sub ToolButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton2.Click
        Me.ReserveRoomsToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub RoomAddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomAddToolStripMenuItem.Click
        Me.RoomAdd()
    End Sub

    Public Sub RoomAdd()
        Form2.Show()
        ' The default room name is "Room " when set012 is empty or "0". Otherwise set012 is used.
        If set012 = "" Or set012 = "0" Then Form2.NameBoxF1.Text = "Room " Else Form2.NameBoxF1.Text = set012
        If Form2LBox1.Text = "" Or Form2TBox1.Text = "" Then
            Form2.Top = Me.Top + 100
            If Me.Width >= Form2.Width Then
                Form2.Left = CInt(Me.Left + ((Me.Width - (Form2.Width)) / 2))
            Else : Form2.Left = CInt(Me.Left - (((Form2.Width) - Me.Width) / 2))
            End If
        Else
            Form2.Left = CInt(Form2LBox1.Text) : Form2.Top = CInt(Form2TBox1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies each room's first two columns into Form7.ListView7. That list is not cleared first,
    ''' so the rows are added to whatever it already holds.
    ''' </summary>
    Private Sub ManageRoomsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageRoomsToolStripMenuItem.Click
        Form7.Show()
        For i1 As Integer = 0 To ListView2.Items.Count - 1
            Dim lvd As ListViewItem = Form7.ListView7.Items.Add(ListView2.Items(i1).SubItems(0).Text)
            lvd.SubItems.Add(ListView2.Items(i1).SubItems(1).Text)
        Next
    End Sub

    ''' <summary>
    ''' Writes every row of ListView2 to settingsxml1 as a Rooms array. The column order here must
    ''' match RoomsLoad. With an empty list, y1 is -1 and rm is a zero-length array, so an empty
    ''' list is written. Each row needs at least eight subitems; any exception skips the write and
    ''' the status label, and is shown in a message box.
    ''' </summary>
    Public Sub RoomsSave()
        Try
            Dim y1 As Integer = ListView2.Items.Count - 1
            ' The bound in Dim is the upper index, so this makes y1 + 1 elements, one for each
            ' row.
            Dim rm(y1) As Rooms
            For y As Integer = 0 To y1
                rm(y) = New Rooms
                rm(y).rName = ListView2.Items(y).SubItems(0).Text
                rm(y).rTSecs = ListView2.Items(y).SubItems(1).Text
                rm(y).rColor = ListView2.Items(y).SubItems(2).Text
                rm(y).rX1 = ListView2.Items(y).SubItems(3).Text
                rm(y).rX2 = ListView2.Items(y).SubItems(4).Text
                rm(y).rX3 = ListView2.Items(y).SubItems(5).Text
                rm(y).rX4 = ListView2.Items(y).SubItems(6).Text
                rm(y).rX5 = ListView2.Items(y).SubItems(7).Text
            Next y
            Dim sd As System.Xml.Serialization.XmlSerializer
            sd = New System.Xml.Serialization.XmlSerializer(GetType(Rooms()))
            ' FileMode.Create replaces any existing file, so the saved list always matches the
            ' current rows exactly.
            Dim fs As System.IO.FileStream = New System.IO.FileStream(settingsxml1, IO.FileMode.Create)
            sd.Serialize(fs, rm) : fs.Close()
            ' Shows the saved indicator and starts StatusL1, which hides it again on its first
            ' tick.
            Me.ToolStripStatusLabel1.Visible = True : StatusL1.Enabled = True
        Catch ex As Exception : MsgBox("An error has occurred: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A one-shot timer that turns itself off after hiding the status label.
    ''' </summary>
    Private Sub StatusL1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusL1.Tick
        ToolStripStatusLabel1.Visible = False : StatusL1.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds ListView2 from settingsxml1. The list is cleared before reading, so a failed load
    ''' can leave it empty or only partly filled.
    ''' </summary>
    Public Sub RoomsLoad()
        Dim fs As System.IO.FileStream = Nothing
        Try
            ListView2.Items.Clear()
            Dim m As Rooms
            Dim dsd As System.Xml.Serialization.XmlSerializer
            dsd = New System.Xml.Serialization.XmlSerializer(GetType(Rooms()))
            fs = New System.IO.FileStream(settingsxml1, System.IO.FileMode.Open)
            Dim rm() As Rooms = CType(dsd.Deserialize(fs), Rooms())
            ' The subitems are added in the same column order that RoomsSave reads, so a saved
            ' file loads back into the same columns.
            For Each m In rm
                Dim lvd As ListViewItem = ListView2.Items.Add(m.rName)
                lvd.SubItems.Add(m.rTSecs)
                lvd.SubItems.Add(m.rColor)
                lvd.SubItems.Add(m.rX1)
                lvd.SubItems.Add(m.rX2)
                lvd.SubItems.Add(m.rX3)
                lvd.SubItems.Add(m.rX4)
                lvd.SubItems.Add(m.rX5)
            Next m
            fs.Close()
        Catch ex As Exception : MsgBox("An error has occurred: " & ex.Message)
            ' Closes the stream on failure so the file is not left open.
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' When set001 is "1", the data file opens straight away through the system's default handler.
    ''' Otherwise the user is asked first.
    ''' </summary>
    Private Sub DownloadDataFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadDataFileToolStripMenuItem.Click
        If set001 = "1" Then
            Diagnostics.Process.Start("http://www.developer.example/eng/rsv123/RSV123Data.zip")
        Else
            If MessageBox.Show("Download the data file at developer's web site? (http://www.developer.example/eng/rsv123/)", "Accessing the web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Diagnostics.Process.Start("http://www.developer.example/eng/rsv123/RSV123Data.zip")
            End If
        End If
    End Sub

End Class
