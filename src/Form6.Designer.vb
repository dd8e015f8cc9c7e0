<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
        Me.NotesBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumberBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PhoneBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CountryCombo1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ProvinceBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CityBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AddressBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AddressBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NameBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NameBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CardBoxF4 = New FocusedTBox.FocusedTexBox()
        Me.CardBoxF3 = New FocusedTBox.FocusedTexBox()
        Me.CardBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.NotesBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.CardCombo1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CardBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OkayButton1 = New System.Windows.Forms.Button()
        Me.CancelButton1 = New System.Windows.Forms.Button()
        Me.ValidT1 = New System.Windows.Forms.Timer(Me.components)
        Me.ValidC1 = New System.Windows.Forms.Timer(Me.components)
        Me.TSecsBox1 = New System.Windows.Forms.TextBox()
        Me.NumberBox0 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(510, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        'FileToolStripMenuItem
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        'QuitToolStripMenuItem
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.QuitToolStripMenuItem.Text = "E&xit"
        'EditToolStripMenuItem
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator2, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator1, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        'UndoToolStripMenuItem
        Me.UndoToolStripMenuItem.Enabled = False
        Me.UndoToolStripMenuItem.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        'RedoToolStripMenuItem
        Me.RedoToolStripMenuItem.Enabled = False
        Me.RedoToolStripMenuItem.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        'CutToolStripMenuItem
        Me.CutToolStripMenuItem.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        'CopyToolStripMenuItem
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        'PasteToolStripMenuItem
        Me.PasteToolStripMenuItem.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        'SelectAllToolStripMenuItem
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1, Me.RedoToolStripMenuItem1, Me.ToolStripSeparator3, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.SelectAllToolStripMenuItem1, Me.ToolStripSeparator5, Me.GetCardNumberToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 170)
        'UndoToolStripMenuItem1
        Me.UndoToolStripMenuItem1.Enabled = False
        Me.UndoToolStripMenuItem1.Image = My.Resources.Resources.Edit_UndoHS
        Me.UndoToolStripMenuItem1.Name = "UndoToolStripMenuItem1"
        Me.UndoToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.UndoToolStripMenuItem1.Text = "Undo"
        'RedoToolStripMenuItem1
        Me.RedoToolStripMenuItem1.Enabled = False
        Me.RedoToolStripMenuItem1.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem1.Name = "RedoToolStripMenuItem1"
        Me.RedoToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.RedoToolStripMenuItem1.Text = "Redo"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(115, 6)
        'CutToolStripMenuItem1
        Me.CutToolStripMenuItem1.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.CutToolStripMenuItem1.Text = "Cut"
        'CopyToolStripMenuItem1
        Me.CopyToolStripMenuItem1.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        'PasteToolStripMenuItem1
        Me.PasteToolStripMenuItem1.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        'SelectAllToolStripMenuItem1
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select All"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(115, 6)
        'GetCardNumberToolStripMenuItem
        Me.GetCardNumberToolStripMenuItem.Enabled = False
        Me.GetCardNumberToolStripMenuItem.Name = "GetCardNumberToolStripMenuItem"
        Me.GetCardNumberToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.GetCardNumberToolStripMenuItem.Text = "Get From Card Number"
        'Timer0
        Me.Timer0.Enabled = True
        'TimerO
        Me.TimerO.Enabled = True
        Me.TimerO.Interval = 50
        'MenuItems1
        Me.MenuItems1.Enabled = True
        'TUndoT1
        Me.TUndoT1.Enabled = True
        Me.TUndoT1.Interval = 250
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 586)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(510, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(240, 17)
        Me.ToolStripStatusLabel2.Text = "There already exists the same customer number   "
        Me.ToolStripStatusLabel2.Visible = False
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(139, 17)
        Me.ToolStripStatusLabel1.Text = "Customer number required   "
        Me.ToolStripStatusLabel1.Visible = False
        'Label1
        Me.Label1.Location = New System.Drawing.Point(30, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First name: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.NotesBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.NumberBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.PhoneBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CountryCombo1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ProvinceBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CityBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.AddressBoxF2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.AddressBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NameBoxF2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NameBoxF1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 285)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer information"
        'NotesBoxF1
        Me.NotesBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotesBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NotesBoxF1.Location = New System.Drawing.Point(100, 210)
        Me.NotesBoxF1.Mandatory = False
        Me.NotesBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.NotesBoxF1.Multiline = True
        Me.NotesBoxF1.Name = "NotesBoxF1"
        Me.NotesBoxF1.NumbersOnly = False
        Me.NotesBoxF1.Size = New System.Drawing.Size(340, 50)
        Me.NotesBoxF1.TabIndex = 21
        'Label12
        Me.Label12.Location = New System.Drawing.Point(30, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Notes"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'NumberBoxF1
        Me.NumberBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NumberBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumberBoxF1.Location = New System.Drawing.Point(100, 30)
        Me.NumberBoxF1.Mandatory = False
        Me.NumberBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.NumberBoxF1.Name = "NumberBoxF1"
        Me.NumberBoxF1.NumbersOnly = False
        Me.NumberBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.NumberBoxF1.TabIndex = 1
        'Label9
        Me.Label9.Location = New System.Drawing.Point(10, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Customer ID: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PhoneBoxF1
        Me.PhoneBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PhoneBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PhoneBoxF1.Location = New System.Drawing.Point(320, 30)
        Me.PhoneBoxF1.Mandatory = False
        Me.PhoneBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.PhoneBoxF1.Name = "PhoneBoxF1"
        Me.PhoneBoxF1.NumbersOnly = False
        Me.PhoneBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.PhoneBoxF1.TabIndex = 2
        'Label8
        Me.Label8.Location = New System.Drawing.Point(250, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Phone: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CountryCombo1
        Me.CountryCombo1.FormattingEnabled = True
        Me.CountryCombo1.Location = New System.Drawing.Point(100, 180)
        Me.CountryCombo1.Name = "CountryCombo1"
        Me.CountryCombo1.Size = New System.Drawing.Size(340, 21)
        Me.CountryCombo1.TabIndex = 15
        'Label7
        Me.Label7.Location = New System.Drawing.Point(30, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Country: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ProvinceBoxF1
        Me.ProvinceBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ProvinceBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProvinceBoxF1.Location = New System.Drawing.Point(320, 150)
        Me.ProvinceBoxF1.Mandatory = False
        Me.ProvinceBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.ProvinceBoxF1.Name = "ProvinceBoxF1"
        Me.ProvinceBoxF1.NumbersOnly = False
        Me.ProvinceBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.ProvinceBoxF1.TabIndex = 11
        'Label6
        Me.Label6.Location = New System.Drawing.Point(250, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Province: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CityBoxF1
        Me.CityBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CityBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CityBoxF1.Location = New System.Drawing.Point(100, 150)
        Me.CityBoxF1.Mandatory = False
        Me.CityBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.CityBoxF1.Name = "CityBoxF1"
        Me.CityBoxF1.NumbersOnly = False
        Me.CityBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.CityBoxF1.TabIndex = 10
        'Label5
        Me.Label5.Location = New System.Drawing.Point(30, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "City: "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'AddressBoxF2
        Me.AddressBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AddressBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AddressBoxF2.Location = New System.Drawing.Point(100, 120)
        Me.AddressBoxF2.Mandatory = False
        Me.AddressBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.AddressBoxF2.Name = "AddressBoxF2"
        Me.AddressBoxF2.NumbersOnly = False
        Me.AddressBoxF2.Size = New System.Drawing.Size(340, 20)
        Me.AddressBoxF2.TabIndex = 8
        'Label4
        Me.Label4.Location = New System.Drawing.Point(30, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Address 2: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'AddressBoxF1
        Me.AddressBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AddressBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AddressBoxF1.Location = New System.Drawing.Point(100, 90)
        Me.AddressBoxF1.Mandatory = False
        Me.AddressBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.AddressBoxF1.Name = "AddressBoxF1"
        Me.AddressBoxF1.NumbersOnly = False
        Me.AddressBoxF1.Size = New System.Drawing.Size(340, 20)
        Me.AddressBoxF1.TabIndex = 7
        'Label3
        Me.Label3.Location = New System.Drawing.Point(30, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Address 1: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'NameBoxF2
        Me.NameBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NameBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NameBoxF2.Location = New System.Drawing.Point(320, 60)
        Me.NameBoxF2.Mandatory = False
        Me.NameBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.NameBoxF2.Name = "NameBoxF2"
        Me.NameBoxF2.NumbersOnly = False
        Me.NameBoxF2.Size = New System.Drawing.Size(120, 20)
        Me.NameBoxF2.TabIndex = 6
        'Label2
        Me.Label2.Location = New System.Drawing.Point(250, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Last name: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'NameBoxF1
        Me.NameBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NameBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NameBoxF1.Location = New System.Drawing.Point(100, 60)
        Me.NameBoxF1.Mandatory = False
        Me.NameBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.NameBoxF1.Name = "NameBoxF1"
        Me.NameBoxF1.NumbersOnly = False
        Me.NameBoxF1.Size = New System.Drawing.Size(120, 20)
        Me.NameBoxF1.TabIndex = 5
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.CardBoxF4)
        Me.GroupBox2.Controls.Add(Me.CardBoxF3)
        Me.GroupBox2.Controls.Add(Me.CardBoxF2)
        Me.GroupBox2.Controls.Add(Me.NotesBoxF2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox2.Controls.Add(Me.CardCombo1)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.CardBoxF1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 350)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 165)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Payment information"
        'CardBoxF4
        Me.CardBoxF4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CardBoxF4.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CardBoxF4.Location = New System.Drawing.Point(238, 30)
        Me.CardBoxF4.Mandatory = False
        Me.CardBoxF4.MandatoryColor = System.Drawing.Color.Empty
        Me.CardBoxF4.MaxLength = 4
        Me.CardBoxF4.Name = "CardBoxF4"
        Me.CardBoxF4.NumbersOnly = True
        Me.CardBoxF4.Size = New System.Drawing.Size(44, 20)
        Me.CardBoxF4.TabIndex = 53
        Me.CardBoxF4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CardBoxF3
        Me.CardBoxF3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CardBoxF3.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CardBoxF3.Location = New System.Drawing.Point(192, 30)
        Me.CardBoxF3.Mandatory = False
        Me.CardBoxF3.MandatoryColor = System.Drawing.Color.Empty
        Me.CardBoxF3.MaxLength = 4
        Me.CardBoxF3.Name = "CardBoxF3"
        Me.CardBoxF3.NumbersOnly = True
        Me.CardBoxF3.Size = New System.Drawing.Size(44, 20)
        Me.CardBoxF3.TabIndex = 52
        Me.CardBoxF3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CardBoxF2
        Me.CardBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CardBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CardBoxF2.Location = New System.Drawing.Point(146, 30)
        Me.CardBoxF2.Mandatory = False
        Me.CardBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.CardBoxF2.MaxLength = 4
        Me.CardBoxF2.Name = "CardBoxF2"
        Me.CardBoxF2.NumbersOnly = True
        Me.CardBoxF2.Size = New System.Drawing.Size(44, 20)
        Me.CardBoxF2.TabIndex = 51
        Me.CardBoxF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'NotesBoxF2
        Me.NotesBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotesBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NotesBoxF2.Location = New System.Drawing.Point(100, 90)
        Me.NotesBoxF2.Mandatory = False
        Me.NotesBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.NotesBoxF2.Multiline = True
        Me.NotesBoxF2.Name = "NotesBoxF2"
        Me.NotesBoxF2.NumbersOnly = False
        Me.NotesBoxF2.Size = New System.Drawing.Size(340, 50)
        Me.NotesBoxF2.TabIndex = 61
        'Label14
        Me.Label14.Location = New System.Drawing.Point(30, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Notes"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label13
        Me.Label13.Location = New System.Drawing.Point(10, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Expiration: "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'DateTimePicker1
        Me.DateTimePicker1.Location = New System.Drawing.Point(100, 60)
        Me.DateTimePicker1.MinDate = New Date(2012, 5, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(240, 20)
        Me.DateTimePicker1.TabIndex = 60
        Me.DateTimePicker1.Value = New Date(2012, 5, 10, 0, 0, 0, 0)
        'CardCombo1
        Me.CardCombo1.FormattingEnabled = True
        Me.CardCombo1.Location = New System.Drawing.Point(340, 30)
        Me.CardCombo1.Name = "CardCombo1"
        Me.CardCombo1.Size = New System.Drawing.Size(100, 21)
        Me.CardCombo1.TabIndex = 54
        'Label11
        Me.Label11.Location = New System.Drawing.Point(290, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Card: "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CardBoxF1
        Me.CardBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.CardBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CardBoxF1.Location = New System.Drawing.Point(100, 30)
        Me.CardBoxF1.Mandatory = False
        Me.CardBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.CardBoxF1.MaxLength = 4
        Me.CardBoxF1.Name = "CardBoxF1"
        Me.CardBoxF1.NumbersOnly = True
        Me.CardBoxF1.Size = New System.Drawing.Size(44, 20)
        Me.CardBoxF1.TabIndex = 50
        Me.CardBoxF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label10
        Me.Label10.Location = New System.Drawing.Point(10, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Card number: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TSecsBox1
        Me.TSecsBox1.Location = New System.Drawing.Point(0, 540)
        Me.TSecsBox1.Name = "TSecsBox1"
        Me.TSecsBox1.Size = New System.Drawing.Size(20, 20)
        Me.TSecsBox1.TabStop = False
        Me.TSecsBox1.Visible = False
        'NumberBox0
        Me.NumberBox0.Location = New System.Drawing.Point(20, 540)
        Me.NumberBox0.Name = "NumberBox0"
        Me.NumberBox0.Size = New System.Drawing.Size(20, 20)
        Me.NumberBox0.TabStop = False
        Me.NumberBox0.Visible = False
        'OkayButton1
        Me.OkayButton1.Enabled = False
        Me.OkayButton1.Location = New System.Drawing.Point(277, 540)
        Me.OkayButton1.Name = "OkayButton1"
        Me.OkayButton1.Size = New System.Drawing.Size(70, 23)
        Me.OkayButton1.TabIndex = 81
        Me.OkayButton1.Text = "Update"
        Me.OkayButton1.UseVisualStyleBackColor = True
        'CancelButton1
        Me.CancelButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton1.Location = New System.Drawing.Point(163, 540)
        Me.CancelButton1.Name = "CancelButton1"
        Me.CancelButton1.Size = New System.Drawing.Size(70, 23)
        Me.CancelButton1.TabIndex = 80
        Me.CancelButton1.Text = "Cancel"
        Me.CancelButton1.UseVisualStyleBackColor = True
        'ValidT1
        Me.ValidT1.Enabled = True
        Me.ValidT1.Interval = 250
        'ValidC1
        Me.ValidC1.Enabled = True
        Me.ValidC1.Interval = 1000
        'Form6
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelButton1
        Me.ClientSize = New System.Drawing.Size(510, 608)
        Me.Controls.Add(Me.TSecsBox1)
        Me.Controls.Add(Me.NumberBox0)
        Me.Controls.Add(Me.OkayButton1)
        Me.Controls.Add(Me.CancelButton1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Form6"
        Me.Opacity = 0R
        Me.Text = "Form6"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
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
    Friend WithEvents AddressBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AddressBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ProvinceBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CityBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CountryCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumberBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PhoneBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CardBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NotesBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CardCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents NotesBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents OkayButton1 As System.Windows.Forms.Button
    Friend WithEvents TSecsBox1 As System.Windows.Forms.TextBox
    Friend WithEvents NumberBox0 As System.Windows.Forms.TextBox
    Friend WithEvents CancelButton1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CardBoxF4 As FocusedTBox.FocusedTexBox
    Friend WithEvents CardBoxF3 As FocusedTBox.FocusedTexBox
    Friend WithEvents CardBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents ValidT1 As System.Windows.Forms.Timer
    Friend WithEvents GetCardNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValidC1 As System.Windows.Forms.Timer
End Class
