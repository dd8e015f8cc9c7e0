<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preferences1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preferences1))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RestartButton1 = New System.Windows.Forms.Button()
        Me.OKButton1 = New System.Windows.Forms.Button()
        Me.CheckBox01 = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox08 = New System.Windows.Forms.CheckBox()
        Me.CheckBox07 = New System.Windows.Forms.CheckBox()
        Me.CheckBox06 = New System.Windows.Forms.CheckBox()
        Me.CheckBox05 = New System.Windows.Forms.CheckBox()
        Me.CheckBox04 = New System.Windows.Forms.CheckBox()
        Me.CheckBox03 = New System.Windows.Forms.CheckBox()
        Me.CheckBox02 = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.HourBoxF2 = New FocusedTBox.FocusedTexBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.HourBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DeafaultButton2 = New System.Windows.Forms.Button()
        Me.RGBBoxC2 = New System.Windows.Forms.TextBox()
        Me.ColorButton2a = New System.Windows.Forms.Button()
        Me.ColorButton2b = New System.Windows.Forms.Button()
        Me.DeafaultButton1 = New System.Windows.Forms.Button()
        Me.RGBBoxC1 = New System.Windows.Forms.TextBox()
        Me.ColorButton1a = New System.Windows.Forms.Button()
        Me.ColorButton1b = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RoomBoxF1 = New FocusedTBox.FocusedTexBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ShowButton1 = New System.Windows.Forms.Button()
        Me.SystemPath1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DesktopButton1 = New System.Windows.Forms.Button()
        Me.OpenButton1 = New System.Windows.Forms.Button()
        Me.PathBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBoxB1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonB4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB1 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxB2 = New System.Windows.Forms.GroupBox()
        Me.DeskopButton2 = New System.Windows.Forms.Button()
        Me.SelectButtonB1 = New System.Windows.Forms.Button()
        Me.PathBoxB1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.TimerO = New System.Windows.Forms.Timer(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TUndoT1 = New System.Windows.Forms.Timer(Me.components)
        Me.ValidH1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxB1.SuspendLayout()
        Me.GroupBoxB2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RestartButton1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OKButton1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(27, 404)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(520, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'RestartButton1
        '
        Me.RestartButton1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RestartButton1.Location = New System.Drawing.Point(289, 3)
        Me.RestartButton1.Name = "RestartButton1"
        Me.RestartButton1.Size = New System.Drawing.Size(67, 23)
        Me.RestartButton1.TabIndex = 101
        Me.RestartButton1.Text = "Restart"
        Me.ToolTip1.SetToolTip(Me.RestartButton1, "Click to close Preferences and restart the application after saving changes")
        '
        'OKButton1
        '
        Me.OKButton1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.OKButton1.Location = New System.Drawing.Point(164, 3)
        Me.OKButton1.Name = "OKButton1"
        Me.OKButton1.Size = New System.Drawing.Size(67, 23)
        Me.OKButton1.TabIndex = 100
        Me.OKButton1.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.OKButton1, "Click to close Preferences after saving changes and continue")
        '
        'CheckBox01
        '
        Me.CheckBox01.AutoSize = True
        Me.CheckBox01.Location = New System.Drawing.Point(20, 20)
        Me.CheckBox01.Name = "CheckBox01"
        Me.CheckBox01.Size = New System.Drawing.Size(305, 17)
        Me.CheckBox01.TabIndex = 1
        Me.CheckBox01.Text = "Don't prompt me for confirmation when accessing web sites"
        Me.CheckBox01.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(560, 355)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox08)
        Me.TabPage1.Controls.Add(Me.CheckBox07)
        Me.TabPage1.Controls.Add(Me.CheckBox06)
        Me.TabPage1.Controls.Add(Me.CheckBox05)
        Me.TabPage1.Controls.Add(Me.CheckBox04)
        Me.TabPage1.Controls.Add(Me.CheckBox03)
        Me.TabPage1.Controls.Add(Me.CheckBox02)
        Me.TabPage1.Controls.Add(Me.CheckBox01)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(552, 329)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Settings 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox08
        '
        Me.CheckBox08.AutoSize = True
        Me.CheckBox08.Location = New System.Drawing.Point(20, 195)
        Me.CheckBox08.Name = "CheckBox08"
        Me.CheckBox08.Size = New System.Drawing.Size(282, 17)
        Me.CheckBox08.TabIndex = 8
        Me.CheckBox08.Text = "Don't prompt me for confirmation when deleting a room"
        Me.CheckBox08.UseVisualStyleBackColor = True
        '
        'CheckBox07
        '
        Me.CheckBox07.AutoSize = True
        Me.CheckBox07.Location = New System.Drawing.Point(20, 170)
        Me.CheckBox07.Name = "CheckBox07"
        Me.CheckBox07.Size = New System.Drawing.Size(315, 17)
        Me.CheckBox07.TabIndex = 7
        Me.CheckBox07.Text = "Don't prompt me for confirmation when updating a room name"
        Me.CheckBox07.UseVisualStyleBackColor = True
        '
        'CheckBox06
        '
        Me.CheckBox06.AutoSize = True
        Me.CheckBox06.Location = New System.Drawing.Point(20, 145)
        Me.CheckBox06.Name = "CheckBox06"
        Me.CheckBox06.Size = New System.Drawing.Size(337, 17)
        Me.CheckBox06.TabIndex = 6
        Me.CheckBox06.Text = "Don't prompt me for confirmation when deleting a room reservation"
        Me.CheckBox06.UseVisualStyleBackColor = True
        '
        'CheckBox05
        '
        Me.CheckBox05.AutoSize = True
        Me.CheckBox05.Location = New System.Drawing.Point(20, 120)
        Me.CheckBox05.Name = "CheckBox05"
        Me.CheckBox05.Size = New System.Drawing.Size(308, 17)
        Me.CheckBox05.TabIndex = 5
        Me.CheckBox05.Text = "Require that a reservation be booked with a customer name"
        Me.CheckBox05.UseVisualStyleBackColor = True
        '
        'CheckBox04
        '
        Me.CheckBox04.AutoSize = True
        Me.CheckBox04.Location = New System.Drawing.Point(20, 95)
        Me.CheckBox04.Name = "CheckBox04"
        Me.CheckBox04.Size = New System.Drawing.Size(326, 17)
        Me.CheckBox04.TabIndex = 4
        Me.CheckBox04.Text = "Don't prompt me for confirmation when deleting customer record"
        Me.CheckBox04.UseVisualStyleBackColor = True
        '
        'CheckBox03
        '
        Me.CheckBox03.AutoSize = True
        Me.CheckBox03.Location = New System.Drawing.Point(20, 70)
        Me.CheckBox03.Name = "CheckBox03"
        Me.CheckBox03.Size = New System.Drawing.Size(230, 17)
        Me.CheckBox03.TabIndex = 3
        Me.CheckBox03.Text = "Allow reservations to be made in past dates"
        Me.CheckBox03.UseVisualStyleBackColor = True
        '
        'CheckBox02
        '
        Me.CheckBox02.AutoSize = True
        Me.CheckBox02.Location = New System.Drawing.Point(20, 45)
        Me.CheckBox02.Name = "CheckBox02"
        Me.CheckBox02.Size = New System.Drawing.Size(155, 17)
        Me.CheckBox02.TabIndex = 2
        Me.CheckBox02.Text = "Remember the window size"
        Me.CheckBox02.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.HourBoxF2)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.HourBoxF1)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.DeafaultButton2)
        Me.TabPage3.Controls.Add(Me.RGBBoxC2)
        Me.TabPage3.Controls.Add(Me.ColorButton2a)
        Me.TabPage3.Controls.Add(Me.ColorButton2b)
        Me.TabPage3.Controls.Add(Me.DeafaultButton1)
        Me.TabPage3.Controls.Add(Me.RGBBoxC1)
        Me.TabPage3.Controls.Add(Me.ColorButton1a)
        Me.TabPage3.Controls.Add(Me.ColorButton1b)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.RoomBoxF1)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(552, 329)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings 2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(220, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "AM"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label9, "Click to toggle between AM and PM")
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(435, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "PM"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label10, "Click to toggle between AM and PM")
        '
        'HourBoxF2
        '
        Me.HourBoxF2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.HourBoxF2.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HourBoxF2.Location = New System.Drawing.Point(395, 110)
        Me.HourBoxF2.Mandatory = False
        Me.HourBoxF2.MandatoryColor = System.Drawing.Color.Empty
        Me.HourBoxF2.Name = "HourBoxF2"
        Me.HourBoxF2.NumbersOnly = False
        Me.HourBoxF2.Size = New System.Drawing.Size(40, 20)
        Me.HourBoxF2.TabIndex = 21
        Me.HourBoxF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(255, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Default check-out hour:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HourBoxF1
        '
        Me.HourBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.HourBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HourBoxF1.Location = New System.Drawing.Point(180, 110)
        Me.HourBoxF1.Mandatory = False
        Me.HourBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.HourBoxF1.Name = "HourBoxF1"
        Me.HourBoxF1.NumbersOnly = False
        Me.HourBoxF1.Size = New System.Drawing.Size(40, 20)
        Me.HourBoxF1.TabIndex = 20
        Me.HourBoxF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(20, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Default check-in hour:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DeafaultButton2
        '
        Me.DeafaultButton2.Location = New System.Drawing.Point(245, 80)
        Me.DeafaultButton2.Name = "DeafaultButton2"
        Me.DeafaultButton2.Size = New System.Drawing.Size(70, 23)
        Me.DeafaultButton2.TabIndex = 11
        Me.DeafaultButton2.Text = "Default"
        Me.DeafaultButton2.UseVisualStyleBackColor = True
        '
        'RGBBoxC2
        '
        Me.RGBBoxC2.Location = New System.Drawing.Point(394, 84)
        Me.RGBBoxC2.Name = "RGBBoxC2"
        Me.RGBBoxC2.ReadOnly = True
        Me.RGBBoxC2.Size = New System.Drawing.Size(90, 20)
        Me.RGBBoxC2.TabIndex = 0
        Me.RGBBoxC2.TabStop = False
        Me.RGBBoxC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RGBBoxC2.Visible = False
        '
        'ColorButton2a
        '
        Me.ColorButton2a.BackColor = System.Drawing.Color.HotPink
        Me.ColorButton2a.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ColorButton2a.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ColorButton2a.FlatAppearance.BorderSize = 0
        Me.ColorButton2a.Location = New System.Drawing.Point(180, 80)
        Me.ColorButton2a.Name = "ColorButton2a"
        Me.ColorButton2a.Size = New System.Drawing.Size(50, 23)
        Me.ColorButton2a.TabIndex = 10
        Me.ColorButton2a.UseVisualStyleBackColor = False
        '
        'ColorButton2b
        '
        Me.ColorButton2b.BackColor = System.Drawing.Color.HotPink
        Me.ColorButton2b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ColorButton2b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColorButton2b.Location = New System.Drawing.Point(338, 81)
        Me.ColorButton2b.Name = "ColorButton2b"
        Me.ColorButton2b.Size = New System.Drawing.Size(30, 23)
        Me.ColorButton2b.TabIndex = 12
        Me.ColorButton2b.TabStop = False
        Me.ColorButton2b.UseVisualStyleBackColor = False
        Me.ColorButton2b.Visible = False
        '
        'DeafaultButton1
        '
        Me.DeafaultButton1.Location = New System.Drawing.Point(245, 50)
        Me.DeafaultButton1.Name = "DeafaultButton1"
        Me.DeafaultButton1.Size = New System.Drawing.Size(70, 23)
        Me.DeafaultButton1.TabIndex = 6
        Me.DeafaultButton1.Text = "Default"
        Me.DeafaultButton1.UseVisualStyleBackColor = True
        '
        'RGBBoxC1
        '
        Me.RGBBoxC1.Location = New System.Drawing.Point(394, 54)
        Me.RGBBoxC1.Name = "RGBBoxC1"
        Me.RGBBoxC1.ReadOnly = True
        Me.RGBBoxC1.Size = New System.Drawing.Size(90, 20)
        Me.RGBBoxC1.TabIndex = 0
        Me.RGBBoxC1.TabStop = False
        Me.RGBBoxC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RGBBoxC1.Visible = False
        '
        'ColorButton1a
        '
        Me.ColorButton1a.BackColor = System.Drawing.Color.DimGray
        Me.ColorButton1a.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ColorButton1a.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ColorButton1a.FlatAppearance.BorderSize = 0
        Me.ColorButton1a.Location = New System.Drawing.Point(180, 50)
        Me.ColorButton1a.Name = "ColorButton1a"
        Me.ColorButton1a.Size = New System.Drawing.Size(50, 23)
        Me.ColorButton1a.TabIndex = 5
        Me.ColorButton1a.UseVisualStyleBackColor = False
        '
        'ColorButton1b
        '
        Me.ColorButton1b.BackColor = System.Drawing.Color.DimGray
        Me.ColorButton1b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ColorButton1b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColorButton1b.Location = New System.Drawing.Point(338, 51)
        Me.ColorButton1b.Name = "ColorButton1b"
        Me.ColorButton1b.Size = New System.Drawing.Size(30, 23)
        Me.ColorButton1b.TabIndex = 0
        Me.ColorButton1b.TabStop = False
        Me.ColorButton1b.UseVisualStyleBackColor = False
        Me.ColorButton1b.Visible = False
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(20, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Default 'occupied' color"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Default background color"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RoomBoxF1
        '
        Me.RoomBoxF1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RoomBoxF1.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RoomBoxF1.Location = New System.Drawing.Point(180, 20)
        Me.RoomBoxF1.Mandatory = False
        Me.RoomBoxF1.MandatoryColor = System.Drawing.Color.Empty
        Me.RoomBoxF1.Name = "RoomBoxF1"
        Me.RoomBoxF1.NumbersOnly = False
        Me.RoomBoxF1.Size = New System.Drawing.Size(140, 20)
        Me.RoomBoxF1.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Default room name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ShowButton1)
        Me.TabPage2.Controls.Add(Me.SystemPath1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(552, 329)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "System"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ShowButton1
        '
        Me.ShowButton1.Location = New System.Drawing.Point(110, 45)
        Me.ShowButton1.Name = "ShowButton1"
        Me.ShowButton1.Size = New System.Drawing.Size(60, 23)
        Me.ShowButton1.TabIndex = 61
        Me.ShowButton1.Text = "Show"
        Me.ShowButton1.UseVisualStyleBackColor = True
        '
        'SystemPath1
        '
        Me.SystemPath1.Location = New System.Drawing.Point(110, 20)
        Me.SystemPath1.Name = "SystemPath1"
        Me.SystemPath1.ReadOnly = True
        Me.SystemPath1.Size = New System.Drawing.Size(410, 20)
        Me.SystemPath1.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "System folder: "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DesktopButton1)
        Me.GroupBox1.Controls.Add(Me.OpenButton1)
        Me.GroupBox1.Controls.Add(Me.PathBox1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 815)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(512, 85)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default open folder"
        Me.GroupBox1.Visible = False
        '
        'DesktopButton1
        '
        Me.DesktopButton1.Location = New System.Drawing.Point(90, 50)
        Me.DesktopButton1.Name = "DesktopButton1"
        Me.DesktopButton1.Size = New System.Drawing.Size(60, 23)
        Me.DesktopButton1.TabIndex = 31
        Me.DesktopButton1.Text = "Desktop"
        Me.DesktopButton1.UseVisualStyleBackColor = True
        '
        'OpenButton1
        '
        Me.OpenButton1.Location = New System.Drawing.Point(420, 50)
        Me.OpenButton1.Name = "OpenButton1"
        Me.OpenButton1.Size = New System.Drawing.Size(60, 23)
        Me.OpenButton1.TabIndex = 32
        Me.OpenButton1.Text = "Select"
        Me.OpenButton1.UseVisualStyleBackColor = True
        '
        'PathBox1
        '
        Me.PathBox1.Location = New System.Drawing.Point(90, 22)
        Me.PathBox1.Name = "PathBox1"
        Me.PathBox1.ReadOnly = True
        Me.PathBox1.Size = New System.Drawing.Size(390, 20)
        Me.PathBox1.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Folder path: "
        '
        'GroupBoxB1
        '
        Me.GroupBoxB1.Controls.Add(Me.RadioButtonB4)
        Me.GroupBoxB1.Controls.Add(Me.RadioButtonB3)
        Me.GroupBoxB1.Controls.Add(Me.RadioButtonB2)
        Me.GroupBoxB1.Controls.Add(Me.RadioButtonB1)
        Me.GroupBoxB1.Location = New System.Drawing.Point(20, 620)
        Me.GroupBoxB1.Name = "GroupBoxB1"
        Me.GroupBoxB1.Size = New System.Drawing.Size(510, 60)
        Me.GroupBoxB1.TabIndex = 11
        Me.GroupBoxB1.TabStop = False
        Me.GroupBoxB1.Text = "Export format"
        Me.GroupBoxB1.Visible = False
        '
        'RadioButtonB4
        '
        Me.RadioButtonB4.AutoSize = True
        Me.RadioButtonB4.Location = New System.Drawing.Point(235, 25)
        Me.RadioButtonB4.Name = "RadioButtonB4"
        Me.RadioButtonB4.Size = New System.Drawing.Size(47, 17)
        Me.RadioButtonB4.TabIndex = 44
        Me.RadioButtonB4.TabStop = True
        Me.RadioButtonB4.Text = "TIFF"
        Me.RadioButtonB4.UseVisualStyleBackColor = True
        '
        'RadioButtonB3
        '
        Me.RadioButtonB3.AutoSize = True
        Me.RadioButtonB3.Location = New System.Drawing.Point(165, 25)
        Me.RadioButtonB3.Name = "RadioButtonB3"
        Me.RadioButtonB3.Size = New System.Drawing.Size(48, 17)
        Me.RadioButtonB3.TabIndex = 43
        Me.RadioButtonB3.TabStop = True
        Me.RadioButtonB3.Text = "PNG"
        Me.RadioButtonB3.UseVisualStyleBackColor = True
        '
        'RadioButtonB2
        '
        Me.RadioButtonB2.AutoSize = True
        Me.RadioButtonB2.Location = New System.Drawing.Point(95, 25)
        Me.RadioButtonB2.Name = "RadioButtonB2"
        Me.RadioButtonB2.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonB2.TabIndex = 42
        Me.RadioButtonB2.TabStop = True
        Me.RadioButtonB2.Text = "JPEG"
        Me.RadioButtonB2.UseVisualStyleBackColor = True
        '
        'RadioButtonB1
        '
        Me.RadioButtonB1.AutoSize = True
        Me.RadioButtonB1.Location = New System.Drawing.Point(25, 25)
        Me.RadioButtonB1.Name = "RadioButtonB1"
        Me.RadioButtonB1.Size = New System.Drawing.Size(48, 17)
        Me.RadioButtonB1.TabIndex = 41
        Me.RadioButtonB1.TabStop = True
        Me.RadioButtonB1.Text = "BMP"
        Me.RadioButtonB1.UseVisualStyleBackColor = True
        '
        'GroupBoxB2
        '
        Me.GroupBoxB2.Controls.Add(Me.DeskopButton2)
        Me.GroupBoxB2.Controls.Add(Me.SelectButtonB1)
        Me.GroupBoxB2.Controls.Add(Me.PathBoxB1)
        Me.GroupBoxB2.Controls.Add(Me.Label4)
        Me.GroupBoxB2.Location = New System.Drawing.Point(20, 715)
        Me.GroupBoxB2.Name = "GroupBoxB2"
        Me.GroupBoxB2.Size = New System.Drawing.Size(512, 90)
        Me.GroupBoxB2.TabIndex = 10
        Me.GroupBoxB2.TabStop = False
        Me.GroupBoxB2.Text = "Export file and default folder"
        Me.GroupBoxB2.Visible = False
        '
        'DeskopButton2
        '
        Me.DeskopButton2.Location = New System.Drawing.Point(90, 50)
        Me.DeskopButton2.Name = "DeskopButton2"
        Me.DeskopButton2.Size = New System.Drawing.Size(60, 23)
        Me.DeskopButton2.TabIndex = 46
        Me.DeskopButton2.Text = "Desktop"
        Me.DeskopButton2.UseVisualStyleBackColor = True
        '
        'SelectButtonB1
        '
        Me.SelectButtonB1.Location = New System.Drawing.Point(420, 50)
        Me.SelectButtonB1.Name = "SelectButtonB1"
        Me.SelectButtonB1.Size = New System.Drawing.Size(60, 23)
        Me.SelectButtonB1.TabIndex = 47
        Me.SelectButtonB1.Text = "Select"
        Me.SelectButtonB1.UseVisualStyleBackColor = True
        '
        'PathBoxB1
        '
        Me.PathBoxB1.Location = New System.Drawing.Point(90, 22)
        Me.PathBoxB1.Name = "PathBoxB1"
        Me.PathBoxB1.ReadOnly = True
        Me.PathBoxB1.Size = New System.Drawing.Size(390, 20)
        Me.PathBoxB1.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Folder path: "
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(574, 24)
        Me.MenuStrip1.TabIndex = 5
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
        'TimerO
        '
        Me.TimerO.Enabled = True
        Me.TimerO.Interval = 50
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(7, 385)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(560, 18)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Some changes may take effect after a restart"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TUndoT1
        '
        Me.TUndoT1.Enabled = True
        Me.TUndoT1.Interval = 250
        '
        'ValidH1
        '
        Me.ValidH1.Enabled = True
        Me.ValidH1.Interval = 3000
        '
        'Preferences1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(574, 455)
        Me.Controls.Add(Me.GroupBoxB2)
        Me.Controls.Add(Me.GroupBoxB1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Preferences1"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences1"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxB1.ResumeLayout(False)
        Me.GroupBoxB1.PerformLayout()
        Me.GroupBoxB2.ResumeLayout(False)
        Me.GroupBoxB2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OKButton1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox01 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SystemPath1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShowButton1 As System.Windows.Forms.Button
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
    Friend WithEvents CheckBox03 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox02 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OpenButton1 As System.Windows.Forms.Button
    Friend WithEvents PathBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxB1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonB1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxB2 As System.Windows.Forms.GroupBox
    Friend WithEvents SelectButtonB1 As System.Windows.Forms.Button
    Friend WithEvents PathBoxB1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimerO As System.Windows.Forms.Timer
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CheckBox07 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox06 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox05 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox04 As System.Windows.Forms.CheckBox
    Friend WithEvents DesktopButton1 As System.Windows.Forms.Button
    Friend WithEvents DeskopButton2 As System.Windows.Forms.Button
    Friend WithEvents RestartButton1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TUndoT1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox08 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents RoomBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DeafaultButton2 As System.Windows.Forms.Button
    Friend WithEvents RGBBoxC2 As System.Windows.Forms.TextBox
    Friend WithEvents ColorButton2a As System.Windows.Forms.Button
    Friend WithEvents ColorButton2b As System.Windows.Forms.Button
    Friend WithEvents DeafaultButton1 As System.Windows.Forms.Button
    Friend WithEvents RGBBoxC1 As System.Windows.Forms.TextBox
    Friend WithEvents ColorButton1a As System.Windows.Forms.Button
    Friend WithEvents ColorButton1b As System.Windows.Forms.Button
    Friend WithEvents HourBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HourBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ValidH1 As System.Windows.Forms.Timer
End Class
