<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.WarnBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.InfoBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.RoomBox1 = New System.Windows.Forms.TextBox()
        Me.RoomsBox01 = New System.Windows.Forms.TextBox()
        Me.RoomsBox12 = New System.Windows.Forms.TextBox()
        Me.RoomsBox11 = New System.Windows.Forms.TextBox()
        Me.RoomsBox10 = New System.Windows.Forms.TextBox()
        Me.RoomsBox07 = New System.Windows.Forms.TextBox()
        Me.RoomsBox08 = New System.Windows.Forms.TextBox()
        Me.RoomsBox09 = New System.Windows.Forms.TextBox()
        Me.RoomsBox06 = New System.Windows.Forms.TextBox()
        Me.RoomsBox05 = New System.Windows.Forms.TextBox()
        Me.RoomsBox04 = New System.Windows.Forms.TextBox()
        Me.RoomsBox02 = New System.Windows.Forms.TextBox()
        Me.RoomsBox03 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerO = New System.Windows.Forms.Timer(Me.components)
        Me.MenuItems1 = New System.Windows.Forms.Timer(Me.components)
        Me.TUndoT1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RSVBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NotesBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ValidBox1 = New System.Windows.Forms.PictureBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.HourBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.HourBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OkayButton1 = New System.Windows.Forms.Button()
        Me.CancelButton1 = New System.Windows.Forms.Button()
        Me.ValidH1 = New System.Windows.Forms.Timer(Me.components)
        Me.ValidT1 = New System.Windows.Forms.Timer(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RSVT1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.WarnBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ValidBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(370, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "PM"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label7, "Click to toggle between AM and PM")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(370, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "AM"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label8, "Click to toggle between AM and PM")
        '
        'WarnBox1
        '
        Me.WarnBox1.Location = New System.Drawing.Point(354, 97)
        Me.WarnBox1.Name = "WarnBox1"
        Me.WarnBox1.Size = New System.Drawing.Size(16, 16)
        Me.WarnBox1.TabIndex = 27
        Me.WarnBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.WarnBox1, "At least one of the selected dates has passed")
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(100, 225)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.ComboBox1, "Customer ID")
        '
        'InfoBoxF1
        '
        Me.InfoBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.InfoBoxF1.Location = New System.Drawing.Point(260, 225)
        Me.InfoBoxF1.Mandatory = False
        Me.InfoBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.InfoBoxF1.Name = "InfoBoxF1"
        Me.InfoBoxF1.NumbersOnly = False
        Me.InfoBoxF1.Size = New System.Drawing.Size(150, 20)
        Me.InfoBoxF1.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.InfoBoxF1, "Customer's full name")
        '
        'RoomBox1
        '
        Me.RoomBox1.Location = New System.Drawing.Point(53, 465)
        Me.RoomBox1.Name = "RoomBox1"
        Me.RoomBox1.Size = New System.Drawing.Size(80, 20)
        Me.RoomBox1.TabIndex = 0
        Me.RoomBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomBox1, "Selected room from ListView3")
        Me.RoomBox1.Visible = False
        '
        'RoomsBox01
        '
        Me.RoomsBox01.Location = New System.Drawing.Point(0, 90)
        Me.RoomsBox01.Name = "RoomsBox01"
        Me.RoomsBox01.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox01.TabIndex = 0
        Me.RoomsBox01.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox01, "Selected room from ListView3")
        Me.RoomsBox01.Visible = False
        '
        'RoomsBox12
        '
        Me.RoomsBox12.Location = New System.Drawing.Point(0, 365)
        Me.RoomsBox12.Name = "RoomsBox12"
        Me.RoomsBox12.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox12.TabIndex = 0
        Me.RoomsBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox12, "Selected room from ListView3")
        Me.RoomsBox12.Visible = False
        '
        'RoomsBox11
        '
        Me.RoomsBox11.Location = New System.Drawing.Point(0, 340)
        Me.RoomsBox11.Name = "RoomsBox11"
        Me.RoomsBox11.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox11.TabIndex = 0
        Me.RoomsBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox11, "Selected room from ListView3")
        Me.RoomsBox11.Visible = False
        '
        'RoomsBox10
        '
        Me.RoomsBox10.Location = New System.Drawing.Point(0, 315)
        Me.RoomsBox10.Name = "RoomsBox10"
        Me.RoomsBox10.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox10.TabIndex = 0
        Me.RoomsBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox10, "Selected room from ListView3")
        Me.RoomsBox10.Visible = False
        '
        'RoomsBox07
        '
        Me.RoomsBox07.Location = New System.Drawing.Point(0, 240)
        Me.RoomsBox07.Name = "RoomsBox07"
        Me.RoomsBox07.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox07.TabIndex = 0
        Me.RoomsBox07.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox07, "Selected room from ListView3")
        Me.RoomsBox07.Visible = False
        '
        'RoomsBox08
        '
        Me.RoomsBox08.Location = New System.Drawing.Point(0, 265)
        Me.RoomsBox08.Name = "RoomsBox08"
        Me.RoomsBox08.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox08.TabIndex = 0
        Me.RoomsBox08.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox08, "Selected room from ListView3")
        Me.RoomsBox08.Visible = False
        '
        'RoomsBox09
        '
        Me.RoomsBox09.Location = New System.Drawing.Point(0, 290)
        Me.RoomsBox09.Name = "RoomsBox09"
        Me.RoomsBox09.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox09.TabIndex = 0
        Me.RoomsBox09.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox09, "Selected room from ListView3")
        Me.RoomsBox09.Visible = False
        '
        'RoomsBox06
        '
        Me.RoomsBox06.Location = New System.Drawing.Point(0, 215)
        Me.RoomsBox06.Name = "RoomsBox06"
        Me.RoomsBox06.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox06.TabIndex = 0
        Me.RoomsBox06.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox06, "Selected room from ListView3")
        Me.RoomsBox06.Visible = False
        '
        'RoomsBox05
        '
        Me.RoomsBox05.Location = New System.Drawing.Point(0, 190)
        Me.RoomsBox05.Name = "RoomsBox05"
        Me.RoomsBox05.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox05.TabIndex = 0
        Me.RoomsBox05.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox05, "Selected room from ListView3")
        Me.RoomsBox05.Visible = False
        '
        'RoomsBox04
        '
        Me.RoomsBox04.Location = New System.Drawing.Point(0, 165)
        Me.RoomsBox04.Name = "RoomsBox04"
        Me.RoomsBox04.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox04.TabIndex = 0
        Me.RoomsBox04.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox04, "Selected room from ListView3")
        Me.RoomsBox04.Visible = False
        '
        'RoomsBox02
        '
        Me.RoomsBox02.Location = New System.Drawing.Point(0, 115)
        Me.RoomsBox02.Name = "RoomsBox02"
        Me.RoomsBox02.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox02.TabIndex = 0
        Me.RoomsBox02.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox02, "Selected room from ListView3")
        Me.RoomsBox02.Visible = False
        '
        'RoomsBox03
        '
        Me.RoomsBox03.Location = New System.Drawing.Point(0, 140)
        Me.RoomsBox03.Name = "RoomsBox03"
        Me.RoomsBox03.Size = New System.Drawing.Size(20, 20)
        Me.RoomsBox03.TabIndex = 0
        Me.RoomsBox03.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RoomsBox03, "Selected room from ListView3")
        Me.RoomsBox03.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(490, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.QuitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator2, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator1, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'Timer0
        '
        Me.Timer0.Enabled = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1, Me.RedoToolStripMenuItem1, Me.ToolStripSeparator3, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.ToolStripSeparator5, Me.SelectAllToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(119, 148)
        '
        'UndoToolStripMenuItem1
        '
        Me.UndoToolStripMenuItem1.Enabled = False
        Me.UndoToolStripMenuItem1.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem1.Name = "UndoToolStripMenuItem1"
        Me.UndoToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.UndoToolStripMenuItem1.Text = "Undo"
        '
        'RedoToolStripMenuItem1
        '
        Me.RedoToolStripMenuItem1.Enabled = False
        Me.RedoToolStripMenuItem1.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem1.Name = "RedoToolStripMenuItem1"
        Me.RedoToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.RedoToolStripMenuItem1.Text = "Redo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(115, 6)
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.CutToolStripMenuItem1.Text = "Cut"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(115, 6)
        '
        'SelectAllToolStripMenuItem1
        '
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select All"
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
        'TUndoT1
        '
        Me.TUndoT1.Enabled = True
        Me.TUndoT1.Interval = 250
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RSVBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.NotesBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.WarnBox1)
        Me.GroupBox1.Controls.Add(Me.ListView3)
        Me.GroupBox1.Controls.Add(Me.ValidBox1)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.HourBoxF2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.HourBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.InfoBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(450, 390)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Existing reservation"
        '
        'RSVBoxF1
        '
        Me.RSVBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RSVBoxF1.Location = New System.Drawing.Point(100, 255)
        Me.RSVBoxF1.Mandatory = False
        Me.RSVBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.RSVBoxF1.Name = "RSVBoxF1"
        Me.RSVBoxF1.NumbersOnly = False
        Me.RSVBoxF1.Size = New System.Drawing.Size(150, 20)
        Me.RSVBoxF1.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(30, 285)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Notes:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NotesBoxF1
        '
        Me.NotesBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NotesBoxF1.Location = New System.Drawing.Point(100, 285)
        Me.NotesBoxF1.Mandatory = False
        Me.NotesBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.NotesBoxF1.Multiline = True
        Me.NotesBoxF1.Name = "NotesBoxF1"
        Me.NotesBoxF1.NumbersOnly = False
        Me.NotesBoxF1.Size = New System.Drawing.Size(310, 80)
        Me.NotesBoxF1.TabIndex = 35
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Reservation #:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView3.Enabled = False
        Me.ListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(100, 125)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(310, 90)
        Me.ListView3.TabIndex = 20
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Room names"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "RoomTsecs"
        '
        'ValidBox1
        '
        Me.ValidBox1.Location = New System.Drawing.Point(330, 97)
        Me.ValidBox1.Name = "ValidBox1"
        Me.ValidBox1.Size = New System.Drawing.Size(16, 16)
        Me.ValidBox1.TabIndex = 26
        Me.ValidBox1.TabStop = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(100, 40)
        Me.DateTimePicker1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(220, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(100, 70)
        Me.DateTimePicker2.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(220, 20)
        Me.DateTimePicker2.TabIndex = 11
        '
        'HourBoxF2
        '
        Me.HourBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HourBoxF2.Location = New System.Drawing.Point(330, 70)
        Me.HourBoxF2.Mandatory = False
        Me.HourBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.HourBoxF2.Name = "HourBoxF2"
        Me.HourBoxF2.NumbersOnly = True
        Me.HourBoxF2.Size = New System.Drawing.Size(40, 20)
        Me.HourBoxF2.TabIndex = 12
        Me.HourBoxF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(330, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Hour"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HourBoxF1
        '
        Me.HourBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HourBoxF1.Location = New System.Drawing.Point(330, 40)
        Me.HourBoxF1.Mandatory = False
        Me.HourBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.HourBoxF1.Name = "HourBoxF1"
        Me.HourBoxF1.NumbersOnly = True
        Me.HourBoxF1.Size = New System.Drawing.Size(40, 20)
        Me.HourBoxF1.TabIndex = 2
        Me.HourBoxF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(100, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(220, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(30, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Customer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(30, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Rooms:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(30, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Through:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OkayButton1
        '
        Me.OkayButton1.Enabled = False
        Me.OkayButton1.Location = New System.Drawing.Point(267, 460)
        Me.OkayButton1.Name = "OkayButton1"
        Me.OkayButton1.Size = New System.Drawing.Size(70, 23)
        Me.OkayButton1.TabIndex = 41
        Me.OkayButton1.Text = "Update"
        Me.OkayButton1.UseVisualStyleBackColor = True
        '
        'CancelButton1
        '
        Me.CancelButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton1.Location = New System.Drawing.Point(153, 460)
        Me.CancelButton1.Name = "CancelButton1"
        Me.CancelButton1.Size = New System.Drawing.Size(70, 23)
        Me.CancelButton1.TabIndex = 40
        Me.CancelButton1.Text = "Cancel"
        Me.CancelButton1.UseVisualStyleBackColor = True
        '
        'ValidH1
        '
        Me.ValidH1.Enabled = True
        Me.ValidH1.Interval = 3000
        '
        'ValidT1
        '
        Me.ValidT1.Enabled = True
        Me.ValidT1.Interval = 250
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(343, 440)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(173, 70)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Customer IDs"
        Me.ColumnHeader3.Width = 77
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Customer names"
        Me.ColumnHeader4.Width = 83
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 509)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(490, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 42
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(152, 17)
        Me.ToolStripStatusLabel1.Text = "Reservation number required   "
        Me.ToolStripStatusLabel1.Visible = False
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(249, 17)
        Me.ToolStripStatusLabel2.Text = "There already exists the same reservation number   "
        Me.ToolStripStatusLabel2.Visible = False
        '
        'RSVT1
        '
        Me.RSVT1.Interval = 1000
        '
        'Form9
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelButton1
        Me.ClientSize = New System.Drawing.Size(490, 531)
        Me.Controls.Add(Me.RoomsBox12)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RoomsBox01)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.RoomsBox11)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.OkayButton1)
        Me.Controls.Add(Me.RoomsBox10)
        Me.Controls.Add(Me.RoomBox1)
        Me.Controls.Add(Me.CancelButton1)
        Me.Controls.Add(Me.RoomsBox07)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.RoomsBox03)
        Me.Controls.Add(Me.RoomsBox08)
        Me.Controls.Add(Me.RoomsBox02)
        Me.Controls.Add(Me.RoomsBox04)
        Me.Controls.Add(Me.RoomsBox09)
        Me.Controls.Add(Me.RoomsBox05)
        Me.Controls.Add(Me.RoomsBox06)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form9"
        Me.Opacity = 0.0R
        CType(Me.WarnBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ValidBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer0 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerO As System.Windows.Forms.Timer
    Friend WithEvents MenuItems1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TUndoT1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents InfoBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OkayButton1 As System.Windows.Forms.Button
    Friend WithEvents CancelButton1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HourBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HourBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ValidH1 As System.Windows.Forms.Timer
    Friend WithEvents ValidBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ValidT1 As System.Windows.Forms.Timer
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents RoomBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents WarnBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NotesBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RSVBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RSVT1 As System.Windows.Forms.Timer
    Friend WithEvents RoomsBox12 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox11 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox10 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox07 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox08 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox09 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox06 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox05 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox04 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox02 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox03 As System.Windows.Forms.TextBox
    Friend WithEvents RoomsBox01 As System.Windows.Forms.TextBox
End Class
