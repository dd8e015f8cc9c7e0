' Runs a dialog that adds a named, colored room to Form1.ListView2. On load it disables Form1 and
' sets Form1.Form2Box1 to "1". On close it undoes both, copies this window's bounds into Form1's
' boxes and fades the window out. Polling timers keep the edit menus, the undo/redo menus and the
' OK button in step with the focused text box, the clipboard and whether the name is valid. A
' nested ComboBox subclass draws color names with swatches and keeps its drop-down on screen,
' while NameBoxF1 keeps its own undo history in an array tracked by two indexes.
Imports System.Runtime.InteropServices

Public Class Form2

    ''' <summary>
    ''' One snapshot of NameBoxF1: its text and its selection at the moment the text changed.
    ''' </summary>
    Private Structure UnDnZ1
        Dim uSellengthZ1 As Int64
        Dim uSelstartZ1 As Int64
        Dim uTextZ1 As String
    End Structure

    ''' <summary>
    ''' Undo history for NameBoxF1. Entry 0 is never written by TextChanged, so it keeps default
    ''' values: empty text and no selection.
    ''' </summary>
    Private UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' Highest valid index in UndoTableZ1. Entries above it are discarded redo steps.
    ''' </summary>
    Private UndoPossitionZ1 As Int64
    ''' <summary>
    ''' Index of the snapshot currently shown. It ranges from 0 to UndoPossitionZ1.
    ''' </summary>
    Private TextPossitionZ1 As Int64
    ''' <summary>
    ''' Set just before Undo/Redo assign NameBoxF1.Text, so that the TextChanged event this raises
    ''' is not recorded as a new edit. That handler clears it again.
    ''' </summary>
    Private TextchangeFlagZ1 As Boolean

    ''' <summary>
    ''' ComboBox that paints each item as a color swatch plus the item's name. It also repositions
    ''' its drop-down list so that it opens below itself and stays inside the union of all screens.
    ''' </summary>
    Private Class OwnerDrawComboBox
        Inherits ComboBox

        ''' <summary>
        ''' Ensures the list is positioned only once per opening. OnDropDown clears it, and the
        ''' first list-color message after that sets it.
        ''' </summary>
        Private listDropDown As Boolean = False

        <StructLayout(LayoutKind.Sequential)> _
        Public Structure RECT
            Dim left As Integer
            Dim top As Integer
            Dim right As Integer
            Dim bottom As Integer
        End Structure

        Public Declare Auto Function GetWindowRect Lib "user32.dll" Alias "GetWindowRect" ( _
         ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Integer

        <Flags()> _
        Public Enum SWP As UInteger
            SWP_NOACTIVATE = &H10
        End Enum

        Public Declare Auto Function SetWindowPos Lib "user32.dll" Alias "SetWindowPos" ( _
         ByVal hWnd As IntPtr, _
         ByVal hWndInsertAfter As IntPtr, _
         ByVal X As Integer, _
         ByVal Y As Integer, _
         ByVal cx As Integer, _
         ByVal cy As Integer, _
         ByVal uFlags As SWP) As Integer

        ''' <summary>
        ''' Intercepts the drop-down list's first color message and moves and resizes the list
        ''' window with SetWindowPos before normal processing continues. Simple-style combos have no
        ''' separate list, so they are skipped.
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            If Me.DropDownStyle <> ComboBoxStyle.Simple Then
                ' 308 = &H134 = WM_CTLCOLORLISTBOX; LParam holds the handle of the drop-down list.
                If m.Msg = 308 AndAlso Not listDropDown Then
                    ' Set before moving the window, so that further color messages during the same
                    ' drop-down do not reposition it again.
                    listDropDown = True

                    ' Get & calculate
                    Dim rc As RECT
                    GetWindowRect(m.LParam, rc)
                    Dim dropWidth As Integer = rc.right - rc.left
                    Dim dropHeight As Integer = rc.bottom - rc.top

                    ' Fix 1: Place the list directly below the combobox when
                    '  combobox.drawmode = owner-variable.
                    If Me.DrawMode = DrawMode.OwnerDrawVariable Then
                        ' Anchors the list top at the combobox's bottom edge in screen
                        ' coordinates, instead of where the system placed it.
                        rc.top = Me.RectangleToScreen(Me.ClientRectangle).Bottom

                        ' Fix 2: Take the list height from the drop-down settings.
                        If Me.DropDownHeight = 106 Then
                            ' 106 is ComboBox's default DropDownHeight. When it is unchanged, the
                            ' height comes from the item count limit instead. For example, 8 items
                            ' of height 15 give 8*15+2 = 122 pixels.
                            dropHeight = Me.MaxDropDownItems * Me.ItemHeight + 2
                        Else
                            dropHeight = Me.DropDownHeight
                        End If
                    End If

                    ' Fix 3: Move the drop-down so that it stays within the area
                    ' covered by all screens.
                    Dim outerBounds As Rectangle = GetAllScreenBounds()

                    ' Horizontal Fix
                    If (rc.left + dropWidth) > outerBounds.Right Then
                        ' Shifts the list left so that its right edge meets the outer bound. For
                        ' example, with the right bound at 1920, a width of 200 and a left of
                        ' 1800, the list would end at 2000, so left becomes 1720.
                        rc.left = outerBounds.Right - dropWidth
                    End If
                    If rc.left < outerBounds.Left Then
                        rc.left = outerBounds.Left
                    End If

                    ' Vertical Fix
                    If (rc.top + dropHeight) > outerBounds.Bottom Then
                        ' Not enough room below, so the list flips to sit directly above the
                        ' combobox. Its bottom touches the combobox's top edge.
                        rc.top = Me.RectangleToScreen(Me.ClientRectangle).Top - dropHeight
                    End If
                    If rc.top < outerBounds.Top Then
                        rc.top = outerBounds.Top
                    End If

                    ' Finally
                    SetWindowPos(m.LParam, IntPtr.Zero, rc.left, rc.top, dropWidth, dropHeight, SWP.SWP_NOACTIVATE)
                End If
            End If

            ' Always passes the message on, including the one that triggered repositioning.
            MyBase.WndProc(m)
        End Sub

        ''' <summary>
        ''' Re-arms the repositioning in WndProc each time the list opens.
        ''' </summary>
        Protected Overrides Sub OnDropDown(ByVal e As System.EventArgs)
            listDropDown = False
            MyBase.OnDropDown(e)
        End Sub

        ''' <summary>
        ''' Starts from an empty rectangle at the origin, so the result always contains point (0,0)
        ''' as well as every screen's bounds.
        ''' </summary>
        Private Function GetAllScreenBounds() As Rectangle
            ' Union of the bounds of all screens
            Dim r As New Rectangle(0, 0, 0, 0)

            For Each s As Screen In Screen.AllScreens
                r = Rectangle.Union(r, s.Bounds)
            Next

            Return r
        End Function

        ''' <summary>
        ''' Draws one item: a background that depends on the enabled and selected state, then an 8x8
        ''' swatch and the item text. Both are in the item's color, or in GrayText when disabled.
        ''' The base call at the end raises the DrawItem event, so any attached handler draws after
        ''' this.
        ''' </summary>
        Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
            ' Index -1 occurs when there is no item to draw, such as an empty edit portion.
            If e.Index = -1 Then
                Return
            End If

            ' Declare variables
            Dim itemText = Me.Items(e.Index).ToString
            Dim itemColor As Color = Color.FromName(itemText)

            ' Unknown names give a color with an alpha of 0; use ForeColor instead.
            If itemColor.A = 0 Then
                ' The swatch and text then take the control's foreground color. For example, an
                ' item named "Foo" draws in ForeColor.
                itemColor = ForeColor
            End If

            If Not Enabled Then
                ' Disabled: leave the background as it is
            ElseIf (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                ' Draw the selected item on the BackColor with a translucent layer of the item color.
                Using brush As New SolidBrush(Me.BackColor)
                    e.Graphics.FillRectangle(brush, e.Bounds)
                End Using

                ' Magic number is based on testing the difference of what looks good/best (did not use 127)
                Using semiTransBrush As New SolidBrush(Color.FromArgb(64, itemColor.R, itemColor.G, itemColor.B))
                    ' Alpha 64 of 255 gives the item color at about a quarter strength over the
                    ' back color.
                    e.Graphics.FillRectangle(semiTransBrush, e.Bounds)
                End Using
            Else
                Using brush As New SolidBrush(e.BackColor)
                    e.Graphics.FillRectangle(brush, e.Bounds)
                End Using
            End If

            ' Use StringFormat to vertically align the text to center
            Using sf As New StringFormat With {.LineAlignment = StringAlignment.Center}
                ' Prepare Rectangle for Color
                Dim colorRectangle As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 3, 8, 8)
                ' Prepare Rectangle for Text
                ' Offset text by 10 to leave room for the color rectangle.
                Dim stringRectangle As New Rectangle(e.Bounds.X + 10, e.Bounds.Y, e.Bounds.Width - 10, e.Bounds.Height)

                ' Prepare Brushes
                If Me.Enabled Then
                    ' Enabled
                    Using b As New SolidBrush(itemColor)
                        ' Draw
                        e.Graphics.FillRectangle(b, colorRectangle)
                        ' The swatch spans X+2 to X+10, so text starting at X+10 sits just right
                        ' of it.
                        e.Graphics.DrawString(itemText, e.Font, b, stringRectangle, sf)
                    End Using
                Else
                    ' Disabled
                    Using b As New SolidBrush(SystemColors.GrayText)
                        ' Draw
                        e.Graphics.FillRectangle(b, colorRectangle)
                        e.Graphics.DrawString(itemText, e.Font, b, stringRectangle, sf)
                    End Using
                End If
            End Using

            ' Only draws a rectangle when the item state includes focus.
            e.DrawFocusRectangle()

            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>
    ''' Makes this form act like a modal dialog over Form1. Form1 is disabled, this form stays on
    ''' top, and Form2Box1 holds "1" while it is open. FormClosed reverts these settings.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The Quit item stays disabled for this dialog. Cancel and closing the window are the
        ' exits.
        QuitToolStripMenuItem.Enabled = False
        Dim subTitle As String = "Adding room..."

        If subTitle = "" Then
            Me.Text = Form1.AppTitle
        Else
            Me.Text = subTitle
        End If

        Me.TopMost = True
        Form1.Enabled = False
        Form1.Form2Box1.Text = "1"
        ' Must run before the next line: setting SelectedIndex on an empty list would throw.
        ' Setting it raises SelectedIndexChanged, which fills ColorBox2 with the first color's
        ' RGB.
        LoadColors()
        ' Set first item to be Selected
        cmbboxClr.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs however the form closes, including via Cancel and after OK. It re-enables Form1, clears
    ''' the open flag, and stores this window's position and size as text in Form1's boxes.
    ''' </summary>
    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Enabled = True
        Form1.Form2Box1.Text = "0"
        Form1.Form2LBox1.Text = Left
        Form1.Form2TBox1.Text = Top
        Form1.Form2WBox1.Text = Width
        Form1.Form2HBox1.Text = Height
        ' Stops the fade-in timer so it cannot raise opacity during the fade-out below.
        TimerO.Enabled = False
        With Me
            Dim TNE As Integer = 0

            TNE = 100

            ' Fades out over 10 steps: opacity 1.0, 0.9, down to 0.1, with 5 ms and a repaint per
            ' step. After 0.1 the counter reaches 0 and the loop ends.
            Do
                .Opacity = TNE / 100

                .Refresh()
                System.Threading.Thread.Sleep(5)
                TNE = TNE - 10
            Loop Until TNE < 10
        End With
    End Sub

    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick

        ' Fade-in step. For example, starting at 0.25, three ticks reach 1.0 and the timer stops
        ' itself.
        Me.Opacity = Me.Opacity + 0.25

        If Me.Opacity >= 1 Then TimerO.Enabled = False

    End Sub

    ''' <summary>
    ''' The Cut/Copy/Paste/SelectAll handlers act on whichever text control has focus. RichTextBox
    ''' and TextBox are separate classes, so at most one branch runs. Each handler has a twin with
    ''' suffix 1 that does the same.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).Cut()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).Cut()
        End If

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).Copy()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).Copy()
        End If

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).Paste()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).Paste()
        End If

    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).SelectAll()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).SelectAll()
        End If

    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).Cut()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).Cut()
        End If

    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).Copy()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).Copy()
        End If

    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).Paste()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).Paste()
        End If

    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click

        If TypeOf ActiveControl Is RichTextBox Then
            DirectCast(ActiveControl, RichTextBox).SelectAll()
        End If
        If TypeOf ActiveControl Is TextBox Then
            DirectCast(ActiveControl, TextBox).SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Polled enable state for both sets of edit menu items. Copy needs a selection. Paste needs
    ''' clipboard text and a writable box. Select All needs at least one character. Any other
    ''' focused control disables all eight items.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick

        If TypeOf ActiveControl Is TextBox Then

            ' Copy and Cut need a selection. Cut and Paste also need a box
            ' that is not read-only.
            If DirectCast(ActiveControl, TextBox).SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True

                ' For a TextBox, Cut also needs the box to be writable. The RichTextBox branch
                ' below enables Cut on a selection alone.
                If DirectCast(ActiveControl, TextBox).ReadOnly = False Then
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

            ' Paste is allowed only for text on the clipboard, and only into a box that is not
            ' read-only.
            If Clipboard.ContainsText Then

                If DirectCast(ActiveControl, TextBox).ReadOnly = False Then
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

            If DirectCast(ActiveControl, TextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If

        ElseIf TypeOf ActiveControl Is RichTextBox Then


            If DirectCast(ActiveControl, RichTextBox).SelectionLength > 0 Then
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

            If Clipboard.ContainsText Then

                If DirectCast(ActiveControl, RichTextBox).ReadOnly = False Then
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

            If DirectCast(ActiveControl, RichTextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If

        Else

            ' Focus is on something other than a text box, for example the combo box or a button,
            ' so no edit command applies.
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

    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click
        ' Closing raises FormClosed, which re-enables Form1 and runs the fade-out.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills cmbboxClr with the names of Color's public shared properties, which are the named
    ''' colors. The first entry is then dropped.
    ''' </summary>
    Private Sub LoadColors()
        ' Get Properties of type Color
        Dim ColorProperties() As Reflection.PropertyInfo
        Dim colorType As Type = GetType(Color)

        ' Use Reflection to get Public Shared Property information.
        ColorProperties = colorType.GetProperties(Reflection.BindingFlags.DeclaredOnly Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public)

        ' Display the property name as the item string.
        Dim cp As Reflection.PropertyInfo
        ' Only names are stored. Drawing and SelectedIndexChanged rebuild each Color from its name
        ' with Color.FromName.
        For Each cp In ColorProperties
            cmbboxClr.Items.Add(cp.Name)      'Only the Name : Displays in the DropDownList
        Next

        ' Remove "TransParent" Item
        cmbboxClr.Items.RemoveAt(0)
    End Sub

    ''' <summary>
    ''' Draws one row of cmbboxClr: the name in black Arial 9 at the left, then a swatch starting
    ''' 120 pixels in. The swatch is inset 5 pixels top and bottom; for example, a 20-pixel row
    ''' gives a swatch 10 pixels high.
    ''' </summary>
    Private Sub cmbboxClr_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles cmbboxClr.DrawItem


        ' Get the Graphics object.
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = e.Bounds

        If e.Index >= 0 Then
            Dim s As String = CType(sender, ComboBox).Items(e.Index).ToString()
            Dim f As New Font("Arial", 9, FontStyle.Regular)
            Dim c As Color = Color.FromName(s)
            Dim b As Brush = New SolidBrush(c)

            g.DrawString(s, f, Brushes.Black, r.X, r.Top)
            ' Fill rectangle to display the color.
            g.FillRectangle(b, r.X + 120, r.Y + 5, r.Width - 20, r.Height - 10)
            ' The font and brush are created per row, so they are disposed here after each draw.
            f.Dispose() : b.Dispose()


        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen color as "R,G,B" into ColorBox2. For example, "Red" gives "255,0,0".
    ''' OkayButton1 stores this text in the room row.
    ''' </summary>
    Private Sub cmbboxClr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbboxClr.SelectedIndexChanged

        Dim test As String = cmbboxClr.SelectedItem.ToString
        Dim selColor As Color = Color.FromName(test)

        ColorBox2.Text = selColor.R.ToString + "," + selColor.G.ToString + "," + selColor.B.ToString

    End Sub

    ''' <summary>
    ''' Polled validation of the room name. OK is enabled only when all three checks pass. The name
    ''' needs at least 3 characters and not only spaces, it must not match any existing first-column
    ''' name in Form1.ListView2, ignoring case, and it must contain none of the characters
    ''' ValidChars rejects.
    ''' </summary>
    Private Sub ValidT1_Tick(sender As Object, e As EventArgs) Handles ValidT1.Tick

        Dim temptext As String
        Dim validName As Integer = 0
        Dim validSamename As Integer = 0
        Dim validSymbols As Integer = 0

        temptext = NameBoxF1.Text

        ' Len counts spaces, so "  a" passes the length test. "   " fails the second test because
        ' removing the spaces leaves an empty string.
        If Len(temptext) >= 3 And Replace(temptext, " ", "") <> "" Then

            validName = 1
            Dim validfind As Integer = 0
            Dim i As Integer

            For i = 0 To Form1.ListView2.Items.Count - 1
                ' Case-insensitive match. For example, "Kitchen" collides with an existing
                ' "kitchen" and shows the duplicate warning label.
                If Form1.ListView2.Items(i).SubItems(0).Text.ToLower = temptext.ToLower Then
                    validfind += 1
                    Exit For
                End If
            Next

            If validfind = 0 Then
                validSamename = 1
                ToolStripStatusLabel1.Visible = False
            Else
                validSamename = 0
                ToolStripStatusLabel1.Visible = True
            End If

            If ValidChars(temptext) = True Then
                validSymbols = 1
                ToolStripStatusLabel2.Visible = False
            Else
                validSymbols = 0
                ToolStripStatusLabel2.Visible = True
            End If

        Else

            ' For a too-short or blank name, both warning labels are hidden. Only the OK button's
            ' state reflects the failure.
            validName = 0
            ToolStripStatusLabel1.Visible = False
            ToolStripStatusLabel2.Visible = False
        End If

        If validName = 1 And validSamename = 1 And validSymbols = 1 Then
            OkayButton1.Enabled = True
        Else
            OkayButton1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds a row to Form1.ListView2. The row holds the name, an id of "R" plus GetTSecs, the RGB
    ''' text, and five "0" columns. It then calls Form1's RoomsSave, RoomsLoad and RoomRead in that
    ''' order, so they see the new row, and closes the dialog.
    ''' </summary>
    Private Sub OkayButton1_Click(sender As Object, e As EventArgs) Handles OkayButton1.Click

        'Adds name and clr to the room list
        Dim lst As ListViewItem
        ' Add items to the Listview
        lst = Form1.ListView2.Items.Add(NameBoxF1.Text)
        lst.SubItems.Add("R" + GetTSecs())
        lst.SubItems.Add(ColorBox2.Text)
        lst.SubItems.Add("0")
        lst.SubItems.Add("0")
        lst.SubItems.Add("0")
        lst.SubItems.Add("0")
        lst.SubItems.Add("0")
        lst = Nothing

        Form1.RoomsSave()
        Form1.RoomsLoad()
        Form1.RoomRead()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns False if the text contains a comma, period, slash, backslash, single quote or double
    ''' quote. For example, "A.B" gives False and "Room 1" gives True.
    ''' </summary>
    Public Function ValidChars(t As String) As Boolean
        Dim str = New Char() {","c, "."c, "/"c, "\"c, "'"c, """"c}

        If t.IndexOfAny(str) >= 0 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Packs a color's red, green and blue bytes into a three-element array in that order.
    ''' </summary>
    Private Function GetRGBColor(ByVal myColor As Color) As Integer()
        Return New Integer() {myColor.R, myColor.G, myColor.B}
    End Function

    ''' <summary>
    ''' Builds an id string from the current year, month, day, hour, minute and second, each without
    ''' zero padding. It appends a suffix taken from the tick count, masked to be non-negative.
    ''' </summary>
    Public Function GetTSecs() As String

        Dim stemp As String

        Dim TickCount As Int64
        TickCount = Environment.TickCount And Integer.MaxValue
        Dim mTime As DateTime = DateTime.Now

        ' A tick count under 100 is written after a "0": for example, 7 gives "07". Otherwise only
        ' the last three digits are kept: for example, 123456 gives "456".
        If TickCount < 100 Then
            stemp = mTime.Year & mTime.Month & mTime.Day & mTime.Hour & mTime.Minute & mTime.Second & "0" & TickCount
        Else
            stemp = mTime.Year & mTime.Month & mTime.Day & mTime.Hour & mTime.Minute & mTime.Second & Microsoft.VisualBasic.Right(TickCount, 3)
        End If

        Return stemp

    End Function

    ''' <summary>
    ''' Steps back one snapshot and restores its text and selection. At index 0 there is nothing
    ''' earlier, so nothing happens.
    ''' </summary>
    Private Sub UndoZ1()

        If TextPossitionZ1 <> 0 Then

            ' Must be set before Text is assigned, so that the TextChanged event this triggers
            ' does not record a new snapshot.
            TextchangeFlagZ1 = True
            TextPossitionZ1 -= 1

            NameBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            NameBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            NameBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            NameBoxF1.ScrollToCaret()

        End If

    End Sub

    ''' <summary>
    ''' Steps forward one snapshot while entries remain up to UndoPossitionZ1, which marks the last
    ''' recorded edit.
    ''' </summary>
    Private Sub RedoZ1()

        If TextPossitionZ1 < UndoPossitionZ1 Then

            TextchangeFlagZ1 = True
            TextPossitionZ1 += 1
            NameBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            NameBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            NameBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            NameBoxF1.ScrollToCaret()

        End If

    End Sub

    ''' <summary>
    ''' Records each user edit as a new snapshot. For example, typing "a" then "b" stores "a" at 1
    ''' and "ab" at 2, with both indexes at 2. Undo then shows "a" at index 1, and Redo returns to
    ''' 2.
    ''' </summary>
    Private Sub NameBoxF1_TextChanged(sender As Object, e As EventArgs) Handles NameBoxF1.TextChanged

        If TextchangeFlagZ1 = False Then

            TextPossitionZ1 += 1
            ' Resizes the array to end at the new index. After an Undo this drops later snapshots,
            ' so a fresh edit discards the redo steps.
            ReDim Preserve UndoTableZ1(TextPossitionZ1)
            UndoPossitionZ1 = TextPossitionZ1

            UndoTableZ1(TextPossitionZ1).uSellengthZ1 = NameBoxF1.SelectionLength
            UndoTableZ1(TextPossitionZ1).uSelstartZ1 = NameBoxF1.SelectionStart
            UndoTableZ1(TextPossitionZ1).uTextZ1 = NameBoxF1.Text

        Else

            ' The change came from Undo/Redo. The flag is cleared so that the next user edit is
            ' recorded again.
            TextchangeFlagZ1 = False

        End If

    End Sub

    ''' <summary>
    ''' Polls the undo/redo menu state for both menu sets. Undo needs a focused, non-empty NameBoxF1
    ''' and an allocated history. Redo needs a focused box and a position below UndoPossitionZ1.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TUndoT1.Tick
        Dim selcountZ1 As Integer

        ' Before the first edit UndoTableZ1 is Nothing, so Count throws. The Catch then leaves
        ' both Undo items disabled.
        Try
            selcountZ1 = 0
            If NameBoxF1.Focused = True Then
                If NameBoxF1.Text <> "" Then


                    If UndoTableZ1.Count >= 1 Then

                        Me.UndoToolStripMenuItem.Enabled = True
                        Me.UndoToolStripMenuItem1.Enabled = True
                        selcountZ1 = selcountZ1 + 1

                    End If

                End If

            End If
            If selcountZ1 = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If
        Catch ex As Exception
            UndoToolStripMenuItem.Enabled = False

            UndoToolStripMenuItem1.Enabled = False

        End Try

        selcountZ1 = 0
        ' Redo is checked separately and outside the Try. It only compares the two indexes, so it
        ' does not touch the array.
        If NameBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then

                Me.RedoToolStripMenuItem.Enabled = True
                Me.RedoToolStripMenuItem1.Enabled = True

                selcountZ1 = selcountZ1 + 1

            End If

        End If
        If selcountZ1 = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The Undo/Redo menu items, and their twins with suffix 1, only act while NameBoxF1 has focus,
    ''' because the history belongs to that box alone.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click

        If (NameBoxF1.Focused = True) Then

            UndoZ1()

        End If

    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click

        If (NameBoxF1.Focused = True) Then

            RedoZ1()

        End If

    End Sub

    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click

        If (NameBoxF1.Focused = True) Then

            UndoZ1()

        End If

    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click

        If (NameBoxF1.Focused = True) Then

            RedoZ1()

        End If

    End Sub

End Class
