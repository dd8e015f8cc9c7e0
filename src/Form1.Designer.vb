Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Form4HBox1 = New System.Windows.Forms.TextBox()
        Me.Form4Box1 = New System.Windows.Forms.TextBox()
        Me.Form4WBox1 = New System.Windows.Forms.TextBox()
        Me.Form4TBox1 = New System.Windows.Forms.TextBox()
        Me.Form4LBox1 = New System.Windows.Forms.TextBox()
        Me.Form3HBox1 = New System.Windows.Forms.TextBox()
        Me.Form3Box1 = New System.Windows.Forms.TextBox()
        Me.Form3WBox1 = New System.Windows.Forms.TextBox()
        Me.Form3TBox1 = New System.Windows.Forms.TextBox()
        Me.Form3LBox1 = New System.Windows.Forms.TextBox()
        Me.Form2HBox1 = New System.Windows.Forms.TextBox()
        Me.Form2Box1 = New System.Windows.Forms.TextBox()
        Me.Form2WBox1 = New System.Windows.Forms.TextBox()
        Me.Form2TBox1 = New System.Windows.Forms.TextBox()
        Me.Form2LBox1 = New System.Windows.Forms.TextBox()
        Me.FormPHBox1 = New System.Windows.Forms.TextBox()
        Me.FormPLBox1 = New System.Windows.Forms.TextBox()
        Me.FormPBox1 = New System.Windows.Forms.TextBox()
        Me.FormPWBox1 = New System.Windows.Forms.TextBox()
        Me.FormPTBox1 = New System.Windows.Forms.TextBox()
        Me.HeightBox0 = New System.Windows.Forms.TextBox()
        Me.WidthBox0 = New System.Windows.Forms.TextBox()
        Me.HeightBox1 = New System.Windows.Forms.TextBox()
        Me.WidthBox1 = New System.Windows.Forms.TextBox()
        Me.TimerO = New System.Windows.Forms.Timer(Me.components)
        Me.MenuItems1 = New System.Windows.Forms.Timer(Me.components)
        Me.Form6HBox1 = New System.Windows.Forms.TextBox()
        Me.Form6Box1 = New System.Windows.Forms.TextBox()
        Me.Form6WBox1 = New System.Windows.Forms.TextBox()
        Me.Form6TBox1 = New System.Windows.Forms.TextBox()
        Me.Form6LBox1 = New System.Windows.Forms.TextBox()
        Me.Form5HBox1 = New System.Windows.Forms.TextBox()
        Me.Form5Box1 = New System.Windows.Forms.TextBox()
        Me.Form5WBox1 = New System.Windows.Forms.TextBox()
        Me.Form5TBox1 = New System.Windows.Forms.TextBox()
        Me.Form5LBox1 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PrvButton1 = New System.Windows.Forms.Button()
        Me.NxtButton1 = New System.Windows.Forms.Button()
        Me.HourButton1 = New System.Windows.Forms.Button()
        Me.HourButton2 = New System.Windows.Forms.Button()
        Me.RSVButton1 = New System.Windows.Forms.Button()
        Me.CustomerButton1 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ToolButton2 = New System.Windows.Forms.Button()
        Me.TUndoT1 = New System.Windows.Forms.Timer(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TodayButton1 = New System.Windows.Forms.Button()
        Me.YearBox1 = New System.Windows.Forms.TextBox()
        Me.MonthBox1 = New System.Windows.Forms.TextBox()
        Me.DayBox1 = New System.Windows.Forms.TextBox()
        Me.StatusL1 = New System.Windows.Forms.Timer(Me.components)
        Me.FileCopyT1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusL2 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusL3 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusL6 = New System.Windows.Forms.Timer(Me.components)
        Me.Form7HBox1 = New System.Windows.Forms.TextBox()
        Me.Form7Box1 = New System.Windows.Forms.TextBox()
        Me.Form7WBox1 = New System.Windows.Forms.TextBox()
        Me.Form7TBox1 = New System.Windows.Forms.TextBox()
        Me.Form7LBox1 = New System.Windows.Forms.TextBox()
        Me.Form8HBox1 = New System.Windows.Forms.TextBox()
        Me.Form8Box1 = New System.Windows.Forms.TextBox()
        Me.Form8WBox1 = New System.Windows.Forms.TextBox()
        Me.Form8TBox1 = New System.Windows.Forms.TextBox()
        Me.Form8LBox1 = New System.Windows.Forms.TextBox()
        Me.HourBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.HourBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CNumberBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.HoursBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.DateBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.DateBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.RSVBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RSVTSecBox1 = New System.Windows.Forms.TextBox()
        Me.ToolButton1 = New System.Windows.Forms.Button()
        Me.PictureBoxT = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomAddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageRoomsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerAddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CustomerManageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReserveRoomsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManageReserveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReserveShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReserveHideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyAppsWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DownloadDataFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMyAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Form9HBox1 = New System.Windows.Forms.TextBox()
        Me.Form9Box1 = New System.Windows.Forms.TextBox()
        Me.Form9WBox1 = New System.Windows.Forms.TextBox()
        Me.Form9TBox1 = New System.Windows.Forms.TextBox()
        Me.Form9LBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2b = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2a = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBoxT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2b.SuspendLayout()
        Me.Panel2a.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1, Me.RedoToolStripMenuItem1, Me.ToolStripSeparator3, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.ToolStripSeparator5, Me.SelectAllToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(163, 148)
        '
        'UndoToolStripMenuItem1
        '
        Me.UndoToolStripMenuItem1.Enabled = False
        Me.UndoToolStripMenuItem1.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem1.Name = "UndoToolStripMenuItem1"
        Me.UndoToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.UndoToolStripMenuItem1.Text = "Undo"
        '
        'RedoToolStripMenuItem1
        '
        Me.RedoToolStripMenuItem1.Enabled = False
        Me.RedoToolStripMenuItem1.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem1.Name = "RedoToolStripMenuItem1"
        Me.RedoToolStripMenuItem1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.RedoToolStripMenuItem1.Text = "Redo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.CutToolStripMenuItem1.Text = "Cut"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(159, 6)
        '
        'SelectAllToolStripMenuItem1
        '
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select All"
        '
        'Form4HBox1
        '
        Me.Form4HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form4HBox1.Location = New System.Drawing.Point(103, 648)
        Me.Form4HBox1.Name = "Form4HBox1"
        Me.Form4HBox1.ReadOnly = True
        Me.Form4HBox1.ShortcutsEnabled = False
        Me.Form4HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form4HBox1.TabIndex = 100
        Me.Form4HBox1.TabStop = False
        Me.Form4HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form4HBox1.Visible = False
        '
        'Form4Box1
        '
        Me.Form4Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form4Box1.Location = New System.Drawing.Point(3, 648)
        Me.Form4Box1.Name = "Form4Box1"
        Me.Form4Box1.ReadOnly = True
        Me.Form4Box1.ShortcutsEnabled = False
        Me.Form4Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form4Box1.TabIndex = 96
        Me.Form4Box1.TabStop = False
        Me.Form4Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form4Box1.Visible = False
        '
        'Form4WBox1
        '
        Me.Form4WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form4WBox1.Location = New System.Drawing.Point(78, 648)
        Me.Form4WBox1.Name = "Form4WBox1"
        Me.Form4WBox1.ReadOnly = True
        Me.Form4WBox1.ShortcutsEnabled = False
        Me.Form4WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form4WBox1.TabIndex = 99
        Me.Form4WBox1.TabStop = False
        Me.Form4WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form4WBox1.Visible = False
        '
        'Form4TBox1
        '
        Me.Form4TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form4TBox1.Location = New System.Drawing.Point(53, 648)
        Me.Form4TBox1.Name = "Form4TBox1"
        Me.Form4TBox1.ReadOnly = True
        Me.Form4TBox1.ShortcutsEnabled = False
        Me.Form4TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form4TBox1.TabIndex = 98
        Me.Form4TBox1.TabStop = False
        Me.Form4TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form4TBox1.Visible = False
        '
        'Form4LBox1
        '
        Me.Form4LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form4LBox1.Location = New System.Drawing.Point(28, 648)
        Me.Form4LBox1.Name = "Form4LBox1"
        Me.Form4LBox1.ReadOnly = True
        Me.Form4LBox1.ShortcutsEnabled = False
        Me.Form4LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form4LBox1.TabIndex = 97
        Me.Form4LBox1.TabStop = False
        Me.Form4LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form4LBox1.Visible = False
        '
        'Form3HBox1
        '
        Me.Form3HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form3HBox1.Location = New System.Drawing.Point(103, 623)
        Me.Form3HBox1.Name = "Form3HBox1"
        Me.Form3HBox1.ReadOnly = True
        Me.Form3HBox1.ShortcutsEnabled = False
        Me.Form3HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form3HBox1.TabIndex = 95
        Me.Form3HBox1.TabStop = False
        Me.Form3HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form3HBox1.Visible = False
        '
        'Form3Box1
        '
        Me.Form3Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form3Box1.Location = New System.Drawing.Point(3, 623)
        Me.Form3Box1.Name = "Form3Box1"
        Me.Form3Box1.ReadOnly = True
        Me.Form3Box1.ShortcutsEnabled = False
        Me.Form3Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form3Box1.TabIndex = 91
        Me.Form3Box1.TabStop = False
        Me.Form3Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form3Box1.Visible = False
        '
        'Form3WBox1
        '
        Me.Form3WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form3WBox1.Location = New System.Drawing.Point(78, 623)
        Me.Form3WBox1.Name = "Form3WBox1"
        Me.Form3WBox1.ReadOnly = True
        Me.Form3WBox1.ShortcutsEnabled = False
        Me.Form3WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form3WBox1.TabIndex = 94
        Me.Form3WBox1.TabStop = False
        Me.Form3WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form3WBox1.Visible = False
        '
        'Form3TBox1
        '
        Me.Form3TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form3TBox1.Location = New System.Drawing.Point(53, 623)
        Me.Form3TBox1.Name = "Form3TBox1"
        Me.Form3TBox1.ReadOnly = True
        Me.Form3TBox1.ShortcutsEnabled = False
        Me.Form3TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form3TBox1.TabIndex = 93
        Me.Form3TBox1.TabStop = False
        Me.Form3TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form3TBox1.Visible = False
        '
        'Form3LBox1
        '
        Me.Form3LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form3LBox1.Location = New System.Drawing.Point(28, 623)
        Me.Form3LBox1.Name = "Form3LBox1"
        Me.Form3LBox1.ReadOnly = True
        Me.Form3LBox1.ShortcutsEnabled = False
        Me.Form3LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form3LBox1.TabIndex = 92
        Me.Form3LBox1.TabStop = False
        Me.Form3LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form3LBox1.Visible = False
        '
        'Form2HBox1
        '
        Me.Form2HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form2HBox1.Location = New System.Drawing.Point(103, 598)
        Me.Form2HBox1.Name = "Form2HBox1"
        Me.Form2HBox1.ReadOnly = True
        Me.Form2HBox1.ShortcutsEnabled = False
        Me.Form2HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form2HBox1.TabIndex = 90
        Me.Form2HBox1.TabStop = False
        Me.Form2HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form2HBox1.Visible = False
        '
        'Form2Box1
        '
        Me.Form2Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form2Box1.Location = New System.Drawing.Point(3, 598)
        Me.Form2Box1.Name = "Form2Box1"
        Me.Form2Box1.ReadOnly = True
        Me.Form2Box1.ShortcutsEnabled = False
        Me.Form2Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form2Box1.TabIndex = 86
        Me.Form2Box1.TabStop = False
        Me.Form2Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form2Box1.Visible = False
        '
        'Form2WBox1
        '
        Me.Form2WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form2WBox1.Location = New System.Drawing.Point(78, 598)
        Me.Form2WBox1.Name = "Form2WBox1"
        Me.Form2WBox1.ReadOnly = True
        Me.Form2WBox1.ShortcutsEnabled = False
        Me.Form2WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form2WBox1.TabIndex = 89
        Me.Form2WBox1.TabStop = False
        Me.Form2WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form2WBox1.Visible = False
        '
        'Form2TBox1
        '
        Me.Form2TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form2TBox1.Location = New System.Drawing.Point(53, 598)
        Me.Form2TBox1.Name = "Form2TBox1"
        Me.Form2TBox1.ReadOnly = True
        Me.Form2TBox1.ShortcutsEnabled = False
        Me.Form2TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form2TBox1.TabIndex = 88
        Me.Form2TBox1.TabStop = False
        Me.Form2TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form2TBox1.Visible = False
        '
        'Form2LBox1
        '
        Me.Form2LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form2LBox1.Location = New System.Drawing.Point(28, 598)
        Me.Form2LBox1.Name = "Form2LBox1"
        Me.Form2LBox1.ReadOnly = True
        Me.Form2LBox1.ShortcutsEnabled = False
        Me.Form2LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form2LBox1.TabIndex = 87
        Me.Form2LBox1.TabStop = False
        Me.Form2LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form2LBox1.Visible = False
        '
        'FormPHBox1
        '
        Me.FormPHBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormPHBox1.Location = New System.Drawing.Point(103, 573)
        Me.FormPHBox1.Name = "FormPHBox1"
        Me.FormPHBox1.ReadOnly = True
        Me.FormPHBox1.ShortcutsEnabled = False
        Me.FormPHBox1.Size = New System.Drawing.Size(20, 20)
        Me.FormPHBox1.TabIndex = 105
        Me.FormPHBox1.TabStop = False
        Me.FormPHBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FormPHBox1.Visible = False
        '
        'FormPLBox1
        '
        Me.FormPLBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormPLBox1.Location = New System.Drawing.Point(28, 573)
        Me.FormPLBox1.Name = "FormPLBox1"
        Me.FormPLBox1.ReadOnly = True
        Me.FormPLBox1.ShortcutsEnabled = False
        Me.FormPLBox1.Size = New System.Drawing.Size(20, 20)
        Me.FormPLBox1.TabIndex = 102
        Me.FormPLBox1.TabStop = False
        Me.FormPLBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FormPLBox1.Visible = False
        '
        'FormPBox1
        '
        Me.FormPBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormPBox1.Location = New System.Drawing.Point(3, 573)
        Me.FormPBox1.Name = "FormPBox1"
        Me.FormPBox1.ReadOnly = True
        Me.FormPBox1.ShortcutsEnabled = False
        Me.FormPBox1.Size = New System.Drawing.Size(0, 20)
        Me.FormPBox1.TabIndex = 101
        Me.FormPBox1.TabStop = False
        Me.FormPBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FormPBox1.Visible = False
        '
        'FormPWBox1
        '
        Me.FormPWBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormPWBox1.Location = New System.Drawing.Point(78, 573)
        Me.FormPWBox1.Name = "FormPWBox1"
        Me.FormPWBox1.ReadOnly = True
        Me.FormPWBox1.ShortcutsEnabled = False
        Me.FormPWBox1.Size = New System.Drawing.Size(20, 20)
        Me.FormPWBox1.TabIndex = 104
        Me.FormPWBox1.TabStop = False
        Me.FormPWBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FormPWBox1.Visible = False
        '
        'FormPTBox1
        '
        Me.FormPTBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormPTBox1.Location = New System.Drawing.Point(53, 573)
        Me.FormPTBox1.Name = "FormPTBox1"
        Me.FormPTBox1.ReadOnly = True
        Me.FormPTBox1.ShortcutsEnabled = False
        Me.FormPTBox1.Size = New System.Drawing.Size(20, 20)
        Me.FormPTBox1.TabIndex = 103
        Me.FormPTBox1.TabStop = False
        Me.FormPTBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FormPTBox1.Visible = False
        '
        'HeightBox0
        '
        Me.HeightBox0.Location = New System.Drawing.Point(153, 573)
        Me.HeightBox0.Name = "HeightBox0"
        Me.HeightBox0.ReadOnly = True
        Me.HeightBox0.Size = New System.Drawing.Size(20, 20)
        Me.HeightBox0.TabIndex = 140
        Me.HeightBox0.TabStop = False
        Me.HeightBox0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HeightBox0.Visible = False
        '
        'WidthBox0
        '
        Me.WidthBox0.Location = New System.Drawing.Point(128, 573)
        Me.WidthBox0.Name = "WidthBox0"
        Me.WidthBox0.ReadOnly = True
        Me.WidthBox0.Size = New System.Drawing.Size(20, 20)
        Me.WidthBox0.TabIndex = 139
        Me.WidthBox0.TabStop = False
        Me.WidthBox0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.WidthBox0.Visible = False
        '
        'HeightBox1
        '
        Me.HeightBox1.Location = New System.Drawing.Point(153, 598)
        Me.HeightBox1.Name = "HeightBox1"
        Me.HeightBox1.ReadOnly = True
        Me.HeightBox1.Size = New System.Drawing.Size(20, 20)
        Me.HeightBox1.TabIndex = 138
        Me.HeightBox1.TabStop = False
        Me.HeightBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HeightBox1.Visible = False
        '
        'WidthBox1
        '
        Me.WidthBox1.Location = New System.Drawing.Point(128, 598)
        Me.WidthBox1.Name = "WidthBox1"
        Me.WidthBox1.ReadOnly = True
        Me.WidthBox1.Size = New System.Drawing.Size(20, 20)
        Me.WidthBox1.TabIndex = 137
        Me.WidthBox1.TabStop = False
        Me.WidthBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.WidthBox1.Visible = False
        '
        'TimerO
        '
        Me.TimerO.Enabled = True
        Me.TimerO.Interval = 50
        '
        'MenuItems1
        '
        Me.MenuItems1.Enabled = True
        '
        'Form6HBox1
        '
        Me.Form6HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form6HBox1.Location = New System.Drawing.Point(103, 698)
        Me.Form6HBox1.Name = "Form6HBox1"
        Me.Form6HBox1.ReadOnly = True
        Me.Form6HBox1.ShortcutsEnabled = False
        Me.Form6HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form6HBox1.TabIndex = 200
        Me.Form6HBox1.TabStop = False
        Me.Form6HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form6HBox1.Visible = False
        '
        'Form6Box1
        '
        Me.Form6Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form6Box1.Location = New System.Drawing.Point(3, 698)
        Me.Form6Box1.Name = "Form6Box1"
        Me.Form6Box1.ReadOnly = True
        Me.Form6Box1.ShortcutsEnabled = False
        Me.Form6Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form6Box1.TabIndex = 196
        Me.Form6Box1.TabStop = False
        Me.Form6Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form6Box1.Visible = False
        '
        'Form6WBox1
        '
        Me.Form6WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form6WBox1.Location = New System.Drawing.Point(78, 698)
        Me.Form6WBox1.Name = "Form6WBox1"
        Me.Form6WBox1.ReadOnly = True
        Me.Form6WBox1.ShortcutsEnabled = False
        Me.Form6WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form6WBox1.TabIndex = 199
        Me.Form6WBox1.TabStop = False
        Me.Form6WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form6WBox1.Visible = False
        '
        'Form6TBox1
        '
        Me.Form6TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form6TBox1.Location = New System.Drawing.Point(53, 698)
        Me.Form6TBox1.Name = "Form6TBox1"
        Me.Form6TBox1.ReadOnly = True
        Me.Form6TBox1.ShortcutsEnabled = False
        Me.Form6TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form6TBox1.TabIndex = 198
        Me.Form6TBox1.TabStop = False
        Me.Form6TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form6TBox1.Visible = False
        '
        'Form6LBox1
        '
        Me.Form6LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form6LBox1.Location = New System.Drawing.Point(28, 698)
        Me.Form6LBox1.Name = "Form6LBox1"
        Me.Form6LBox1.ReadOnly = True
        Me.Form6LBox1.ShortcutsEnabled = False
        Me.Form6LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form6LBox1.TabIndex = 197
        Me.Form6LBox1.TabStop = False
        Me.Form6LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form6LBox1.Visible = False
        '
        'Form5HBox1
        '
        Me.Form5HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form5HBox1.Location = New System.Drawing.Point(103, 673)
        Me.Form5HBox1.Name = "Form5HBox1"
        Me.Form5HBox1.ReadOnly = True
        Me.Form5HBox1.ShortcutsEnabled = False
        Me.Form5HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form5HBox1.TabIndex = 210
        Me.Form5HBox1.TabStop = False
        Me.Form5HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form5HBox1.Visible = False
        '
        'Form5Box1
        '
        Me.Form5Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form5Box1.Location = New System.Drawing.Point(3, 673)
        Me.Form5Box1.Name = "Form5Box1"
        Me.Form5Box1.ReadOnly = True
        Me.Form5Box1.ShortcutsEnabled = False
        Me.Form5Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form5Box1.TabIndex = 206
        Me.Form5Box1.TabStop = False
        Me.Form5Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form5Box1.Visible = False
        '
        'Form5WBox1
        '
        Me.Form5WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form5WBox1.Location = New System.Drawing.Point(78, 673)
        Me.Form5WBox1.Name = "Form5WBox1"
        Me.Form5WBox1.ReadOnly = True
        Me.Form5WBox1.ShortcutsEnabled = False
        Me.Form5WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form5WBox1.TabIndex = 209
        Me.Form5WBox1.TabStop = False
        Me.Form5WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form5WBox1.Visible = False
        '
        'Form5TBox1
        '
        Me.Form5TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form5TBox1.Location = New System.Drawing.Point(53, 673)
        Me.Form5TBox1.Name = "Form5TBox1"
        Me.Form5TBox1.ReadOnly = True
        Me.Form5TBox1.ShortcutsEnabled = False
        Me.Form5TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form5TBox1.TabIndex = 208
        Me.Form5TBox1.TabStop = False
        Me.Form5TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form5TBox1.Visible = False
        '
        'Form5LBox1
        '
        Me.Form5LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form5LBox1.Location = New System.Drawing.Point(28, 673)
        Me.Form5LBox1.Name = "Form5LBox1"
        Me.Form5LBox1.ReadOnly = True
        Me.Form5LBox1.ShortcutsEnabled = False
        Me.Form5LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form5LBox1.TabIndex = 207
        Me.Form5LBox1.TabStop = False
        Me.Form5LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form5LBox1.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(0, 70)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Preferences"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label30, "Click to open Preferences")
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(630, 687)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(264, 134)
        Me.ListView2.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ListView2, "Showing rooms")
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Visible = False
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Name"
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "TSecs"
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Color"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "X1"
        Me.ColumnHeader30.Width = 10
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "X2"
        Me.ColumnHeader31.Width = 0
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "X3"
        Me.ColumnHeader32.Width = 10
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "X4"
        Me.ColumnHeader33.Width = 10
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "X5"
        Me.ColumnHeader34.Width = 10
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.Location = New System.Drawing.Point(705, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label8, "Click to toggle between AM and PM")
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.Location = New System.Drawing.Point(705, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label7, "Click to toggle between AM and PM")
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(540, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "AM"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "Click to toggle between AM and PM")
        '
        'PrvButton1
        '
        Me.PrvButton1.Location = New System.Drawing.Point(20, 14)
        Me.PrvButton1.Name = "PrvButton1"
        Me.PrvButton1.Size = New System.Drawing.Size(66, 23)
        Me.PrvButton1.TabIndex = 1
        Me.PrvButton1.Text = "<"
        Me.ToolTip1.SetToolTip(Me.PrvButton1, "Previous month")
        Me.PrvButton1.UseVisualStyleBackColor = True
        '
        'NxtButton1
        '
        Me.NxtButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NxtButton1.Location = New System.Drawing.Point(706, 14)
        Me.NxtButton1.Name = "NxtButton1"
        Me.NxtButton1.Size = New System.Drawing.Size(66, 23)
        Me.NxtButton1.TabIndex = 4
        Me.NxtButton1.Text = ">"
        Me.ToolTip1.SetToolTip(Me.NxtButton1, "Next month")
        Me.NxtButton1.UseVisualStyleBackColor = True
        '
        'HourButton1
        '
        Me.HourButton1.Location = New System.Drawing.Point(457, 7)
        Me.HourButton1.Name = "HourButton1"
        Me.HourButton1.Size = New System.Drawing.Size(23, 23)
        Me.HourButton1.TabIndex = 51
        Me.HourButton1.Text = "<"
        Me.ToolTip1.SetToolTip(Me.HourButton1, "Previous hour")
        Me.HourButton1.UseVisualStyleBackColor = True
        '
        'HourButton2
        '
        Me.HourButton2.Location = New System.Drawing.Point(600, 7)
        Me.HourButton2.Name = "HourButton2"
        Me.HourButton2.Size = New System.Drawing.Size(23, 23)
        Me.HourButton2.TabIndex = 53
        Me.HourButton2.Text = ">"
        Me.ToolTip1.SetToolTip(Me.HourButton2, "Next hour")
        Me.HourButton2.UseVisualStyleBackColor = True
        '
        'RSVButton1
        '
        Me.RSVButton1.Enabled = False
        Me.RSVButton1.Location = New System.Drawing.Point(285, 67)
        Me.RSVButton1.Name = "RSVButton1"
        Me.RSVButton1.Size = New System.Drawing.Size(70, 23)
        Me.RSVButton1.TabIndex = 43
        Me.RSVButton1.Text = "Info"
        Me.ToolTip1.SetToolTip(Me.RSVButton1, "Click to manage to this reservation")
        Me.RSVButton1.UseVisualStyleBackColor = True
        '
        'CustomerButton1
        '
        Me.CustomerButton1.Enabled = False
        Me.CustomerButton1.Location = New System.Drawing.Point(285, 37)
        Me.CustomerButton1.Name = "CustomerButton1"
        Me.CustomerButton1.Size = New System.Drawing.Size(70, 23)
        Me.CustomerButton1.TabIndex = 41
        Me.CustomerButton1.Text = "Info"
        Me.ToolTip1.SetToolTip(Me.CustomerButton1, "Click to manage to this customer record")
        Me.CustomerButton1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(790, 22)
        Me.StatusStrip1.TabIndex = 211
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(86, 17)
        Me.ToolStripStatusLabel1.Text = "Room added...   "
        Me.ToolStripStatusLabel1.Visible = False
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(155, 17)
        Me.ToolStripStatusLabel4.Text = "The data file cannot be located"
        Me.ToolStripStatusLabel4.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(204, 17)
        Me.ToolStripStatusLabel5.Text = "Access Database Engine 2010 required   "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel2.Text = "Reservation booked...   "
        Me.ToolStripStatusLabel2.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(126, 17)
        Me.ToolStripStatusLabel3.Text = "Customer record added   "
        Me.ToolStripStatusLabel3.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(135, 17)
        Me.ToolStripStatusLabel6.Text = "Customer record updated   "
        Me.ToolStripStatusLabel6.Visible = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(100, 70)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Book"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolButton2
        '
        Me.ToolButton2.BackgroundImage = My.Resources.Resources.ToolBook
        Me.ToolButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolButton2.FlatAppearance.BorderSize = 0
        Me.ToolButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToolButton2.Location = New System.Drawing.Point(120, 30)
        Me.ToolButton2.Name = "ToolButton2"
        Me.ToolButton2.Size = New System.Drawing.Size(38, 38)
        Me.ToolButton2.TabIndex = 0
        Me.ToolButton2.TabStop = False
        Me.ToolButton2.UseVisualStyleBackColor = True
        '
        'TUndoT1
        '
        Me.TUndoT1.Enabled = True
        Me.TUndoT1.Interval = 250
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26})
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 50)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(790, 265)
        Me.ListView1.TabIndex = 10
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Rooms"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "0 AM"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "1 AM"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "2 AM"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 50
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "3 AM"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "4 AM"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "5 AM"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "6 AM"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 50
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "7 AM"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 50
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "8 AM"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 50
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "9 AM"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 50
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "10 AM"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader12.Width = 50
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "11 AM"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 50
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "12 PM"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader14.Width = 50
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "1 PM"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 50
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "2 PM"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 50
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "3 PM"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 50
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "4 PM"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader18.Width = 50
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "5 PM"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader19.Width = 50
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "6 PM"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader20.Width = 50
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "7 PM"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader21.Width = 50
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "8 PM"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader22.Width = 50
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "9 PM"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader23.Width = 50
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "10 PM"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader24.Width = 50
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "11 PM"
        Me.ColumnHeader25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader25.Width = 50
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "RSVSecs"
        Me.ColumnHeader26.Width = 0
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(136, 15)
        Me.DateTimePicker1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(240, 20)
        Me.DateTimePicker1.TabIndex = 2
        '
        'TodayButton1
        '
        Me.TodayButton1.Location = New System.Drawing.Point(390, 14)
        Me.TodayButton1.Name = "TodayButton1"
        Me.TodayButton1.Size = New System.Drawing.Size(66, 23)
        Me.TodayButton1.TabIndex = 3
        Me.TodayButton1.Text = "Today"
        Me.TodayButton1.UseVisualStyleBackColor = True
        '
        'YearBox1
        '
        Me.YearBox1.Location = New System.Drawing.Point(682, 40)
        Me.YearBox1.Name = "YearBox1"
        Me.YearBox1.ReadOnly = True
        Me.YearBox1.Size = New System.Drawing.Size(40, 20)
        Me.YearBox1.TabIndex = 0
        Me.YearBox1.TabStop = False
        Me.YearBox1.Visible = False
        '
        'MonthBox1
        '
        Me.MonthBox1.Location = New System.Drawing.Point(727, 40)
        Me.MonthBox1.Name = "MonthBox1"
        Me.MonthBox1.ReadOnly = True
        Me.MonthBox1.Size = New System.Drawing.Size(20, 20)
        Me.MonthBox1.TabIndex = 0
        Me.MonthBox1.TabStop = False
        Me.MonthBox1.Visible = False
        '
        'DayBox1
        '
        Me.DayBox1.Location = New System.Drawing.Point(752, 40)
        Me.DayBox1.Name = "DayBox1"
        Me.DayBox1.ReadOnly = True
        Me.DayBox1.Size = New System.Drawing.Size(20, 20)
        Me.DayBox1.TabIndex = 0
        Me.DayBox1.TabStop = False
        Me.DayBox1.Visible = False
        '
        'StatusL1
        '
        Me.StatusL1.Interval = 5000
        '
        'FileCopyT1
        '
        Me.FileCopyT1.Interval = 1000
        '
        'StatusL2
        '
        Me.StatusL2.Interval = 5000
        '
        'StatusL3
        '
        Me.StatusL3.Interval = 5000
        '
        'StatusL6
        '
        Me.StatusL6.Interval = 5000
        '
        'Form7HBox1
        '
        Me.Form7HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form7HBox1.Location = New System.Drawing.Point(103, 723)
        Me.Form7HBox1.Name = "Form7HBox1"
        Me.Form7HBox1.ReadOnly = True
        Me.Form7HBox1.ShortcutsEnabled = False
        Me.Form7HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form7HBox1.TabIndex = 223
        Me.Form7HBox1.TabStop = False
        Me.Form7HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form7HBox1.Visible = False
        '
        'Form7Box1
        '
        Me.Form7Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form7Box1.Location = New System.Drawing.Point(3, 723)
        Me.Form7Box1.Name = "Form7Box1"
        Me.Form7Box1.ReadOnly = True
        Me.Form7Box1.ShortcutsEnabled = False
        Me.Form7Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form7Box1.TabIndex = 219
        Me.Form7Box1.TabStop = False
        Me.Form7Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form7Box1.Visible = False
        '
        'Form7WBox1
        '
        Me.Form7WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form7WBox1.Location = New System.Drawing.Point(78, 723)
        Me.Form7WBox1.Name = "Form7WBox1"
        Me.Form7WBox1.ReadOnly = True
        Me.Form7WBox1.ShortcutsEnabled = False
        Me.Form7WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form7WBox1.TabIndex = 222
        Me.Form7WBox1.TabStop = False
        Me.Form7WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form7WBox1.Visible = False
        '
        'Form7TBox1
        '
        Me.Form7TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form7TBox1.Location = New System.Drawing.Point(53, 723)
        Me.Form7TBox1.Name = "Form7TBox1"
        Me.Form7TBox1.ReadOnly = True
        Me.Form7TBox1.ShortcutsEnabled = False
        Me.Form7TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form7TBox1.TabIndex = 221
        Me.Form7TBox1.TabStop = False
        Me.Form7TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form7TBox1.Visible = False
        '
        'Form7LBox1
        '
        Me.Form7LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form7LBox1.Location = New System.Drawing.Point(28, 723)
        Me.Form7LBox1.Name = "Form7LBox1"
        Me.Form7LBox1.ReadOnly = True
        Me.Form7LBox1.ShortcutsEnabled = False
        Me.Form7LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form7LBox1.TabIndex = 220
        Me.Form7LBox1.TabStop = False
        Me.Form7LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form7LBox1.Visible = False
        '
        'Form8HBox1
        '
        Me.Form8HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form8HBox1.Location = New System.Drawing.Point(103, 748)
        Me.Form8HBox1.Name = "Form8HBox1"
        Me.Form8HBox1.ReadOnly = True
        Me.Form8HBox1.ShortcutsEnabled = False
        Me.Form8HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form8HBox1.TabIndex = 227
        Me.Form8HBox1.TabStop = False
        Me.Form8HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form8HBox1.Visible = False
        '
        'Form8Box1
        '
        Me.Form8Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form8Box1.Location = New System.Drawing.Point(3, 748)
        Me.Form8Box1.Name = "Form8Box1"
        Me.Form8Box1.ReadOnly = True
        Me.Form8Box1.ShortcutsEnabled = False
        Me.Form8Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form8Box1.TabIndex = 228
        Me.Form8Box1.TabStop = False
        Me.Form8Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form8Box1.Visible = False
        '
        'Form8WBox1
        '
        Me.Form8WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form8WBox1.Location = New System.Drawing.Point(78, 748)
        Me.Form8WBox1.Name = "Form8WBox1"
        Me.Form8WBox1.ReadOnly = True
        Me.Form8WBox1.ShortcutsEnabled = False
        Me.Form8WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form8WBox1.TabIndex = 226
        Me.Form8WBox1.TabStop = False
        Me.Form8WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form8WBox1.Visible = False
        '
        'Form8TBox1
        '
        Me.Form8TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form8TBox1.Location = New System.Drawing.Point(53, 748)
        Me.Form8TBox1.Name = "Form8TBox1"
        Me.Form8TBox1.ReadOnly = True
        Me.Form8TBox1.ShortcutsEnabled = False
        Me.Form8TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form8TBox1.TabIndex = 224
        Me.Form8TBox1.TabStop = False
        Me.Form8TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form8TBox1.Visible = False
        '
        'Form8LBox1
        '
        Me.Form8LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form8LBox1.Location = New System.Drawing.Point(28, 748)
        Me.Form8LBox1.Name = "Form8LBox1"
        Me.Form8LBox1.ReadOnly = True
        Me.Form8LBox1.ShortcutsEnabled = False
        Me.Form8LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form8LBox1.TabIndex = 225
        Me.Form8LBox1.TabStop = False
        Me.Form8LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form8LBox1.Visible = False
        '
        'HourBoxF2
        '
        Me.HourBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.HourBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HourBoxF2.Location = New System.Drawing.Point(665, 68)
        Me.HourBoxF2.Mandatory = False
        Me.HourBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.HourBoxF2.Name = "HourBoxF2"
        Me.HourBoxF2.NumbersOnly = True
        Me.HourBoxF2.ReadOnly = True
        Me.HourBoxF2.Size = New System.Drawing.Size(40, 20)
        Me.HourBoxF2.TabIndex = 72
        Me.HourBoxF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.Location = New System.Drawing.Point(665, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Hour"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HourBoxF1
        '
        Me.HourBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.HourBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HourBoxF1.Location = New System.Drawing.Point(665, 38)
        Me.HourBoxF1.Mandatory = False
        Me.HourBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.HourBoxF1.Name = "HourBoxF1"
        Me.HourBoxF1.NumbersOnly = True
        Me.HourBoxF1.ReadOnly = True
        Me.HourBoxF1.Size = New System.Drawing.Size(40, 20)
        Me.HourBoxF1.TabIndex = 62
        Me.HourBoxF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(385, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Through:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(385, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "From:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(45, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer #:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNumberBoxF1
        '
        Me.CNumberBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CNumberBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNumberBoxF1.Location = New System.Drawing.Point(135, 38)
        Me.CNumberBoxF1.Mandatory = False
        Me.CNumberBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.CNumberBoxF1.Name = "CNumberBoxF1"
        Me.CNumberBoxF1.NumbersOnly = False
        Me.CNumberBoxF1.ReadOnly = True
        Me.CNumberBoxF1.Size = New System.Drawing.Size(140, 20)
        Me.CNumberBoxF1.TabIndex = 40
        '
        'HoursBoxF1
        '
        Me.HoursBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.HoursBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HoursBoxF1.Location = New System.Drawing.Point(500, 8)
        Me.HoursBoxF1.Mandatory = False
        Me.HoursBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.HoursBoxF1.Name = "HoursBoxF1"
        Me.HoursBoxF1.NumbersOnly = True
        Me.HoursBoxF1.ReadOnly = True
        Me.HoursBoxF1.Size = New System.Drawing.Size(40, 20)
        Me.HoursBoxF1.TabIndex = 52
        Me.HoursBoxF1.Text = "0"
        Me.HoursBoxF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DateBoxF1
        '
        Me.DateBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DateBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateBoxF1.Location = New System.Drawing.Point(455, 38)
        Me.DateBoxF1.Mandatory = False
        Me.DateBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.DateBoxF1.Name = "DateBoxF1"
        Me.DateBoxF1.NumbersOnly = False
        Me.DateBoxF1.ReadOnly = True
        Me.DateBoxF1.Size = New System.Drawing.Size(205, 20)
        Me.DateBoxF1.TabIndex = 61
        Me.DateBoxF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DateBoxF2
        '
        Me.DateBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DateBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateBoxF2.Location = New System.Drawing.Point(455, 68)
        Me.DateBoxF2.Mandatory = False
        Me.DateBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.DateBoxF2.Name = "DateBoxF2"
        Me.DateBoxF2.NumbersOnly = False
        Me.DateBoxF2.ReadOnly = True
        Me.DateBoxF2.Size = New System.Drawing.Size(205, 20)
        Me.DateBoxF2.TabIndex = 71
        Me.DateBoxF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RSVBoxF1
        '
        Me.RSVBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RSVBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RSVBoxF1.Location = New System.Drawing.Point(135, 68)
        Me.RSVBoxF1.Mandatory = False
        Me.RSVBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.RSVBoxF1.Name = "RSVBoxF1"
        Me.RSVBoxF1.NumbersOnly = False
        Me.RSVBoxF1.ReadOnly = True
        Me.RSVBoxF1.Size = New System.Drawing.Size(140, 20)
        Me.RSVBoxF1.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.Location = New System.Drawing.Point(45, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Reservation #:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RSVTSecBox1
        '
        Me.RSVTSecBox1.Location = New System.Drawing.Point(20, 8)
        Me.RSVTSecBox1.Name = "RSVTSecBox1"
        Me.RSVTSecBox1.ReadOnly = True
        Me.RSVTSecBox1.Size = New System.Drawing.Size(20, 20)
        Me.RSVTSecBox1.TabIndex = 0
        Me.RSVTSecBox1.TabStop = False
        Me.RSVTSecBox1.Visible = False
        '
        'ToolButton1
        '
        Me.ToolButton1.BackgroundImage = My.Resources.Resources.ToolPrefs1
        Me.ToolButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolButton1.FlatAppearance.BorderSize = 0
        Me.ToolButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToolButton1.Location = New System.Drawing.Point(20, 30)
        Me.ToolButton1.Name = "ToolButton1"
        Me.ToolButton1.Size = New System.Drawing.Size(38, 38)
        Me.ToolButton1.TabIndex = 0
        Me.ToolButton1.TabStop = False
        Me.ToolButton1.UseVisualStyleBackColor = True
        '
        'PictureBoxT
        '
        Me.PictureBoxT.BackgroundImage = My.Resources.Resources.BackgroundT
        Me.PictureBoxT.Location = New System.Drawing.Point(0, 24)
        Me.PictureBoxT.Name = "PictureBoxT"
        Me.PictureBoxT.Size = New System.Drawing.Size(2560, 64)
        Me.PictureBoxT.TabIndex = 212
        Me.PictureBoxT.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.BackgroundN
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.RoomToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.BookToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(790, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.toolStripSeparator10, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.toolStripSeparator11, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem1.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Enabled = False
        Me.UndoToolStripMenuItem.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Enabled = False
        Me.RedoToolStripMenuItem.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'toolStripSeparator10
        '
        Me.toolStripSeparator10.Name = "toolStripSeparator10"
        Me.toolStripSeparator10.Size = New System.Drawing.Size(159, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'toolStripSeparator11
        '
        Me.toolStripSeparator11.Name = "toolStripSeparator11"
        Me.toolStripSeparator11.Size = New System.Drawing.Size(159, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'RoomToolStripMenuItem
        '
        Me.RoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RoomAddToolStripMenuItem, Me.ManageRoomsToolStripMenuItem})
        Me.RoomToolStripMenuItem.Name = "RoomToolStripMenuItem"
        Me.RoomToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.RoomToolStripMenuItem.Text = "&Room"
        '
        'RoomAddToolStripMenuItem
        '
        Me.RoomAddToolStripMenuItem.Name = "RoomAddToolStripMenuItem"
        Me.RoomAddToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.RoomAddToolStripMenuItem.Text = "&Add Room"
        '
        'ManageRoomsToolStripMenuItem
        '
        Me.ManageRoomsToolStripMenuItem.Name = "ManageRoomsToolStripMenuItem"
        Me.ManageRoomsToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ManageRoomsToolStripMenuItem.Text = "&Manage Rooms"
        '
        'CustomerToolStripMenuItem
        '
        Me.CustomerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerAddToolStripMenuItem, Me.ToolStripSeparator4, Me.CustomerManageToolStripMenuItem})
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.CustomerToolStripMenuItem.Text = "Customer"
        '
        'CustomerAddToolStripMenuItem
        '
        Me.CustomerAddToolStripMenuItem.Name = "CustomerAddToolStripMenuItem"
        Me.CustomerAddToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.CustomerAddToolStripMenuItem.Text = "&Add Customer"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(206, 6)
        '
        'CustomerManageToolStripMenuItem
        '
        Me.CustomerManageToolStripMenuItem.Name = "CustomerManageToolStripMenuItem"
        Me.CustomerManageToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.CustomerManageToolStripMenuItem.Text = "&Managge Customer Records"
        '
        'BookToolStripMenuItem
        '
        Me.BookToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReserveRoomsToolStripMenuItem, Me.ToolStripSeparator7, Me.ManageReserveToolStripMenuItem, Me.ToolStripSeparator6, Me.ReserveShowToolStripMenuItem, Me.ReserveHideToolStripMenuItem})
        Me.BookToolStripMenuItem.Name = "BookToolStripMenuItem"
        Me.BookToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.BookToolStripMenuItem.Text = "&Reser&vation"
        '
        'ReserveRoomsToolStripMenuItem
        '
        Me.ReserveRoomsToolStripMenuItem.Name = "ReserveRoomsToolStripMenuItem"
        Me.ReserveRoomsToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ReserveRoomsToolStripMenuItem.Text = "&Book Room Reservation"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(213, 6)
        '
        'ManageReserveToolStripMenuItem
        '
        Me.ManageReserveToolStripMenuItem.Name = "ManageReserveToolStripMenuItem"
        Me.ManageReserveToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ManageReserveToolStripMenuItem.Text = "&Manage Reservation Records"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(213, 6)
        '
        'ReserveShowToolStripMenuItem
        '
        Me.ReserveShowToolStripMenuItem.Name = "ReserveShowToolStripMenuItem"
        Me.ReserveShowToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ReserveShowToolStripMenuItem.Text = "&Show Reservation"
        '
        'ReserveHideToolStripMenuItem
        '
        Me.ReserveHideToolStripMenuItem.Name = "ReserveHideToolStripMenuItem"
        Me.ReserveHideToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ReserveHideToolStripMenuItem.Text = "&Hide Reservation"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MyAppsWebsiteToolStripMenuItem, Me.UsersGuideToolStripMenuItem, Me.VersionHistoryToolStripMenuItem, Me.SupportToolStripMenuItem, Me.ToolStripSeparator2, Me.DownloadDataFileToolStripMenuItem, Me.ToolStripSeparator1, Me.PreferencesToolStripMenuItem, Me.AboutMyAppToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'MyAppsWebsiteToolStripMenuItem
        '
        Me.MyAppsWebsiteToolStripMenuItem.Image = My.Resources.Resources.Web
        Me.MyAppsWebsiteToolStripMenuItem.Name = "MyAppsWebsiteToolStripMenuItem"
        Me.MyAppsWebsiteToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.MyAppsWebsiteToolStripMenuItem.Text = "RSV123's &Website"
        '
        'UsersGuideToolStripMenuItem
        '
        Me.UsersGuideToolStripMenuItem.Image = My.Resources.Resources.usersguide16
        Me.UsersGuideToolStripMenuItem.Name = "UsersGuideToolStripMenuItem"
        Me.UsersGuideToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.UsersGuideToolStripMenuItem.Text = "&User's Guide"
        '
        'VersionHistoryToolStripMenuItem
        '
        Me.VersionHistoryToolStripMenuItem.Image = My.Resources.Resources.History16
        Me.VersionHistoryToolStripMenuItem.Name = "VersionHistoryToolStripMenuItem"
        Me.VersionHistoryToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.VersionHistoryToolStripMenuItem.Text = "&Version History"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Image = My.Resources.Resources.Help
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.SupportToolStripMenuItem.Text = "&Support"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(163, 6)
        '
        'DownloadDataFileToolStripMenuItem
        '
        Me.DownloadDataFileToolStripMenuItem.Image = My.Resources.Resources.FillDownHS
        Me.DownloadDataFileToolStripMenuItem.Name = "DownloadDataFileToolStripMenuItem"
        Me.DownloadDataFileToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DownloadDataFileToolStripMenuItem.Text = "&Download data file"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(163, 6)
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Image = My.Resources.Resources.OptionsHS
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.PreferencesToolStripMenuItem.Text = "&Preferences"
        '
        'AboutMyAppToolStripMenuItem
        '
        Me.AboutMyAppToolStripMenuItem.Image = My.Resources.Resources.about16
        Me.AboutMyAppToolStripMenuItem.Name = "AboutMyAppToolStripMenuItem"
        Me.AboutMyAppToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AboutMyAppToolStripMenuItem.Text = "&About RSV123"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Gold
        Me.Label9.Location = New System.Drawing.Point(15, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 229
        Me.Label9.Text = "Selected date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Form9HBox1
        '
        Me.Form9HBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form9HBox1.Location = New System.Drawing.Point(103, 773)
        Me.Form9HBox1.Name = "Form9HBox1"
        Me.Form9HBox1.ReadOnly = True
        Me.Form9HBox1.ShortcutsEnabled = False
        Me.Form9HBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form9HBox1.TabIndex = 233
        Me.Form9HBox1.TabStop = False
        Me.Form9HBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form9HBox1.Visible = False
        '
        'Form9Box1
        '
        Me.Form9Box1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form9Box1.Location = New System.Drawing.Point(3, 773)
        Me.Form9Box1.Name = "Form9Box1"
        Me.Form9Box1.ReadOnly = True
        Me.Form9Box1.ShortcutsEnabled = False
        Me.Form9Box1.Size = New System.Drawing.Size(0, 20)
        Me.Form9Box1.TabIndex = 234
        Me.Form9Box1.TabStop = False
        Me.Form9Box1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form9Box1.Visible = False
        '
        'Form9WBox1
        '
        Me.Form9WBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form9WBox1.Location = New System.Drawing.Point(78, 773)
        Me.Form9WBox1.Name = "Form9WBox1"
        Me.Form9WBox1.ReadOnly = True
        Me.Form9WBox1.ShortcutsEnabled = False
        Me.Form9WBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form9WBox1.TabIndex = 232
        Me.Form9WBox1.TabStop = False
        Me.Form9WBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form9WBox1.Visible = False
        '
        'Form9TBox1
        '
        Me.Form9TBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form9TBox1.Location = New System.Drawing.Point(53, 773)
        Me.Form9TBox1.Name = "Form9TBox1"
        Me.Form9TBox1.ReadOnly = True
        Me.Form9TBox1.ShortcutsEnabled = False
        Me.Form9TBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form9TBox1.TabIndex = 230
        Me.Form9TBox1.TabStop = False
        Me.Form9TBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form9TBox1.Visible = False
        '
        'Form9LBox1
        '
        Me.Form9LBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form9LBox1.Location = New System.Drawing.Point(28, 773)
        Me.Form9LBox1.Name = "Form9LBox1"
        Me.Form9LBox1.ReadOnly = True
        Me.Form9LBox1.ShortcutsEnabled = False
        Me.Form9LBox1.Size = New System.Drawing.Size(20, 20)
        Me.Form9LBox1.TabIndex = 231
        Me.Form9LBox1.TabStop = False
        Me.Form9LBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Form9LBox1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Controls.Add(Me.Panel2b)
        Me.Panel1.Controls.Add(Me.Panel2a)
        Me.Panel1.Controls.Add(Me.NxtButton1)
        Me.Panel1.Controls.Add(Me.PrvButton1)
        Me.Panel1.Location = New System.Drawing.Point(0, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 410)
        Me.Panel1.TabIndex = 0
        '
        'Panel2b
        '
        Me.Panel2b.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel2b.Controls.Add(Me.CustomerButton1)
        Me.Panel2b.Controls.Add(Me.Label10)
        Me.Panel2b.Controls.Add(Me.RSVButton1)
        Me.Panel2b.Controls.Add(Me.RSVTSecBox1)
        Me.Panel2b.Controls.Add(Me.Label4)
        Me.Panel2b.Controls.Add(Me.HoursBoxF1)
        Me.Panel2b.Controls.Add(Me.DateBoxF1)
        Me.Panel2b.Controls.Add(Me.HourButton2)
        Me.Panel2b.Controls.Add(Me.Label3)
        Me.Panel2b.Controls.Add(Me.HourButton1)
        Me.Panel2b.Controls.Add(Me.Label2)
        Me.Panel2b.Controls.Add(Me.DateBoxF2)
        Me.Panel2b.Controls.Add(Me.HourBoxF1)
        Me.Panel2b.Controls.Add(Me.CNumberBoxF1)
        Me.Panel2b.Controls.Add(Me.Label6)
        Me.Panel2b.Controls.Add(Me.Label5)
        Me.Panel2b.Controls.Add(Me.Label7)
        Me.Panel2b.Controls.Add(Me.Label1)
        Me.Panel2b.Controls.Add(Me.HourBoxF2)
        Me.Panel2b.Controls.Add(Me.RSVBoxF1)
        Me.Panel2b.Controls.Add(Me.Label8)
        Me.Panel2b.Location = New System.Drawing.Point(0, 315)
        Me.Panel2b.Name = "Panel2b"
        Me.Panel2b.Size = New System.Drawing.Size(790, 95)
        Me.Panel2b.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(135, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Reservation information:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2a
        '
        Me.Panel2a.Controls.Add(Me.DateTimePicker1)
        Me.Panel2a.Controls.Add(Me.TodayButton1)
        Me.Panel2a.Controls.Add(Me.Label9)
        Me.Panel2a.Location = New System.Drawing.Point(150, 0)
        Me.Panel2a.Name = "Panel2a"
        Me.Panel2a.Size = New System.Drawing.Size(460, 44)
        Me.Panel2a.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(790, 520)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Form9HBox1)
        Me.Controls.Add(Me.Form9Box1)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.Form9WBox1)
        Me.Controls.Add(Me.Form9TBox1)
        Me.Controls.Add(Me.Form9LBox1)
        Me.Controls.Add(Me.Form8HBox1)
        Me.Controls.Add(Me.Form8Box1)
        Me.Controls.Add(Me.Form8WBox1)
        Me.Controls.Add(Me.Form8TBox1)
        Me.Controls.Add(Me.Form8LBox1)
        Me.Controls.Add(Me.Form7HBox1)
        Me.Controls.Add(Me.Form7Box1)
        Me.Controls.Add(Me.Form7WBox1)
        Me.Controls.Add(Me.Form7TBox1)
        Me.Controls.Add(Me.Form7LBox1)
        Me.Controls.Add(Me.DayBox1)
        Me.Controls.Add(Me.MonthBox1)
        Me.Controls.Add(Me.YearBox1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.ToolButton2)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.ToolButton1)
        Me.Controls.Add(Me.PictureBoxT)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.WidthBox0)
        Me.Controls.Add(Me.Form5HBox1)
        Me.Controls.Add(Me.Form5Box1)
        Me.Controls.Add(Me.Form5WBox1)
        Me.Controls.Add(Me.Form5TBox1)
        Me.Controls.Add(Me.Form5LBox1)
        Me.Controls.Add(Me.Form6HBox1)
        Me.Controls.Add(Me.Form6Box1)
        Me.Controls.Add(Me.Form6WBox1)
        Me.Controls.Add(Me.Form6TBox1)
        Me.Controls.Add(Me.Form6LBox1)
        Me.Controls.Add(Me.HeightBox0)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.HeightBox1)
        Me.Controls.Add(Me.WidthBox1)
        Me.Controls.Add(Me.FormPBox1)
        Me.Controls.Add(Me.FormPHBox1)
        Me.Controls.Add(Me.FormPLBox1)
        Me.Controls.Add(Me.Form2LBox1)
        Me.Controls.Add(Me.FormPWBox1)
        Me.Controls.Add(Me.FormPTBox1)
        Me.Controls.Add(Me.Form2Box1)
        Me.Controls.Add(Me.Form4HBox1)
        Me.Controls.Add(Me.Form4Box1)
        Me.Controls.Add(Me.Form4WBox1)
        Me.Controls.Add(Me.Form4TBox1)
        Me.Controls.Add(Me.Form4LBox1)
        Me.Controls.Add(Me.Form3HBox1)
        Me.Controls.Add(Me.Form3Box1)
        Me.Controls.Add(Me.Form3WBox1)
        Me.Controls.Add(Me.Form3TBox1)
        Me.Controls.Add(Me.Form3LBox1)
        Me.Controls.Add(Me.Form2HBox1)
        Me.Controls.Add(Me.Form2WBox1)
        Me.Controls.Add(Me.Form2TBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(806, 555)
        Me.Name = "Form1"
        Me.Opacity = 0
        Me.Text = "Form1"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBoxT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2b.ResumeLayout(False)
        Me.Panel2b.PerformLayout()
        Me.Panel2a.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
