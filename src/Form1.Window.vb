' Runs the main window's life cycle. On load it ends a second copy of the process or a clock
' outside a fixed window, creates the per-user data folders, loads Rooms.xml and the Access Rooms
' table, then restores the saved position, size and colors. Shown then fills the date boxes and
' calls RoomRead. Resizing and moving write the window geometry back into the settings XML at
' settingsxml0, and closing or Exit fades the window out and ends the process. Menu handlers open
' web pages, open dialogs, and pass cut, copy and paste to the focused text box.
#Region "Form Mecanics"

Imports System.Xml
Imports System.IO
Imports System.IO.Path
Imports System.Data.OleDb
Imports System.Threading.Thread


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after Load has finished. The date boxes get today's year, month and day as plain
    ''' numbers, such as 5 for May, before RoomRead is called.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim ViewDate As Date = Date.Now
        YearBox1.Text = ViewDate.Year
        MonthBox1.Text = ViewDate.Month
        DayBox1.Text = ViewDate.Day
        '
        RoomRead()
        '
    End Sub

    'load
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A count above 1 means another process with this one's name is already running, so this
        ' copy asks the application to exit.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Application.Exit()
        End If

        '
        Dim appDataUsersyFolder1 As String
        Dim appDataUsersyFolder2 As String
        Dim elapsedSeconds As ULong
        'validation dates
        Dim dt As New DateTime(1980, 1, 1, 0, 0, 0)
        ' Whole seconds since midnight on 1 January 1980 are compared with two fixed bounds. The
        ' program ends at once with End if the count is at or above the upper bound or below the
        ' lower one, so it runs only between them.
        Dim span As TimeSpan = DateTime.Now.Subtract(dt)
        elapsedSeconds = Math.Round(span.TotalSeconds)
        If elapsedSeconds >= 1028258401 Then
            End
        Else
            If elapsedSeconds < 1020698907 Then
                End
            End If
        End If
        '
        appDataUsersyFolder1 = GetFullPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + CompanyFolder)
        ' Each folder under the roaming ApplicationData path is created only when missing, company
        ' folder first, so Rooms.xml and the database below have a parent folder.
        If Directory.Exists(appDataUsersyFolder1) = False Then
            My.Computer.FileSystem.CreateDirectory(appDataUsersyFolder1)
        End If

        appDataUsersyFolder2 = GetFullPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + CompanyFolder + "\" + AppFolder)
        If Directory.Exists(appDataUsersyFolder2) = False Then
            My.Computer.FileSystem.CreateDirectory(appDataUsersyFolder2)
        End If

        'settings xml0
        CreateSettings()
        'pointer to rooms xml1
        settingsxml1 = GetFullPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + CompanyFolder + "\" + AppFolder + "\" + "Rooms.xml")
        ' Rooms.xml is optional, and RoomsLoad is called only when the file already exists.
        If File.Exists(settingsxml1) Then
            RoomsLoad()
        End If

        'access database folder structure
        myPath = GetFullPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + CompanyFolder + "\" + AppFolder + "\" + "Data01955.accdb")

        ' Without the database file, the Book, Customer and Room menus are disabled and status
        ' label 4 is shown instead of label 5.
        If File.Exists(myPath) Then
            Try
                '
                MyConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + myPath + ";" + "Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;")
                ' The connection is left open and kept in the field MyConnection, and the Rooms
                ' table is filled into DS1 under the table name Rooms.
                MyConnection.Open()
                MyAdapter1 = New OleDbDataAdapter("Select * From Rooms", MyConnection)
                MyAdapter1.Fill(DS1, "Rooms")
                RoomToolStripMenuItem.Enabled = True
                '
                ToolStripStatusLabel4.Visible = False
                ToolStripStatusLabel5.Visible = False
                '
            Catch ex As Exception
                ' A failure in opening or filling, such as the ACE OLE DB provider not being
                ' installed, disables all three menus, shows label 5 and offers a download page
                ' for the database engine.
                BookToolStripMenuItem.Enabled = False
                CustomerToolStripMenuItem.Enabled = False
                RoomToolStripMenuItem.Enabled = False
                ToolStripStatusLabel4.Visible = False
                ToolStripStatusLabel5.Visible = True
                '
                If MessageBox.Show(AppTitle + " requires that the computer has the right version of system components to access 'Access' data.  " _
                                   + "Go to Microsoft's web site to download AccessDatabaseEngine?  Please choose AccessDatabaseEngine_x64 as " + AppTitle _
                                   + " currently runs under the x64 system only.", "Important warning", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                Else
                    ' When set001 is "1" the browser opens without a second question. Any other
                    ' value asks for confirmation again.
                    If set001 = "1" Then
                        Process.Start("http://www.microsoft.com/download/en/details.aspx?id=13255")
                    Else
                        If MessageBox.Show("Access 'Microsoft Access Database Engine 2010 Redistributable'? (http://www.microsoft.com/download/en/details.aspx?id=13255)", "Accessing the web", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Process.Start("http://www.microsoft.com/download/en/details.aspx?id=13255")
                        End If
                    End If
                End If
            End Try
        Else
            BookToolStripMenuItem.Enabled = False
            CustomerToolStripMenuItem.Enabled = False
            RoomToolStripMenuItem.Enabled = False
            ToolStripStatusLabel4.Visible = True
            ToolStripStatusLabel5.Visible = False
        End If

        'title
        Me.Text = AppTitle


        'location and screen aspects
        ReadSettings()
        ' ReadSettings fills set0a to set0d, set005, set013 and set014 before they are used here.
        ' Position is always restored, but size only when set005 is "1".
        Me.Left = set0a
        Me.Top = set0b
        If set005 = "1" Then
            Me.Width = set0c
            Me.Height = set0d
            ' Uses the same layout rules as Form1_Resize. For example, width 1600 gives 1584,
            ' which is over 1320, so ListView1 is 1320 wide and centred at Left (1600 - 1320) / 2
            ' = 140.
            Panel1.Width = Me.Width - 16
            Panel1.Height = Me.Height - 145
            Select Case Me.Width - 16
                Case Is <= 1320
                    ListView1.Width = Me.Width - 16
                    ListView1.Left = 0
                Case Else
                    ListView1.Width = 1320
                    ListView1.Left = (Me.Width - ListView1.Width) / 2
            End Select
            ListView1.Height = Me.Height - 290
            Panel2a.Left = (Panel1.Width - Panel2a.Width) / 2
            Panel2b.Left = (Panel1.Width - Panel2b.Width) / 2
        End If

        'interface properties
        If set013 = "" Or set013 = "0" Then
            ' An empty or "0" set013 gives the default grey 105,105,105. Otherwise set013 is read
            ' as "R,G,B", each part split by NthField and converted with CInt.
            Panel1.BackColor = Color.FromArgb(105, 105, 105)
            Panel2a.BackColor = Color.FromArgb(105, 105, 105)
            Panel2b.BackColor = Color.FromArgb(105, 105, 105)
        Else
            Dim MyColor0 As Color = Color.FromArgb(CInt(NthField(set013, ",", 1)), CInt(NthField(set013, ",", 2)), CInt(NthField(set013, ",", 3)))
            Panel1.BackColor = MyColor0
            Panel2a.BackColor = MyColor0
            Panel2b.BackColor = MyColor0
        End If

        'color 1
        If set014 = "" Or set014 = "0" Then
            ' Color1 follows the same rule with set014, and its default is 255,105,180.
            Color1 = Color.FromArgb(255, 105, 180)
        Else
            Color1 = Color.FromArgb(CInt(NthField(set014, ",", 1)), CInt(NthField(set014, ",", 2)), CInt(NthField(set014, ",", 3)))
        End If


        ControlsOver()

    End Sub

    'form closed
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stops the fade-in timer so it cannot raise opacity during the fade-out. Opacity then
        ' drops from 1.0 to 0.2 in 17 steps of 0.05, with 5 ms between steps, and End stops the
        ' process without saving settings.
        TimerO.Enabled = False
        For My_Opacity As Integer = 100 To 20 Step -5
            Me.Opacity = My_Opacity / 100
            Me.Refresh()
            System.Threading.Thread.Sleep(5)
        Next
        '
        End 'no savesettings
        '
    End Sub

    'mainform resized 
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'screen aspects resiso

        Panel1.Width = Me.Width - 16
        ' Panel1 stays 16 pixels narrower and 145 shorter than the window. ListView1 fills that
        ' width up to 1320 pixels and is centred beyond it. For example, width 1000 gives 984, so
        ' ListView1 is 984 wide at Left 0.
        Panel1.Height = Me.Height - 145
        Select Case Me.Width - 16
            Case Is <= 1320
                ListView1.Width = Me.Width - 16
                ListView1.Left = 0
            Case Else
                ListView1.Width = 1320
                ListView1.Left = (Me.Width - ListView1.Width) / 2
        End Select
        ListView1.Height = Me.Height - 290
        Panel2a.Left = (Panel1.Width - Panel2a.Width) / 2
        Panel2b.Left = (Panel1.Width - Panel2b.Width) / 2
    End Sub

    ''' <summary>
    ''' Saves only when the user finishes resizing, not on every Resize event. WinWidth and
    ''' WinHeight are rewritten in the settings XML. A missing file shows a message, and any other
    ''' error, including a missing node, is ignored.
    ''' </summary>
    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        'size of windows
        Dim xmlDoc1 As New XmlDocument()
        Try
            xmlDoc1.Load(settingsxml0)
            Dim node01 As XmlNode = xmlDoc1.SelectSingleNode("Data/WinWidth")
            Dim node02 As XmlNode = xmlDoc1.SelectSingleNode("Data/WinHeight")
            node01.InnerText = Me.Width
            node02.InnerText = Me.Height
            xmlDoc1.Save(settingsxml0)
        Catch ex As System.IO.FileNotFoundException
            MsgBox("Application has encountered an error in reading its file")
        Catch ex2 As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every move, so the settings file is loaded and saved each time. A position left of
    ''' or above the screen origin, or beyond 2560 across or 1920 down, is stored as 360 and 240.
    ''' For example, Left -8 stores 360,240.
    ''' </summary>
    Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move
        'location of window
        Dim xmlDoc1 As New XmlDocument()
        Try
            xmlDoc1.Load(settingsxml0)
            Dim node01 As XmlNode = xmlDoc1.SelectSingleNode("Data/WinLeft")
            Dim node02 As XmlNode = xmlDoc1.SelectSingleNode("Data/WinTop")
            If Me.Left < 0 Or Me.Top < 0 Then
                node01.InnerText = "360"
                node02.InnerText = "240"
            Else
                If Me.Left > 2560 Or Me.Top > 1920 Then
                    node01.InnerText = "360"
                    node02.InnerText = "240"
                Else
                    node01.InnerText = Me.Left
                    node02.InnerText = Me.Top
                End If
            End If
            xmlDoc1.Save(settingsxml0)
        Catch ex As System.IO.FileNotFoundException
            MsgBox("Application has encountered an error in reading its file")
        Catch ex2 As Exception
        Finally
        End Try
    End Sub

    'timer
    Private Sub TimerO_Tick(sender As Object, e As EventArgs) Handles TimerO.Tick
        ' Each tick adds 0.25, so starting from opacity 0 it takes four ticks to reach 1 and stop
        ' the timer.
        Me.Opacity = Me.Opacity + 0.25
        If Me.Opacity >= 1 Then
            TimerO.Enabled = False
        End If
    End Sub

    'shut me
    Private Sub QuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        'disable all timers
        TimerO.Enabled = False
        'effect
        For My_Opacity As Integer = 100 To 0 Step -1
            ' Fades from 1.0 to 0 in 101 steps of 0.01. Sleep(0) only yields the thread, so the
            ' fade's speed depends on how long Refresh takes.
            Me.Opacity = My_Opacity / 100
            Me.Refresh()
            System.Threading.Thread.Sleep(0)
        Next
        'bye
        End
    End Sub

    'two boxes aabout and helps
    Private Sub MyAppsWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MyAppsWebsiteToolStripMenuItem.Click
        ' All four web-link handlers share this pattern: they open the page directly when set001
        ' is "1", and otherwise only after the user answers Yes.
        If set001 = "1" Then
            Process.Start("http://www.appmaker.example/apps/rsv123.php")
        Else
            If MessageBox.Show("Access developer's web site?", "Accessing the web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start("http://www.appmaker.example/apps/rsv123.php")
            End If
        End If
    End Sub

    Private Sub UsersGuideToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles UsersGuideToolStripMenuItem.Click
        If set001 = "1" Then
            Process.Start("http://www.appmaker.example/apps/rsv123/usersguide.php")
        Else
            If MessageBox.Show("Access developer's web site?", "Accessing the web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start("http://www.appmaker.example/apps/rsv123/usersguide.php")
            End If
        End If
    End Sub

    Private Sub VersionHistoryToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles VersionHistoryToolStripMenuItem.Click
        If set001 = "1" Then
            Process.Start("http://www.appmaker.example/apps/rsv123.php#history")
        Else
            If MessageBox.Show("Access developer's web site?", "Accessing the web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start("http://www.appmaker.example/apps/rsv123.php#history")
            End If
        End If
    End Sub

    Private Sub SupportToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles SupportToolStripMenuItem.Click
        'internet support page
        If set001 = "1" Then
            Process.Start("http://support.appmaker.example/?p=2593")
        Else
            If MessageBox.Show("Access developer's web site?", "Accessing the web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start("http://support.appmaker.example/?p=2593")
            End If
        End If
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click
        Try
            Dim xmlDoc2 As New XmlDocument()
            ' The settings file is loaded before Preferences1 is shown, so if it cannot be read, a
            ' message appears and the window does not open.
            xmlDoc2.Load(settingsxml0)

            Preferences1.Show()

            ' With no saved position in FormPLBox1 or FormPTBox1, Preferences1 is aligned to this
            ' form's top and centred across it. Both branches give the same centre. For example,
            ' Left 100, width 800 and a dialog 400 wide give Left 100 + 200 = 300.
            If FormPLBox1.Text = "" Or FormPTBox1.Text = "" Then
                Preferences1.Top = Me.Top
                If Me.Width >= Preferences1.Width Then
                    Preferences1.Left = Me.Left + ((Me.Width - Preferences1.Width) / 2)
                Else
                    Preferences1.Left = Me.Left - ((Preferences1.Width - Me.Width) / 2)
                End If
            Else
                Preferences1.Left = FormPLBox1.Text
                Preferences1.Top = FormPTBox1.Text
            End If
            ' The main form stays disabled while Preferences1 is open.
            Me.Enabled = False
        Catch ex As System.IO.FileNotFoundException
            MsgBox("An error has occurred reading application's file")
        Catch ex2 As Exception
            MsgBox("An error has occurred reading application's file")
        Finally
        End Try
    End Sub

    Private Sub AboutMyAppToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMyAppToolStripMenuItem.Click
        Startup1.ShowDialog()
        Startup1.Top = Me.Top + 100
        Startup1.Left = Me.Left + ((Me.Width - Startup1.Width) / 2)
    End Sub

    'copy paste cut
    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        'cut
        If (TypeOf Me.ActiveControl Is System.Windows.Forms.RichTextBox) Then
            ' RichTextBox and TextBox are checked and cast separately. When any other control has
            ' focus, the command does nothing.
            DirectCast(Me.ActiveControl, RichTextBox).Cut()
        End If
        If (TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox) Then
            DirectCast(Me.ActiveControl, TextBox).Cut()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        'copy
        If (TypeOf Me.ActiveControl Is System.Windows.Forms.RichTextBox) Then
            DirectCast(Me.ActiveControl, RichTextBox).Copy()
        End If
        If (TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox) Then
            DirectCast(Me.ActiveControl, TextBox).Copy()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        'paste
        If (TypeOf Me.ActiveControl Is System.Windows.Forms.RichTextBox) Then
            DirectCast(Me.ActiveControl, RichTextBox).Paste()
        End If
        If (TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox) Then
            DirectCast(Me.ActiveControl, TextBox).Paste()
        End If
    End Sub
    
End Class
#End Region
