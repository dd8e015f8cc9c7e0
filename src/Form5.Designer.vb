<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OkayButton1 = New System.Windows.Forms.Button()
        Me.EditButton1 = New System.Windows.Forms.Button()
        Me.DeleteButton1 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GetCardNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerO = New System.Windows.Forms.Timer(Me.components)
        Me.MenuItems1 = New System.Windows.Forms.Timer(Me.components)
        Me.TUndoT1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ProvinceButton1 = New System.Windows.Forms.Button()
        Me.LastButton1 = New System.Windows.Forms.Button()
        Me.CityButton1 = New System.Windows.Forms.Button()
        Me.NumberButton1 = New System.Windows.Forms.Button()
        Me.FirstButton1 = New System.Windows.Forms.Button()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NumberBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ProvinceBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CityBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NameBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NameBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.ValidT1 = New System.Windows.Forms.Timer(Me.components)
        Me.CancelButton1 = New System.Windows.Forms.Button()
        Me.StatusL2 = New System.Windows.Forms.Timer(Me.components)
        Me.LSV5T1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusL1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(540, 24)
        Me.MenuStrip1.TabIndex = 7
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
        'OkayButton1
        '
        Me.OkayButton1.Enabled = False
        Me.OkayButton1.Location = New System.Drawing.Point(235, 400)
        Me.OkayButton1.Name = "OkayButton1"
        Me.OkayButton1.Size = New System.Drawing.Size(70, 23)
        Me.OkayButton1.TabIndex = 81
        Me.OkayButton1.Text = "Book"
        Me.ToolTip1.SetToolTip(Me.OkayButton1, "Click to book a reservation with the selected customer record")
        Me.OkayButton1.UseVisualStyleBackColor = True
        '
        'EditButton1
        '
        Me.EditButton1.Enabled = False
        Me.EditButton1.Location = New System.Drawing.Point(345, 400)
        Me.EditButton1.Name = "EditButton1"
        Me.EditButton1.Size = New System.Drawing.Size(70, 23)
        Me.EditButton1.TabIndex = 82
        Me.EditButton1.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.EditButton1, "Click to edit the selected customer record")
        Me.EditButton1.UseVisualStyleBackColor = True
        '
        'DeleteButton1
        '
        Me.DeleteButton1.Enabled = False
        Me.DeleteButton1.ForeColor = System.Drawing.Color.Red
        Me.DeleteButton1.Location = New System.Drawing.Point(345, 429)
        Me.DeleteButton1.Name = "DeleteButton1"
        Me.DeleteButton1.Size = New System.Drawing.Size(70, 23)
        Me.DeleteButton1.TabIndex = 85
        Me.DeleteButton1.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.DeleteButton1, "Click to delete the selected customer record")
        Me.DeleteButton1.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1, Me.RedoToolStripMenuItem1, Me.ToolStripSeparator3, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.SelectAllToolStripMenuItem1, Me.ToolStripSeparator5, Me.GetCardNumberToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 170)
        '
        'UndoToolStripMenuItem1
        '
        Me.UndoToolStripMenuItem1.Enabled = False
        Me.UndoToolStripMenuItem1.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem1.Name = "UndoToolStripMenuItem1"
        Me.UndoToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.UndoToolStripMenuItem1.Text = "Undo"
        '
        'RedoToolStripMenuItem1
        '
        Me.RedoToolStripMenuItem1.Enabled = False
        Me.RedoToolStripMenuItem1.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem1.Name = "RedoToolStripMenuItem1"
        Me.RedoToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.RedoToolStripMenuItem1.Text = "Redo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(179, 6)
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.CutToolStripMenuItem1.Text = "Cut"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        '
        'SelectAllToolStripMenuItem1
        '
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select All"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(179, 6)
        '
        'GetCardNumberToolStripMenuItem
        '
        Me.GetCardNumberToolStripMenuItem.Enabled = False
        Me.GetCardNumberToolStripMenuItem.Name = "GetCardNumberToolStripMenuItem"
        Me.GetCardNumberToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.GetCardNumberToolStripMenuItem.Text = "Get From Card Number"
        '
        'Timer0
        '
        Me.Timer0.Enabled = True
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
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 474)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(540, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(101, 17)
        Me.ToolStripStatusLabel2.Text = "No match found...   "
        Me.ToolStripStatusLabel2.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(140, 17)
        Me.ToolStripStatusLabel1.Text = "Customer record deleted...   "
        Me.ToolStripStatusLabel1.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First name: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ProvinceButton1)
        Me.GroupBox1.Controls.Add(Me.LastButton1)
        Me.GroupBox1.Controls.Add(Me.CityButton1)
        Me.GroupBox1.Controls.Add(Me.NumberButton1)
        Me.GroupBox1.Controls.Add(Me.FirstButton1)
        Me.GroupBox1.Controls.Add(Me.ListView5)
        Me.GroupBox1.Controls.Add(Me.NumberBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ProvinceBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CityBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NameBoxF2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NameBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 335)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer information"
        '
        'ProvinceButton1
        '
        Me.ProvinceButton1.Image = My.Resources.Resources.Search16
        Me.ProvinceButton1.Location = New System.Drawing.Point(445, 88)
        Me.ProvinceButton1.Name = "ProvinceButton1"
        Me.ProvinceButton1.Size = New System.Drawing.Size(23, 23)
        Me.ProvinceButton1.TabIndex = 86
        Me.ProvinceButton1.UseVisualStyleBackColor = True
        '
        'LastButton1
        '
        Me.LastButton1.Image = My.Resources.Resources.Search16
        Me.LastButton1.Location = New System.Drawing.Point(445, 58)
        Me.LastButton1.Name = "LastButton1"
        Me.LastButton1.Size = New System.Drawing.Size(23, 23)
        Me.LastButton1.TabIndex = 85
        Me.LastButton1.UseVisualStyleBackColor = True
        '
        'CityButton1
        '
        Me.CityButton1.Image = My.Resources.Resources.Search16
        Me.CityButton1.Location = New System.Drawing.Point(225, 88)
        Me.CityButton1.Name = "CityButton1"
        Me.CityButton1.Size = New System.Drawing.Size(23, 23)
        Me.CityButton1.TabIndex = 84
        Me.CityButton1.UseVisualStyleBackColor = True
        '
        'NumberButton1
        '
        Me.NumberButton1.Image = My.Resources.Resources.Search16
        Me.NumberButton1.Location = New System.Drawing.Point(226, 29)
        Me.NumberButton1.Name = "NumberButton1"
        Me.NumberButton1.Size = New System.Drawing.Size(23, 23)
        Me.NumberButton1.TabIndex = 83
        Me.NumberButton1.UseVisualStyleBackColor = True
        '
        'FirstButton1
        '
        Me.FirstButton1.Image = My.Resources.Resources.Search16
        Me.FirstButton1.Location = New System.Drawing.Point(225, 58)
        Me.FirstButton1.Name = "FirstButton1"
        Me.FirstButton1.Size = New System.Drawing.Size(23, 23)
        Me.FirstButton1.TabIndex = 82
        Me.FirstButton1.UseVisualStyleBackColor = True
        '
        'ListView5
        '
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView5.FullRowSelect = True
        Me.ListView5.GridLines = True
        Me.ListView5.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView5.HideSelection = False
        Me.ListView5.Location = New System.Drawing.Point(30, 130)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(440, 180)
        Me.ListView5.TabIndex = 20
        Me.ListView5.UseCompatibleStateImageBehavior = False
        Me.ListView5.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Customer ID"
        Me.ColumnHeader1.Width = 139
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "First name"
        Me.ColumnHeader2.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Last name"
        Me.ColumnHeader3.Width = 140
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "cTSecs"
        Me.ColumnHeader4.Width = 0
        '
        'NumberBoxF1
        '
        Me.NumberBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumberBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumberBoxF1.Location = New System.Drawing.Point(100, 30)
        Me.NumberBoxF1.Mandatory = False
        Me.NumberBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.NumberBoxF1.Name = "NumberBoxF1"
        Me.NumberBoxF1.NumbersOnly = False
        Me.NumberBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.NumberBoxF1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Customer ID: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProvinceBoxF1
        '
        Me.ProvinceBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ProvinceBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProvinceBoxF1.Location = New System.Drawing.Point(320, 90)
        Me.ProvinceBoxF1.Mandatory = False
        Me.ProvinceBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.ProvinceBoxF1.Name = "ProvinceBoxF1"
        Me.ProvinceBoxF1.NumbersOnly = False
        Me.ProvinceBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.ProvinceBoxF1.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(250, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Province: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CityBoxF1
        '
        Me.CityBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CityBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CityBoxF1.Location = New System.Drawing.Point(100, 90)
        Me.CityBoxF1.Mandatory = False
        Me.CityBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.CityBoxF1.Name = "CityBoxF1"
        Me.CityBoxF1.NumbersOnly = False
        Me.CityBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.CityBoxF1.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(30, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "City: "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NameBoxF2
        '
        Me.NameBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NameBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NameBoxF2.Location = New System.Drawing.Point(320, 60)
        Me.NameBoxF2.Mandatory = False
        Me.NameBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.NameBoxF2.Name = "NameBoxF2"
        Me.NameBoxF2.NumbersOnly = False
        Me.NameBoxF2.Size = New System.Drawing.Size(120, 20)
        Me.NameBoxF2.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(250, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Last name: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NameBoxF1
        '
        Me.NameBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NameBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NameBoxF1.Location = New System.Drawing.Point(100, 60)
        Me.NameBoxF1.Mandatory = False
        Me.NameBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.NameBoxF1.Name = "NameBoxF1"
        Me.NameBoxF1.NumbersOnly = False
        Me.NameBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.NameBoxF1.TabIndex = 5
        '
        'ValidT1
        '
        Me.ValidT1.Enabled = True
        Me.ValidT1.Interval = 250
        '
        'CancelButton1
        '
        Me.CancelButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton1.Location = New System.Drawing.Point(125, 400)
        Me.CancelButton1.Name = "CancelButton1"
        Me.CancelButton1.Size = New System.Drawing.Size(70, 23)
        Me.CancelButton1.TabIndex = 80
        Me.CancelButton1.Text = "Close"
        Me.CancelButton1.UseVisualStyleBackColor = True
        '
        'StatusL2
        '
        Me.StatusL2.Interval = 5000
        '
        'LSV5T1
        '
        Me.LSV5T1.Enabled = True
        '
        'StatusL1
        '
        Me.StatusL1.Interval = 5000
        '
        'Form5
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelButton1
        Me.ClientSize = New System.Drawing.Size(540, 496)
        Me.Controls.Add(Me.DeleteButton1)
        Me.Controls.Add(Me.EditButton1)
        Me.Controls.Add(Me.OkayButton1)
        Me.Controls.Add(Me.CancelButton1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Form5"
        Me.Opacity = 0R
        Me.Text = "Form5"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer0 As System.Windows.Forms.Timer
    Friend WithEvents TimerO As System.Windows.Forms.Timer
    Friend WithEvents MenuItems1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TUndoT1 As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NameBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NameBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents ProvinceBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CityBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumberBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ValidT1 As System.Windows.Forms.Timer
    Friend WithEvents GetCardNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelButton1 As System.Windows.Forms.Button
    Friend WithEvents OkayButton1 As System.Windows.Forms.Button
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusL2 As System.Windows.Forms.Timer
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FirstButton1 As System.Windows.Forms.Button
    Friend WithEvents CityButton1 As System.Windows.Forms.Button
    Friend WithEvents NumberButton1 As System.Windows.Forms.Button
    Friend WithEvents ProvinceButton1 As System.Windows.Forms.Button
    Friend WithEvents LastButton1 As System.Windows.Forms.Button
    Friend WithEvents LSV5T1 As System.Windows.Forms.Timer
    Friend WithEvents EditButton1 As System.Windows.Forms.Button
    Friend WithEvents DeleteButton1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusL1 As System.Windows.Forms.Timer
End Class
