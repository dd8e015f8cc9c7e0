''' <summary>
''' Shows the application's preferences dialog and saves its values. On load it reads the setNNN
''' values after ReadSettings runs and puts them into check boxes, radio buttons, two folder paths,
''' two colors, a room label and two hours. xSave writes the controls back into the Data/SetNN
''' elements of the XML file named by Form1.settingsxml0 and then calls ReadSettings again. OK and
''' Restart both save first; Restart then starts a new copy of the executable and ends this process.
''' Timers poll the focused box to keep the edit, Undo and Redo menu items current and to keep the
''' hour boxes in range, while RoomBoxF1, HourBoxF1 and HourBoxF2 each keep their own undo and redo
''' snapshot array.
''' </summary>
Public Class Preferences1

    'Form load
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub Preferences1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TopMost = True 'We want to bring this on top of everything

        ToolTip1.SetToolTip(CheckBox01, "If this checkbox is enabled, " & Form1.AppTitle & " will not prompt you with confirmation when accessing developer's web site") 'Tooltip

        ' The setNNN values tested below are only current after this call, so it has to stay ahead
        ' of them.
        ReadSettings() 'Reading all application settings

        'Setting setting-values to form labels
        If set001 = "1" Then    'CheckBox01
            ' The box is checked only when the stored text is exactly "1". Any other value,
            ' including empty, unchecks it, which matches the "1" or "0" that xSave writes.
            CheckBox01.Checked = True
        Else
            CheckBox01.Checked = False
        End If
        If set002 = "" Or set002 = "0" Then     'PathBox1
            ' An empty or "0" path falls back to the current user's Desktop folder, so the box
            ' never starts blank. xSave then stores whatever path the box holds.
            PathBox1.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            PathBox1.Text = set002
        End If
        If set003 = "" Or set003 = "0" Then     'PathBoxB1
            PathBoxB1.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            PathBoxB1.Text = set003
        End If
        If set004 = "1" Then                    'RadioButtonB1
            ' Set004 picks one of four radio buttons by the digits "1" to "4". Any other value
            ' clears all four, and xSave writes that state back as "0".
            RadioButtonB1.Checked = True
        ElseIf set004 = "2" Then                'RadioButtonB2
            RadioButtonB2.Checked = True
        ElseIf set004 = "3" Then                'RadioButtonB3
            RadioButtonB3.Checked = True
        ElseIf set004 = "4" Then                'RadioButtonB4
            RadioButtonB4.Checked = True
        Else
            RadioButtonB1.Checked = False
            RadioButtonB2.Checked = False
            RadioButtonB3.Checked = False
            RadioButtonB4.Checked = False
        End If
        If set005 = "1" Then    'CheckBox02
            CheckBox02.Checked = True
        Else
            CheckBox02.Checked = False
        End If
        If set006 = "1" Then    'CheckBox03
            CheckBox03.Checked = True
        Else
            CheckBox03.Checked = False
        End If
        If set007 = "1" Then    'CheckBox04
            CheckBox04.Checked = True
        Else
            CheckBox04.Checked = False
        End If
        If set008 = "1" Then    'CheckBox05
            CheckBox05.Checked = True
        Else
            CheckBox05.Checked = False
        End If
        If set009 = "1" Then    'CheckBox06
            CheckBox06.Checked = True
        Else
            CheckBox06.Checked = False
        End If
        If set010 = "1" Then    'CheckBox07
            CheckBox07.Checked = True
        Else
            CheckBox07.Checked = False
        End If
        If set011 = "1" Then    'CheckBox08
            CheckBox08.Checked = True
        Else
            CheckBox08.Checked = False
        End If
        If set012 = "" Or set012 = "0" Then     'RoomBoxF1
            ' A missing room label becomes "Room " with its trailing space, the same text xSave
            ' stores when the box is empty or "0".
            RoomBoxF1.Text = "Room "
        Else
            RoomBoxF1.Text = set012
        End If
        If set013 = "" Or set013 = "0" Then     'ColorButton1a
            ' Colors are stored as "R,G,B" text. NthField takes the first three comma fields and
            ' passes them to Color.FromArgb as red, green and blue, so "255,105,180" sets both
            ' buttons to that color. The default text here has spaces after the commas, while
            ' xSave and the color dialogs write none.
            ColorButton1a.BackColor = Color.FromArgb(105, 105, 105)
            ColorButton1b.BackColor = Color.FromArgb(105, 105, 105)
            RGBBoxC1.Text = "105, 105, 105"
        Else
            Dim CB1aColor01 As Color = Color.FromArgb(NthField(set013, ",", 1), NthField(set013, ",", 2), NthField(set013, ",", 3))
            ColorButton1a.BackColor = CB1aColor01
            ColorButton1b.BackColor = CB1aColor01
            RGBBoxC1.Text = set013
        End If
        If set014 = "" Or set014 = "0" Then     'ColorButton2a
            ColorButton2a.BackColor = Color.FromArgb(255, 105, 180)
            ColorButton2b.BackColor = Color.FromArgb(255, 105, 180)
            RGBBoxC2.Text = "255, 105, 180"
        Else
            Dim CB1aColor02 As Color = Color.FromArgb(NthField(set014, ",", 1), NthField(set014, ",", 2), NthField(set014, ",", 3))
            ColorButton2a.BackColor = CB1aColor02
            ColorButton2b.BackColor = CB1aColor02
            RGBBoxC2.Text = set014
        End If
        If set015 = "" Or set015 = "0" Then     'HourBoxF1
            ' Set015 holds an hour on a 24-hour clock. Values of 12 and above are shown minus 12
            ' with PM, and lower ones as they are with AM: 15 shows "3" PM and 9 shows "9" AM.
            ' xSave reverses this by adding 12 when the label reads PM.
            HourBoxF1.Text = "3"
            Label9.Text = "PM"
        Else
            ' The stored text is converted to Integer here, so it must hold a whole number.
            Dim Temp As Integer = set015
            If Temp >= 12 Then
                HourBoxF1.Text = (Temp - 12)
                Label9.Text = "PM"
            Else
                HourBoxF1.Text = Temp
                Label9.Text = "AM"
            End If
        End If
        If set016 = "" Or set016 = "0" Then     'HourBoxF2
            ' Set016 uses the same 24-hour split, falling back to 10 AM when nothing is stored.
            HourBoxF2.Text = "10"
            Label10.Text = "AM"
        Else
            Dim Temp As Integer = set016
            If Temp >= 12 Then
                HourBoxF2.Text = (Temp - 12)
                Label10.Text = "PM"
            Else
                HourBoxF2.Text = Temp
                Label10.Text = "AM"
            End If
        End If

        QuitToolStripMenuItem.Enabled = False   'Not allowing to quit from here

        ' Shows the application's data folder under the roaming AppData folder, built from Form1's
        ' company and application folder names. The trailing backslash matters to
        ' ShowButton1_Click.
        SystemPath1.Text = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Form1.CompanyFolder & "\" & Form1.AppFolder & "\"

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Saving to file
    '------------------------------------------------------------------------------------------------------------------------------
    Sub xSave()
        ' Each Data/SetNN element's text is overwritten from the controls, and the document is
        ' saved only after every element is written, so a failure partway leaves the file on disk
        ' unchanged. A missing element makes SelectSingleNode return Nothing, and the next
        ' InnerText assignment throws into the general handler.
        Dim xmldoc As New Xml.XmlDocument
        Dim xmlnode As Xml.XmlNode
        Try
            xmldoc.Load(Form1.settingsxml0)
            xmlnode = xmldoc.SelectSingleNode("Data/Set01")
            ' Check boxes are written as "1" or "0", the same text Load tests for.
            If CheckBox01.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set02")
            xmlnode.InnerText = PathBox1.Text
            xmlnode = xmldoc.SelectSingleNode("Data/Set03")
            xmlnode.InnerText = PathBoxB1.Text
            xmlnode = xmldoc.SelectSingleNode("Data/Set04")
            ' The checked radio button is stored as its number, 1 to 4. "0" means none is checked,
            ' and Load turns that back into four cleared buttons.
            If RadioButtonB1.Checked Then
                xmlnode.InnerText = "1"
            ElseIf RadioButtonB2.Checked Then
                xmlnode.InnerText = "2"
            ElseIf RadioButtonB3.Checked Then
                xmlnode.InnerText = "3"
            ElseIf RadioButtonB4.Checked Then
                xmlnode.InnerText = "4"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set05")
            If CheckBox02.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set06")
            If CheckBox03.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set07")
            If CheckBox04.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set08")
            If CheckBox05.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set09")
            If CheckBox06.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set10")
            If CheckBox07.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set11")
            If CheckBox08.Checked Then
                xmlnode.InnerText = "1"
            Else
                xmlnode.InnerText = "0"
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set12")
            ' An empty or "0" room label is stored as "Room ", so Set12 is not empty after a save.
            If RoomBoxF1.Text = "" Or RoomBoxF1.Text = "0" Then
                xmlnode.InnerText = "Room "
            Else
                xmlnode.InnerText = RoomBoxF1.Text
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set13")
            ' The box text is saved as it stands, normally "R,G,B" from a color dialog or a
            ' Default button. Empty or "0" stores the default triple instead.
            If RGBBoxC1.Text = "" Or RGBBoxC1.Text = "0" Then
                xmlnode.InnerText = "105,105,105"
            Else
                xmlnode.InnerText = RGBBoxC1.Text
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set14")
            If RGBBoxC2.Text = "" Or RGBBoxC2.Text = "0" Then
                xmlnode.InnerText = "255,105,180"
            Else
                xmlnode.InnerText = RGBBoxC2.Text
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set15")
            ' An empty, "0" or non-numeric box stores 15. That is the same 3 PM that Load shows
            ' when Set15 is empty.
            If HourBoxF1.Text = "" Or HourBoxF1.Text = "0" Or Not IsNumeric(HourBoxF1.Text) Then
                xmlnode.InnerText = "15"
            Else
                ' A PM hour has 12 added, so "3" with PM stores 15 and "11" with PM stores 23. An
                ' AM hour is stored as typed.
                If Label9.Text = "AM" Then
                    xmlnode.InnerText = HourBoxF1.Text
                Else
                    xmlnode.InnerText = (CInt(HourBoxF1.Text) + 12)
                End If
            End If
            xmlnode = xmldoc.SelectSingleNode("Data/Set16")
            ' An empty, "0" or non-numeric box stores 10, the same 10 AM that Load falls back to
            ' for the check-out hour.
            If HourBoxF2.Text = "" Or HourBoxF2.Text = "0" Or Not IsNumeric(HourBoxF2.Text) Then
                xmlnode.InnerText = "10"
            Else
                If Label10.Text = "AM" Then
                    xmlnode.InnerText = HourBoxF2.Text
                Else
                    xmlnode.InnerText = (CInt(HourBoxF2.Text) + 12)
                End If
            End If
            ' Saving to the same path replaces the file loaded above.
            xmldoc.Save(Form1.settingsxml0)
        Catch fx As IO.FileNotFoundException
            ' Only a missing settings file lands here. Every other failure, including a missing
            ' SetNN element, lands in the next handler, which behaves the same way.
            MsgBox("Application has encountered an error in reading its file")
            Form1.Enabled = True
            Me.Close()
        Catch ex As Exception
            MsgBox("Application has encountered an error in reading its file")
            Form1.Enabled = True
            Me.Close()
        Finally
            ' ReadSettings runs on both outcomes, after a successful save and after a failure
            ' alike.
            ReadSettings()
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Setting up some buttons
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub OKButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton1.Click
        ' FormClosed runs on this close as well, so Form1 is re-enabled again there and the
        ' fade-out follows.
        xSave()
        Form1.Enabled = True
        Me.Close()
    End Sub
    Private Sub RestartButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestartButton1.Click
        ' Saving comes first so the new process starts with these settings. The dialog is hidden
        ' rather than closed, and End stops this process whether or not the new one could be
        ' started.
        xSave()
        Form1.Enabled = True
        Me.Hide()
        Try
            System.Diagnostics.Process.Start(Application.ExecutablePath)
            End
        Catch ex As Exception
            End
        End Try
    End Sub
    Private Sub ShowButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton1.Click
        Dim Temp As String = SystemPath1.Text
        Try
            ' Because SystemPath1 ends in a backslash, GetDirectoryName strips only that
            ' separator, and explorer opens the data folder itself rather than its parent.
            System.Diagnostics.Process.Start("explorer.exe", IO.Path.GetDirectoryName(Temp))
        Catch fx As IO.FileNotFoundException
            MsgBox("The system file cannot be found.")
        Catch ex As Exception
            MsgBox("An unknown error has occurred.")
        Finally
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Form closing
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub Preferences1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including OK and the closes in xSave's error handlers. Form1 is
        ' re-enabled and gets the dialog's left and top through FormPLBox1 and FormPTBox1, with
        ' FormPBox1 set to 0.
        Form1.Enabled = True
        Form1.FormPBox1.Text = 0        'FormPO
        Form1.FormPLBox1.Text = Me.Left 'FormPL
        Form1.FormPTBox1.Text = Me.Top  'FormPT
        ' The fade-in timer is stopped so it cannot raise opacity during the fade-out. The loop
        ' then lowers opacity from 1.0 to 0.1 in ten steps of 0.1, refreshing and sleeping 5 ms
        ' each time, so closing holds the UI thread for at least about 50 ms.
        TimerO.Enabled = False
        For i% = 100 To 10 Step -10
            Me.Opacity = i% / 100
            Me.Refresh()
            System.Threading.Thread.Sleep(5)
        Next
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Form opacity change control over time
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick
        ' Each tick adds 0.25, so a form starting at opacity 0 reaches 1 after four ticks and the
        ' timer turns itself off.
        Me.Opacity = Me.Opacity + 0.25
        If Me.Opacity >= 1 Then
            TimerO.Enabled = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Context menu Edit PopUp for RichTextBox
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' Acts on whichever box has focus. TextBox and RichTextBox are separate types, so at most
        ' one branch runs, and any other focused control is ignored.
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).Cut()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).Cut()
        End If
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).Copy()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).Copy()
        End If
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).Paste()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).Paste()
        End If
    End Sub
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).SelectAll()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' The items with the 1 suffix repeat the same four actions for a second menu, and Timer0_Tick
    ''' enables both sets together.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).Cut()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).Cut()
        End If
    End Sub
    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).Copy()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).Copy()
        End If
    End Sub
    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).Paste()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).Paste()
        End If
    End Sub
    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then
            CType(Me.ActiveControl, RichTextBox).SelectAll()
        End If
        If TypeOf Me.ActiveControl Is TextBox Then
            CType(Me.ActiveControl, TextBox).SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Every tick sets all eight edit items from the focused control, keeping both menus in step.
    ''' Focus on anything other than a TextBox or RichTextBox disables all of them.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        ' This runs at Timer0's default 100 ms interval. Copy and Cut need a selected
        ' character. Cut and Paste also need a writable box, Paste needs text on the clipboard,
        ' and Select All needs any text at all.
        If TypeOf Me.ActiveControl Is TextBox Then      'Updating Copy/Cut context menu
            If CType(Me.ActiveControl, TextBox).SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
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
            ' Only text on the clipboard counts, so other clipboard formats leave Paste disabled.
            If Clipboard.ContainsText = True Then       'Updating Paste context menu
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
            If CType(Me.ActiveControl, TextBox).TextLength >= 1 Then        'Updating SelectAll context menu
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        ElseIf TypeOf Me.ActiveControl Is RichTextBox Then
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
            If Clipboard.ContainsText = True Then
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
    '------------------------------------------------------------------------------------------------------------------------------

    'Folder path selection
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub OpenButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenButton1.Click
        ' The folder picker opens on the current PathBox1 path. If that path cannot be assigned,
        ' it starts from the Desktop root instead. Cancel leaves PathBox1 unchanged; only OK
        ' copies the chosen folder back.
        Dim OFolder1 As New FolderBrowserDialog
        With OFolder1
            If PathBox1.Text <> "" Then
                Try
                    .SelectedPath = PathBox1.Text
                Catch ex As Exception
                    .RootFolder = Environment.SpecialFolder.Desktop
                    .SelectedPath = 0
                End Try
            Else
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = 0
            End If
            .Description = "Please choose a folder path where to open files."
            If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                PathBox1.Text = .SelectedPath
            End If
        End With
    End Sub
    Private Sub DesktopButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopButton1.Click
        ' Resets the open path to the Desktop, the same value Load uses when Set02 is empty.
        PathBox1.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    End Sub
    Private Sub SelectButtonB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectButtonB1.Click
        ' The same picker is used for the export path in PathBoxB1, with its own description.
        Dim OFolderB1 As New FolderBrowserDialog
        With OFolderB1
            If PathBoxB1.Text <> "" Then
                Try
                    .SelectedPath = PathBoxB1.Text
                Catch ex As Exception
                    .RootFolder = Environment.SpecialFolder.Desktop
                    .SelectedPath = 0
                End Try
            Else
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = 0
            End If
            .Description = "Please choose a folder path where to export files."
            If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                PathBoxB1.Text = .SelectedPath
            End If
        End With
    End Sub
    Private Sub DeskopButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeskopButton2.Click
        PathBoxB1.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Color selector
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub ColorButton1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorButton1a.Click
        ' The color dialog opens on the current swatch. On OK both swatches take the new color,
        ' and RGBBoxC1 gets "R,G,B" with no spaces, for example "255,105,180", which is the form
        ' xSave stores and Load splits on commas.
        Dim CD1 As New ColorDialog
        With CD1
            .Color = ColorButton1a.BackColor
            If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ColorButton1a.BackColor = .Color
                ColorButton1b.BackColor = .Color
                RGBBoxC1.Text = .Color.R.ToString & "," & .Color.G.ToString & "," & .Color.B.ToString
            End If
        End With
    End Sub
    Private Sub ColorButton2a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorButton2a.Click
        ' Works like the first color picker, for ColorButton2a, ColorButton2b and RGBBoxC2.
        Dim CD2 As New ColorDialog
        With CD2
            .Color = ColorButton2a.BackColor
            If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ColorButton2a.BackColor = .Color
                ColorButton2b.BackColor = .Color
                RGBBoxC2.Text = .Color.R.ToString & "," & .Color.G.ToString & "," & .Color.B.ToString
            End If
        End With
    End Sub
    Private Sub DeafaultButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeafaultButton1.Click
        ' Restores the first color to the 105,105,105 default used by Load and xSave, and writes
        ' RGBBoxC1 as "105,105,105".
        Dim CBA As Color = Color.FromArgb(105, 105, 105)
        ColorButton1a.BackColor = CBA
        ColorButton1b.BackColor = CBA
        RGBBoxC1.Text = CBA.R.ToString & "," & CBA.G.ToString & "," & CBA.B.ToString
    End Sub
    Private Sub DeafaultButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeafaultButton2.Click
        ' Restores the second color to its 255,105,180 default in the same way.
        Dim CBB As Color = Color.FromArgb(255, 105, 180)
        ColorButton2a.BackColor = CBB
        ColorButton2b.BackColor = CBB
        RGBBoxC2.Text = CBB.R.ToString & "," & CBB.G.ToString & "," & CBB.B.ToString
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Hours selectors
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub Label9_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label9.MouseClick
        ' Clicking the label flips AM and PM. xSave reads this text to decide whether to add 12 to
        ' HourBoxF1, and Label10 does the same for HourBoxF2.
        If Label9.Text = "AM" Then
            Label9.Text = "PM"
        Else
            Label9.Text = "AM"
        End If
    End Sub
    Private Sub Label10_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label10.MouseClick
        If Label10.Text = "AM" Then
            Label10.Text = "PM"
        Else
            Label10.Text = "AM"
        End If
    End Sub
    Private Sub ValidH1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidH1.Tick
        ' On every ValidH1 tick, an empty hour box or a number of 12 or more is reset to its
        ' default: "3" for the first box and "10" for the second. Typing "14" therefore becomes
        ' "3" on the next tick. Non-numeric text is left alone here, and xSave stores the default
        ' for it. Each reset raises TextChanged and so records an undo snapshot.
        Dim strtext As String = HourBoxF1.Text
        If strtext = "" Then
            HourBoxF1.Text = "3"
        ElseIf IsNumeric(strtext) Then
            If CInt(strtext) >= 12 Then
                HourBoxF1.Text = "3"
            End If
        End If
        Dim strtextb As String = HourBoxF2.Text
        If strtextb = "" Then
            HourBoxF2.Text = "10"
        ElseIf IsNumeric(strtextb) Then
            If CInt(strtextb) >= 12 Then
                HourBoxF2.Text = "10"
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Undo-Redo 1
    '------------------------------------------------------------------------------------------------------------------------------
    Private Structure UnDnZ1
        ''' <summary>
        ''' Holds one undo snapshot of RoomBoxF1: the selection length, the selection start and the
        ''' full text, which UndoZ1 and RedoZ1 restore together.
        ''' </summary>
        Dim uSellengthZ1 As Int64
        Dim uSelstartZ1 As Int64
        Dim uTextZ1 As String
    End Structure
    ''' <summary>
    ''' Snapshots are indexed from 1 upward. RoomBoxF1b_TextChanged never writes index 0, so that
    ''' entry keeps its default values.
    ''' </summary>
    Dim UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' The highest index Redo may reach. It is reset to the current position on each recorded edit.
    ''' </summary>
    Dim UndoPossitionZ1 As Int64
    ''' <summary>
    ''' Index of the snapshot that matches the box's current text.
    ''' </summary>
    Dim TextPossitionZ1 As Int64
    ''' <summary>
    ''' UndoZ1 and RedoZ1 set this just before assigning Text, so the TextChanged that assignment
    ''' raises is skipped rather than recorded. That handler then clears it again.
    ''' </summary>
    Dim TextchangeFlagZ1 As Boolean

    Private Sub UndoZ1()
        ' Position 0 means there is nothing older to go back to. Stepping down to index 0 loads
        ' the unwritten default entry, which empties the box and leaves no selection.
        If TextPossitionZ1 = 0 Then
            Exit Sub
        End If
        TextchangeFlagZ1 = True
        TextPossitionZ1 -= 1
        RoomBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
        RoomBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
        RoomBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
        RoomBoxF1.ScrollToCaret()
    End Sub
    Private Sub RedoZ1()
        ' Redo stops at UndoPossitionZ1, the newest snapshot still valid after the last recorded
        ' edit.
        If TextPossitionZ1 >= UndoPossitionZ1 Then
            Exit Sub
        End If
        TextchangeFlagZ1 = True
        TextPossitionZ1 += 1
        RoomBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
        RoomBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
        RoomBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
        RoomBoxF1.ScrollToCaret()
    End Sub
    Private Sub RoomBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomBoxF1.TextChanged
        ' A user edit advances the position, and ReDim Preserve sizes the table to end exactly
        ' there, dropping any later snapshots, so redo history is lost once an edit follows an
        ' undo. For example, edits are recorded at 1, 2 and 3; two undos bring the position to 1;
        ' the next edit is stored at 2, and 2 becomes the new redo limit.
        If Not TextchangeFlagZ1 Then
            TextPossitionZ1 += 1
            ReDim Preserve UndoTableZ1(TextPossitionZ1)
            UndoPossitionZ1 = TextPossitionZ1
            UndoTableZ1(TextPossitionZ1).uSellengthZ1 = RoomBoxF1.SelectionLength
            UndoTableZ1(TextPossitionZ1).uSelstartZ1 = RoomBoxF1.SelectionStart
            UndoTableZ1(TextPossitionZ1).uTextZ1 = RoomBoxF1.Text
        Else
            TextchangeFlagZ1 = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Undo-Redo 2
    '------------------------------------------------------------------------------------------------------------------------------
    Private Structure UnDnZ2
        ''' <summary>
        ''' Uses the same snapshot layout as UnDnZ1, for HourBoxF1.
        ''' </summary>
        Dim uSellengthZ2 As Int64
        Dim uSelstartZ2 As Int64
        Dim uTextZ2 As String
    End Structure
    Dim UndoTableZ2() As UnDnZ2
    Dim UndoPossitionZ2 As Int64
    Dim TextPossitionZ2 As Int64
    Dim TextchangeFlagZ2 As Boolean

    ''' <summary>
    ''' UndoZ2, RedoZ2 and HourBoxF1b_TextChanged follow the same position, limit and flag rules as
    ''' the RoomBoxF1 set. Resets made by ValidH1_Tick are recorded here like typed edits.
    ''' </summary>
    Private Sub UndoZ2()
        If TextPossitionZ2 = 0 Then
            Exit Sub
        End If
        TextchangeFlagZ2 = True
        TextPossitionZ2 -= 1
        HourBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
        HourBoxF1.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
        HourBoxF1.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
        HourBoxF1.ScrollToCaret()
    End Sub
    Private Sub RedoZ2()
        If TextPossitionZ2 >= UndoPossitionZ2 Then
            Exit Sub
        End If
        TextchangeFlagZ2 = True
        TextPossitionZ2 += 1
        HourBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
        HourBoxF1.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
        HourBoxF1.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
        HourBoxF1.ScrollToCaret()
    End Sub
    Private Sub HourBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF1.TextChanged
        If Not TextchangeFlagZ2 Then
            TextPossitionZ2 += 1
            ReDim Preserve UndoTableZ2(TextPossitionZ2)
            UndoPossitionZ2 = TextPossitionZ2
            UndoTableZ2(TextPossitionZ2).uSellengthZ2 = HourBoxF1.SelectionLength
            UndoTableZ2(TextPossitionZ2).uSelstartZ2 = HourBoxF1.SelectionStart
            UndoTableZ2(TextPossitionZ2).uTextZ2 = HourBoxF1.Text
        Else
            TextchangeFlagZ2 = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Undo-Redo 3
    '------------------------------------------------------------------------------------------------------------------------------
    Private Structure UnDnZ3
        ''' <summary>
        ''' Uses the same snapshot layout as UnDnZ1, for HourBoxF2.
        ''' </summary>
        Dim uSellengthZ3 As Int64
        Dim uSelstartZ3 As Int64
        Dim uTextZ3 As String
    End Structure
    Dim UndoTableZ3() As UnDnZ3
    Dim UndoPossitionZ3 As Int64
    Dim TextPossitionZ3 As Int64
    Dim TextchangeFlagZ3 As Boolean

    ''' <summary>
    ''' UndoZ3, RedoZ3 and HourBoxF2b_TextChanged follow the same rules as the RoomBoxF1 set.
    ''' </summary>
    Private Sub UndoZ3()
        If TextPossitionZ3 = 0 Then
            Exit Sub
        End If
        TextchangeFlagZ3 = True
        TextPossitionZ3 -= 1
        HourBoxF2.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
        HourBoxF2.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
        HourBoxF2.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
        HourBoxF2.ScrollToCaret()
    End Sub
    Private Sub RedoZ3()
        If TextPossitionZ3 >= UndoPossitionZ3 Then
            Exit Sub
        End If
        TextchangeFlagZ3 = True
        TextPossitionZ3 += 1
        HourBoxF2.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
        HourBoxF2.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
        HourBoxF2.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
        HourBoxF2.ScrollToCaret()
    End Sub
    Private Sub HourBoxF2b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HourBoxF2.TextChanged
        If Not TextchangeFlagZ3 Then
            TextPossitionZ3 += 1
            ReDim Preserve UndoTableZ3(TextPossitionZ3)
            UndoPossitionZ3 = TextPossitionZ3
            UndoTableZ3(TextPossitionZ3).uSellengthZ3 = HourBoxF2.SelectionLength
            UndoTableZ3(TextPossitionZ3).uSelstartZ3 = HourBoxF2.SelectionStart
            UndoTableZ3(TextPossitionZ3).uTextZ3 = HourBoxF2.Text
        Else
            TextchangeFlagZ3 = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Undo-Redo Timer Menu Control
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick
        ' Undo is enabled only when one of the three tracked boxes has focus, is not empty and its
        ' table has at least one entry. Count() on a table that is still Nothing throws, and the
        ' Catch turns that into disabled items. LengthsCount0 only records whether any branch
        ' enabled them.
        Try
            Dim LengthsCount0 As Integer = 0
            If RoomBoxF1.Focused = True Then
                If RoomBoxF1.Text <> "" Then
                    If UndoTableZ1.Count() >= 1 Then
                        UndoToolStripMenuItem.Enabled() = True
                        UndoToolStripMenuItem1.Enabled() = True
                        LengthsCount0 += 1
                    End If
                End If
            ElseIf HourBoxF1.Focused = True Then
                If HourBoxF1.Text <> "" Then
                    If UndoTableZ2.Count() >= 1 Then
                        UndoToolStripMenuItem.Enabled() = True
                        UndoToolStripMenuItem1.Enabled() = True
                        LengthsCount0 += 1
                    End If
                End If
            ElseIf HourBoxF2.Focused = True Then
                If HourBoxF2.Text <> "" Then
                    If UndoTableZ3.Count() >= 1 Then
                        UndoToolStripMenuItem.Enabled() = True
                        UndoToolStripMenuItem1.Enabled() = True
                        LengthsCount0 += 1
                    End If
                End If
            End If
            If LengthsCount0 = 0 Then
                UndoToolStripMenuItem.Enabled() = False
                UndoToolStripMenuItem1.Enabled() = False
            End If
        Catch ex As Exception
            UndoToolStripMenuItem.Enabled() = False
            UndoToolStripMenuItem1.Enabled() = False
        End Try
        ' Redo is enabled while the focused box's position is below its redo limit. It is disabled
        ' otherwise, and also when some other control has focus.
        Dim LengthsCount0b As Integer = 0
        If RoomBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled() = True
                RedoToolStripMenuItem1.Enabled() = True
                LengthsCount0b += 1
            End If
        ElseIf HourBoxF1.Focused = True Then
            If TextPossitionZ2 < UndoPossitionZ2 Then
                RedoToolStripMenuItem.Enabled() = True
                RedoToolStripMenuItem1.Enabled() = True
                LengthsCount0b += 1
            End If
        ElseIf HourBoxF2.Focused = True Then
            If TextPossitionZ3 < UndoPossitionZ3 Then
                RedoToolStripMenuItem.Enabled() = True
                RedoToolStripMenuItem1.Enabled() = True
                LengthsCount0b += 1
            End If
        End If
        If LengthsCount0b = 0 Then
            RedoToolStripMenuItem.Enabled() = False
            RedoToolStripMenuItem1.Enabled() = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

    'Undo-Redo Menu Control
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        ' Undo goes to whichever of the three tracked boxes has focus. With focus anywhere else,
        ' the click does nothing.
        If RoomBoxF1.Focused = True Then
            UndoZ1()
        ElseIf HourBoxF1.Focused = True Then
            UndoZ2()
        ElseIf HourBoxF2.Focused = True Then
            UndoZ3()
        End If
    End Sub
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If RoomBoxF1.Focused = True Then
            RedoZ1()
        ElseIf HourBoxF1.Focused = True Then
            RedoZ2()
        ElseIf HourBoxF2.Focused = True Then
            RedoZ3()
        End If
    End Sub
    ''' <summary>
    ''' The second menu's Undo and Redo items pick the focused box the same way.
    ''' </summary>
    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        If RoomBoxF1.Focused = True Then
            UndoZ1()
        ElseIf HourBoxF1.Focused = True Then
            UndoZ2()
        ElseIf HourBoxF2.Focused = True Then
            UndoZ3()
        End If
    End Sub
    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        If RoomBoxF1.Focused = True Then
            RedoZ1()
        ElseIf HourBoxF1.Focused = True Then
            RedoZ2()
        ElseIf HourBoxF2.Focused = True Then
            RedoZ3()
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------

End Class
