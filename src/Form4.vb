''' <summary>
''' Runs the window for entering a new customer and inserting that customer into the Customers table
''' through Form1's shared OleDb connection. While the window is open it disables Form1, and it
''' reports its open state and final bounds back through text boxes on Form1. Tick handlers poll the
''' focused control and the field values to switch the edit items, the undo and redo items, the
''' card-number item and OkayButton1 on or off. Each of fourteen text boxes keeps its own snapshot
''' list. The box's TextChanged handler appends to that list, its UndoZn and RedoZn methods walk it,
''' and a flag keeps their own Text assignments from being recorded. Editing the number re-arms a
''' one-shot duplicate lookup, and OkayButton1 stays disabled until that lookup finds no matching
''' cNumber.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' Starts True, so OkayButton1 stays disabled until ValidC1_Tick has queried the database and
    ''' found no row with the typed number. NumberBoxF1a_TextChanged sets it back to True on every
    ''' edit of the number.
    ''' </summary>
    Dim IsDuplicate As Boolean = True
    ''' <summary>
    ''' One undo snapshot of NumberBoxF1: the text, plus the selection start and length to restore
    ''' with it. The fourteen UnDnZn structures are identical, and each belongs to exactly one box.
    ''' </summary>
    Private Structure UnDnZ1
        Dim uSellengthZ1 As Long
        Dim uSelstartZ1 As Long
        Dim uTextZ1 As String
    End Structure
    ''' <summary>
    ''' Snapshot list for NumberBoxF1. It stays Nothing until the first TextChanged. Index 0 is
    ''' never written by the handler, so undoing down to 0 loads the default entry and leaves an
    ''' empty box with the caret at the start.
    ''' </summary>
    Private UndoTableZ1() As UnDnZ1
    ''' <summary>
    ''' TextPossitionZ1 is the index of the snapshot currently shown, and UndoPossitionZ1 is the
    ''' highest index redo may reach. Both start at 0, and after every handler, UndoZ1 or RedoZ1
    ''' call TextPossitionZ1 is never above UndoPossitionZ1.
    ''' </summary>
    Private UndoPossitionZ1, TextPossitionZ1 As Long
    ''' <summary>
    ''' Set by UndoZ1 and RedoZ1 just before they assign Text. The TextChanged raised by that
    ''' assignment then clears the flag instead of recording a new snapshot.
    ''' </summary>
    Private TextchangeFlagZ1 As Boolean
    ''' <summary>
    ''' Snapshot type for PhoneBoxF1. UndoTableZ2, the two Z2 positions and TextchangeFlagZ2 follow
    ''' the same rules as the Z1 set.
    ''' </summary>
    Private Structure UnDnZ2
        Dim uSellengthZ2 As Long
        Dim uSelstartZ2 As Long
        Dim uTextZ2 As String
    End Structure
    ''' <summary>
    ''' History of PhoneBoxF1. It is allocated on the first change, and index 0 stays the empty
    ''' default.
    ''' </summary>
    Private UndoTableZ2() As UnDnZ2
    Private UndoPossitionZ2, TextPossitionZ2 As Long
    Private TextchangeFlagZ2 As Boolean
    ''' <summary>
    ''' Snapshot type for NameBoxF1, used with UndoTableZ3, the Z3 positions and TextchangeFlagZ3
    ''' exactly as the Z1 set is used.
    ''' </summary>
    Private Structure UnDnZ3
        Dim uSellengthZ3 As Long
        Dim uSelstartZ3 As Long
        Dim uTextZ3 As String
    End Structure
    Private UndoTableZ3() As UnDnZ3
    Private UndoPossitionZ3, TextPossitionZ3 As Long
    Private TextchangeFlagZ3 As Boolean
    ''' <summary>
    ''' Snapshot type for NameBoxF2. The Z4 table, positions and flag below behave like their Z1
    ''' counterparts.
    ''' </summary>
    Private Structure UnDnZ4
        Dim uSellengthZ4 As Long
        Dim uSelstartZ4 As Long
        Dim uTextZ4 As String
    End Structure
    Private UndoTableZ4() As UnDnZ4
    Private UndoPossitionZ4, TextPossitionZ4 As Long
    Private TextchangeFlagZ4 As Boolean
    ''' <summary>
    ''' Snapshot type for AddressBoxF1. The Z5 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ5
        Dim uSellengthZ5 As Long
        Dim uSelstartZ5 As Long
        Dim uTextZ5 As String
    End Structure
    Private UndoTableZ5() As UnDnZ5
    Private UndoPossitionZ5, TextPossitionZ5 As Long
    Private TextchangeFlagZ5 As Boolean
    ''' <summary>
    ''' Snapshot type for AddressBoxF2. The Z6 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ6
        Dim uSellengthZ6 As Long
        Dim uSelstartZ6 As Long
        Dim uTextZ6 As String
    End Structure
    Private UndoTableZ6() As UnDnZ6
    Private UndoPossitionZ6, TextPossitionZ6 As Long
    Private TextchangeFlagZ6 As Boolean
    ''' <summary>
    ''' Snapshot type for CityBoxF1. The Z7 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ7
        Dim uSellengthZ7 As Long
        Dim uSelstartZ7 As Long
        Dim uTextZ7 As String
    End Structure
    Private UndoTableZ7() As UnDnZ7
    Private UndoPossitionZ7, TextPossitionZ7 As Long
    Private TextchangeFlagZ7 As Boolean
    ''' <summary>
    ''' Snapshot type for ProvinceBoxF1. The Z8 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ8
        Dim uSellengthZ8 As Long
        Dim uSelstartZ8 As Long
        Dim uTextZ8 As String
    End Structure
    Private UndoTableZ8() As UnDnZ8
    Private UndoPossitionZ8, TextPossitionZ8 As Long
    Private TextchangeFlagZ8 As Boolean
    ''' <summary>
    ''' Snapshot type for NotesBoxF1. The Z9 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ9
        Dim uSellengthZ9 As Long
        Dim uSelstartZ9 As Long
        Dim uTextZ9 As String
    End Structure
    Private UndoTableZ9() As UnDnZ9
    Private UndoPossitionZ9, TextPossitionZ9 As Long
    Private TextchangeFlagZ9 As Boolean
    ''' <summary>
    ''' Snapshot type for CardBoxF1, the first of the four card-number groups. The Z10 fields follow
    ''' the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ10
        Dim uSellengthZ10 As Long
        Dim uSelstartZ10 As Long
        Dim uTextZ10 As String
    End Structure
    Private UndoTableZ10() As UnDnZ10
    Private UndoPossitionZ10, TextPossitionZ10 As Long
    Private TextchangeFlagZ10 As Boolean
    ''' <summary>
    ''' Snapshot type for NotesBoxF2. The Z11 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ11
        Dim uSellengthZ11 As Long
        Dim uSelstartZ11 As Long
        Dim uTextZ11 As String
    End Structure
    Private UndoTableZ11() As UnDnZ11
    Private UndoPossitionZ11, TextPossitionZ11 As Long
    Private TextchangeFlagZ11 As Boolean
    ''' <summary>
    ''' Snapshot type for CardBoxF2, the second card group. The Z12 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ12
        Dim uSellengthZ12 As Long
        Dim uSelstartZ12 As Long
        Dim uTextZ12 As String
    End Structure
    Private UndoTableZ12() As UnDnZ12
    Private UndoPossitionZ12, TextPossitionZ12 As Long
    Private TextchangeFlagZ12 As Boolean
    ''' <summary>
    ''' Snapshot type for CardBoxF3, the third card group. The Z13 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ13
        Dim uSellengthZ13 As Long
        Dim uSelstartZ13 As Long
        Dim uTextZ13 As String
    End Structure
    Private UndoTableZ13() As UnDnZ13
    Private UndoPossitionZ13, TextPossitionZ13 As Long
    Private TextchangeFlagZ13 As Boolean
    ''' <summary>
    ''' Snapshot type for CardBoxF4, the fourth card group. The Z14 fields follow the Z1 rules.
    ''' </summary>
    Private Structure UnDnZ14
        Dim uSellengthZ14 As Long
        Dim uSelstartZ14 As Long
        Dim uTextZ14 As String
    End Structure
    Private UndoTableZ14() As UnDnZ14
    Private UndoPossitionZ14, TextPossitionZ14 As Long
    Private TextchangeFlagZ14 As Boolean
    ''' <summary>
    ''' Makes this window TopMost and disables Form1, so all input comes here until Form4_FormClosed
    ''' enables Form1 again. Form1.Form4Box1 holds "1" while this window is open and "0" after it
    ''' closes.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Quit stays disabled for the whole life of this window; nothing in this form turns it
        ' back on.
        QuitToolStripMenuItem.Enabled = False
        Dim TTitle As String
        TTitle = "Creating customer record..."
        If TTitle = "" Then
            Me.Text = Form1.AppTitle
        Else
            Me.Text = TTitle
        End If
        TopMost = True
        Form1.Enabled = False
        Form1.Form4Box1.Text = "1"
    End Sub
    ''' <summary>
    ''' Runs for every close, whether from CancelButton1, a successful insert in OkayButton1_Click
    ''' or any other close. It hands control back to Form1, stores Left, Top, Width and Height as
    ''' text in Form1's four boxes, and then fades the window out.
    ''' </summary>
    Private Sub Form4_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Form1.Enabled = True
        Form1.Form4Box1.Text = "0"
        Form1.Form4LBox1.Text = Me.Left
        Form1.Form4TBox1.Text = Me.Top
        Form1.Form4WBox1.Text = Me.Width
        Form1.Form4HBox1.Text = Me.Height
        ' TimerO is stopped first, so a pending fade-in tick cannot raise Opacity while the loop
        ' below lowers it.
        TimerO.Enabled = False
        Dim Count As Integer
        ' Ten steps: Opacity goes 1.0, 0.9 and so on down to 0.1, with a Refresh and a 5 ms sleep
        ' after each step. The fade therefore holds the UI thread for at least about 50 ms.
        For Count = 100 To 10 Step -10
            Opacity = Count / 100
            Refresh()
            System.Threading.Thread.Sleep(5)
        Next
    End Sub
    ''' <summary>
    ''' Fade-in. Each tick adds 0.25, so from 0 the form reaches 0.25, 0.5, 0.75 and then 1.0, and
    ''' that fourth tick stops the timer.
    ''' </summary>
    Private Sub TimerO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerO.Tick
        Opacity = Opacity + 0.25
        If Opacity >= 1 Then TimerO.Enabled = False
    End Sub
    ''' <summary>
    ''' Both edit menus act on whichever control is active. RichTextBox and TextBox are separate
    ''' classes, so at most one of the two lines matches, and for any other control the click does
    ''' nothing. The Dim and the call after the colon both belong to the single-line If.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.Cut()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.Cut()
    End Sub
    ''' <summary>
    ''' Same dispatch as the Cut handler. Copy leaves the text unchanged, so no undo snapshot is
    ''' recorded.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.Copy()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.Copy()
    End Sub
    ''' <summary>
    ''' Paste goes through the control's own Paste. In any of the fourteen tracked boxes the
    ''' resulting TextChanged records an undo snapshot, just as typed input does.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.Paste()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.Paste()
    End Sub
    ''' <summary>
    ''' Selecting all does not change Text, so no snapshot results. Timer0_Tick then sees the
    ''' selection and enables Copy and Cut.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.SelectAll()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.SelectAll()
    End Sub
    ''' <summary>
    ''' Twins of the four handlers above for the second menu, the items whose names end in 1.
    ''' Timer0_Tick always switches each item together with its twin, so both sets must keep the
    ''' same behaviour.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.Cut()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.Cut()
    End Sub
    ''' <summary>
    ''' Copy for the second menu, with the same active-control dispatch.
    ''' </summary>
    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.Copy()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.Copy()
    End Sub
    ''' <summary>
    ''' Paste for the second menu. It records undo snapshots in the tracked boxes like the first
    ''' menu's Paste.
    ''' </summary>
    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.Paste()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.Paste()
    End Sub
    ''' <summary>
    ''' Select All for the second menu.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf ActiveControl Is RichTextBox Then Dim MyCurrentControl3 As RichTextBox = ActiveControl : MyCurrentControl3.SelectAll()
        If TypeOf ActiveControl Is TextBox Then Dim MyCurrentControl4 As TextBox = ActiveControl : MyCurrentControl4.SelectAll()
    End Sub
    ''' <summary>
    ''' Polls the active control and sets the enabled state of all eight edit items, each together
    ''' with its twin in the other menu. A TextBox is checked first and then a RichTextBox. Any
    ''' other active control, or none, turns all eight off.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        If TypeOf ActiveControl Is TextBox Then
            Dim MyCurrentControl2 As TextBox = ActiveControl
            ' Copy and Cut need a selection; with none they stay disabled.
            If MyCurrentControl2.SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                ' Cut also removes text, so a ReadOnly TextBox with a selection allows only Copy.
                If MyCurrentControl2.ReadOnly = False Then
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
            ' Paste needs text on the clipboard and a writable box. Clipboard.ContainsText is
            ' queried again on every tick, so copying elsewhere shows up at the next tick.
            If Clipboard.ContainsText() = True Then
                If MyCurrentControl2.ReadOnly = False Then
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
            ' Select All is offered whenever the box holds at least one character, even if all of
            ' it is already selected.
            If MyCurrentControl2.TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If

        ElseIf TypeOf ActiveControl Is RichTextBox Then
            Dim MyCurrentControl1 As RichTextBox = ActiveControl
            ' For a RichTextBox, Cut follows the selection alone; ReadOnly is consulted only for
            ' Paste in this branch.
            If MyCurrentControl1.SelectionLength > 0 Then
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
            If Clipboard.ContainsText() = True Then
                If MyCurrentControl1.ReadOnly = False Then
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
            If MyCurrentControl1.TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        Else
            ' No text control is active, for example when a button or combo box has focus, so
            ' every edit item in both menus is off.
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
    '   MANAGE CONTEXT MENU 
    Private Sub MenuItems1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItems1.Tick
        ' Offers Get Card Number only while all four card boxes hold exactly four characters and
        ' NumberBoxF1 has focus. With "1234", "5678", "9012" and "3456" typed and the caret in
        ' NumberBoxF1, the item is enabled. If any group holds three or five characters, or focus
        ' is elsewhere, it is disabled.
        If Len(CardBoxF1.Text) = 4 And Len(CardBoxF2.Text) = 4 And Len(CardBoxF3.Text) = 4 And Len(CardBoxF4.Text) = 4 Then
            If NumberBoxF1.Focused = True Then
                GetCardNumberToolStripMenuItem.Enabled = True
            Else
                GetCardNumberToolStripMenuItem.Enabled = False
            End If
        Else
            GetCardNumberToolStripMenuItem.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Steps NumberBoxF1 back one snapshot and does nothing at position 0. The flag is set before
    ''' Text is assigned, because that assignment raises NumberBoxF1_TextChanged, which must clear
    ''' the flag rather than append. Example: after typing "A" and then "AB" the table holds 1="A"
    ''' and 2="AB", with both positions at 2. UndoZ1 moves to 1 and shows "A" with its saved
    ''' selection, leaving UndoPossitionZ1 at 2 for redo.
    ''' </summary>
    Private Sub UndoZ1()
        If TextPossitionZ1 <> 0 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 - 1
            NumberBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            ' The saved selection is applied after Text, so it is the last thing set, and
            ' ScrollToCaret then brings the restored caret into view.
            NumberBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            NumberBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            NumberBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Moves forward one snapshot while TextPossitionZ1 is below UndoPossitionZ1, using the same
    ''' flag handshake as UndoZ1. Continuing the example, position 1 of 2 becomes 2 and "AB" shows
    ''' again; a second RedoZ1 then does nothing.
    ''' </summary>
    Private Sub RedoZ1()
        If TextPossitionZ1 < UndoPossitionZ1 Then
            TextchangeFlagZ1 = True
            TextPossitionZ1 = TextPossitionZ1 + 1
            NumberBoxF1.Text = UndoTableZ1(TextPossitionZ1).uTextZ1
            NumberBoxF1.SelectionStart = UndoTableZ1(TextPossitionZ1).uSelstartZ1
            NumberBoxF1.SelectionLength = UndoTableZ1(TextPossitionZ1).uSellengthZ1
            NumberBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records a snapshot for each change not caused by UndoZ1 or RedoZ1. The new entry goes right
    ''' after the current position and the table is cut to end there, which drops any redo entries
    ''' past it. Example: undo from 2 to 1, then type "AC"; entry 2 becomes "AC" with
    ''' UndoPossitionZ1 = 2, so "AB" can no longer be redone.
    ''' </summary>
    Private Sub NumberBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles NumberBoxF1.TextChanged
        If TextchangeFlagZ1 = False Then
            TextPossitionZ1 = TextPossitionZ1 + 1
            ' ReDim Preserve keeps indexes 0 through TextPossitionZ1. It allocates the array on
            ' the first change and trims it after an undo, and it copies the array every time, so
            ' each edit costs more as the history grows.
            ReDim Preserve UndoTableZ1(TextPossitionZ1)
            UndoPossitionZ1 = TextPossitionZ1
            UndoTableZ1(TextPossitionZ1).uSellengthZ1 = NumberBoxF1.SelectionLength
            UndoTableZ1(TextPossitionZ1).uSelstartZ1 = NumberBoxF1.SelectionStart
            UndoTableZ1(TextPossitionZ1).uTextZ1 = NumberBoxF1.Text
        Else : TextchangeFlagZ1 = False
        End If
    End Sub
    ''' <summary>
    ''' UndoZ2, RedoZ2 and PhoneBoxF1_TextChanged repeat the Z1 scheme for PhoneBoxF1 with their own
    ''' table, positions and flag. Any change to the scheme has to be repeated in all fourteen sets.
    ''' </summary>
    Private Sub UndoZ2()
        If TextPossitionZ2 <> 0 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 - 1
            PhoneBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
            PhoneBoxF1.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            PhoneBoxF1.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            PhoneBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for PhoneBoxF1, allowed only while TextPossitionZ2 is below UndoPossitionZ2.
    ''' </summary>
    Private Sub RedoZ2()
        If TextPossitionZ2 < UndoPossitionZ2 Then
            TextchangeFlagZ2 = True
            TextPossitionZ2 = TextPossitionZ2 + 1
            PhoneBoxF1.Text = UndoTableZ2(TextPossitionZ2).uTextZ2
            PhoneBoxF1.SelectionStart = UndoTableZ2(TextPossitionZ2).uSelstartZ2
            PhoneBoxF1.SelectionLength = UndoTableZ2(TextPossitionZ2).uSellengthZ2
            PhoneBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records PhoneBoxF1 edits into UndoTableZ2 and skips exactly the one change raised by UndoZ2
    ''' or RedoZ2.
    ''' </summary>
    Private Sub PhoneBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles PhoneBoxF1.TextChanged
        If TextchangeFlagZ2 = False Then
            TextPossitionZ2 = TextPossitionZ2 + 1
            ReDim Preserve UndoTableZ2(TextPossitionZ2)
            UndoPossitionZ2 = TextPossitionZ2
            UndoTableZ2(TextPossitionZ2).uSellengthZ2 = PhoneBoxF1.SelectionLength
            UndoTableZ2(TextPossitionZ2).uSelstartZ2 = PhoneBoxF1.SelectionStart
            UndoTableZ2(TextPossitionZ2).uTextZ2 = PhoneBoxF1.Text
        Else : TextchangeFlagZ2 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for NameBoxF1 over UndoTableZ3; at position 0 it does nothing.
    ''' </summary>
    Private Sub UndoZ3()
        If TextPossitionZ3 <> 0 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 - 1
            NameBoxF1.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
            NameBoxF1.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            NameBoxF1.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            NameBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for NameBoxF1 while TextPossitionZ3 is below UndoPossitionZ3.
    ''' </summary>
    Private Sub RedoZ3()
        If TextPossitionZ3 < UndoPossitionZ3 Then
            TextchangeFlagZ3 = True
            TextPossitionZ3 = TextPossitionZ3 + 1
            NameBoxF1.Text = UndoTableZ3(TextPossitionZ3).uTextZ3
            NameBoxF1.SelectionStart = UndoTableZ3(TextPossitionZ3).uSelstartZ3
            NameBoxF1.SelectionLength = UndoTableZ3(TextPossitionZ3).uSellengthZ3
            NameBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Appends NameBoxF1 snapshots and drops any redo entries past the new position.
    ''' </summary>
    Private Sub NameBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles NameBoxF1.TextChanged
        If TextchangeFlagZ3 = False Then
            TextPossitionZ3 = TextPossitionZ3 + 1
            ReDim Preserve UndoTableZ3(TextPossitionZ3)
            UndoPossitionZ3 = TextPossitionZ3
            UndoTableZ3(TextPossitionZ3).uSellengthZ3 = NameBoxF1.SelectionLength
            UndoTableZ3(TextPossitionZ3).uSelstartZ3 = NameBoxF1.SelectionStart
            UndoTableZ3(TextPossitionZ3).uTextZ3 = NameBoxF1.Text
        Else : TextchangeFlagZ3 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for NameBoxF2 over UndoTableZ4, with the same flag handshake as UndoZ1.
    ''' </summary>
    Private Sub UndoZ4()
        If TextPossitionZ4 <> 0 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 - 1
            NameBoxF2.Text = UndoTableZ4(TextPossitionZ4).uTextZ4
            NameBoxF2.SelectionStart = UndoTableZ4(TextPossitionZ4).uSelstartZ4
            NameBoxF2.SelectionLength = UndoTableZ4(TextPossitionZ4).uSellengthZ4
            NameBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for NameBoxF2 while entries remain above TextPossitionZ4.
    ''' </summary>
    Private Sub RedoZ4()
        If TextPossitionZ4 < UndoPossitionZ4 Then
            TextchangeFlagZ4 = True
            TextPossitionZ4 = TextPossitionZ4 + 1
            NameBoxF2.Text = UndoTableZ4(TextPossitionZ4).uTextZ4
            NameBoxF2.SelectionStart = UndoTableZ4(TextPossitionZ4).uSelstartZ4
            NameBoxF2.SelectionLength = UndoTableZ4(TextPossitionZ4).uSellengthZ4
            NameBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Appends NameBoxF2 snapshots unless TextchangeFlagZ4 marks the change as an undo or redo.
    ''' </summary>
    Private Sub NameBoxF2_TextChanged(sender As System.Object, e As System.EventArgs) Handles NameBoxF2.TextChanged
        If TextchangeFlagZ4 = False Then
            TextPossitionZ4 = TextPossitionZ4 + 1
            ReDim Preserve UndoTableZ4(TextPossitionZ4)
            UndoPossitionZ4 = TextPossitionZ4
            UndoTableZ4(TextPossitionZ4).uSellengthZ4 = NameBoxF2.SelectionLength
            UndoTableZ4(TextPossitionZ4).uSelstartZ4 = NameBoxF2.SelectionStart
            UndoTableZ4(TextPossitionZ4).uTextZ4 = NameBoxF2.Text
        Else : TextchangeFlagZ4 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for AddressBoxF1 over UndoTableZ5.
    ''' </summary>
    Private Sub UndoZ5()
        If TextPossitionZ5 <> 0 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 - 1
            AddressBoxF1.Text = UndoTableZ5(TextPossitionZ5).uTextZ5
            AddressBoxF1.SelectionStart = UndoTableZ5(TextPossitionZ5).uSelstartZ5
            AddressBoxF1.SelectionLength = UndoTableZ5(TextPossitionZ5).uSellengthZ5
            AddressBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for AddressBoxF1 while TextPossitionZ5 is below UndoPossitionZ5.
    ''' </summary>
    Private Sub RedoZ5()
        If TextPossitionZ5 < UndoPossitionZ5 Then
            TextchangeFlagZ5 = True
            TextPossitionZ5 = TextPossitionZ5 + 1
            AddressBoxF1.Text = UndoTableZ5(TextPossitionZ5).uTextZ5
            AddressBoxF1.SelectionStart = UndoTableZ5(TextPossitionZ5).uSelstartZ5
            AddressBoxF1.SelectionLength = UndoTableZ5(TextPossitionZ5).uSellengthZ5
            AddressBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records AddressBoxF1 edits, resetting UndoPossitionZ5 to the new entry.
    ''' </summary>
    Private Sub AddressBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles AddressBoxF1.TextChanged
        If TextchangeFlagZ5 = False Then
            TextPossitionZ5 = TextPossitionZ5 + 1
            ReDim Preserve UndoTableZ5(TextPossitionZ5)
            UndoPossitionZ5 = TextPossitionZ5
            UndoTableZ5(TextPossitionZ5).uSellengthZ5 = AddressBoxF1.SelectionLength
            UndoTableZ5(TextPossitionZ5).uSelstartZ5 = AddressBoxF1.SelectionStart
            UndoTableZ5(TextPossitionZ5).uTextZ5 = AddressBoxF1.Text
        Else : TextchangeFlagZ5 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for AddressBoxF2 over UndoTableZ6.
    ''' </summary>
    Private Sub UndoZ6()
        If TextPossitionZ6 <> 0 Then
            TextchangeFlagZ6 = True
            TextPossitionZ6 = TextPossitionZ6 - 1
            AddressBoxF2.Text = UndoTableZ6(TextPossitionZ6).uTextZ6
            AddressBoxF2.SelectionStart = UndoTableZ6(TextPossitionZ6).uSelstartZ6
            AddressBoxF2.SelectionLength = UndoTableZ6(TextPossitionZ6).uSellengthZ6
            AddressBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for AddressBoxF2 while TextPossitionZ6 is below UndoPossitionZ6.
    ''' </summary>
    Private Sub RedoZ6()
        If TextPossitionZ6 < UndoPossitionZ6 Then
            TextchangeFlagZ6 = True
            TextPossitionZ6 = TextPossitionZ6 + 1
            AddressBoxF2.Text = UndoTableZ6(TextPossitionZ6).uTextZ6
            AddressBoxF2.SelectionStart = UndoTableZ6(TextPossitionZ6).uSelstartZ6
            AddressBoxF2.SelectionLength = UndoTableZ6(TextPossitionZ6).uSellengthZ6
            AddressBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records AddressBoxF2 edits into UndoTableZ6.
    ''' </summary>
    Private Sub AddressBoxF2_TextChanged(sender As System.Object, e As System.EventArgs) Handles AddressBoxF2.TextChanged
        If TextchangeFlagZ6 = False Then
            TextPossitionZ6 = TextPossitionZ6 + 1
            ReDim Preserve UndoTableZ6(TextPossitionZ6)
            UndoPossitionZ6 = TextPossitionZ6
            UndoTableZ6(TextPossitionZ6).uSellengthZ6 = AddressBoxF2.SelectionLength
            UndoTableZ6(TextPossitionZ6).uSelstartZ6 = AddressBoxF2.SelectionStart
            UndoTableZ6(TextPossitionZ6).uTextZ6 = AddressBoxF2.Text
        Else : TextchangeFlagZ6 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for CityBoxF1 over UndoTableZ7.
    ''' </summary>
    Private Sub UndoZ7()
        If TextPossitionZ7 <> 0 Then
            TextchangeFlagZ7 = True
            TextPossitionZ7 = TextPossitionZ7 - 1
            CityBoxF1.Text = UndoTableZ7(TextPossitionZ7).uTextZ7
            CityBoxF1.SelectionStart = UndoTableZ7(TextPossitionZ7).uSelstartZ7
            CityBoxF1.SelectionLength = UndoTableZ7(TextPossitionZ7).uSellengthZ7
            CityBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for CityBoxF1 while TextPossitionZ7 is below UndoPossitionZ7.
    ''' </summary>
    Private Sub RedoZ7()
        If TextPossitionZ7 < UndoPossitionZ7 Then
            TextchangeFlagZ7 = True
            TextPossitionZ7 = TextPossitionZ7 + 1
            CityBoxF1.Text = UndoTableZ7(TextPossitionZ7).uTextZ7
            CityBoxF1.SelectionStart = UndoTableZ7(TextPossitionZ7).uSelstartZ7
            CityBoxF1.SelectionLength = UndoTableZ7(TextPossitionZ7).uSellengthZ7
            CityBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records CityBoxF1 edits into UndoTableZ7.
    ''' </summary>
    Private Sub CityBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles CityBoxF1.TextChanged
        If TextchangeFlagZ7 = False Then
            TextPossitionZ7 = TextPossitionZ7 + 1
            ReDim Preserve UndoTableZ7(TextPossitionZ7)
            UndoPossitionZ7 = TextPossitionZ7
            UndoTableZ7(TextPossitionZ7).uSellengthZ7 = CityBoxF1.SelectionLength
            UndoTableZ7(TextPossitionZ7).uSelstartZ7 = CityBoxF1.SelectionStart
            UndoTableZ7(TextPossitionZ7).uTextZ7 = CityBoxF1.Text
        Else : TextchangeFlagZ7 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for ProvinceBoxF1 over UndoTableZ8.
    ''' </summary>
    Private Sub UndoZ8()
        If TextPossitionZ8 <> 0 Then
            TextchangeFlagZ8 = True
            TextPossitionZ8 = TextPossitionZ8 - 1
            ProvinceBoxF1.Text = UndoTableZ8(TextPossitionZ8).uTextZ8
            ProvinceBoxF1.SelectionStart = UndoTableZ8(TextPossitionZ8).uSelstartZ8
            ProvinceBoxF1.SelectionLength = UndoTableZ8(TextPossitionZ8).uSellengthZ8
            ProvinceBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for ProvinceBoxF1 while TextPossitionZ8 is below UndoPossitionZ8.
    ''' </summary>
    Private Sub RedoZ8()
        If TextPossitionZ8 < UndoPossitionZ8 Then
            TextchangeFlagZ8 = True
            TextPossitionZ8 = TextPossitionZ8 + 1
            ProvinceBoxF1.Text = UndoTableZ8(TextPossitionZ8).uTextZ8
            ProvinceBoxF1.SelectionStart = UndoTableZ8(TextPossitionZ8).uSelstartZ8
            ProvinceBoxF1.SelectionLength = UndoTableZ8(TextPossitionZ8).uSellengthZ8
            ProvinceBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records ProvinceBoxF1 edits into UndoTableZ8.
    ''' </summary>
    Private Sub ProvinceBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles ProvinceBoxF1.TextChanged
        If TextchangeFlagZ8 = False Then
            TextPossitionZ8 = TextPossitionZ8 + 1
            ReDim Preserve UndoTableZ8(TextPossitionZ8)
            UndoPossitionZ8 = TextPossitionZ8
            UndoTableZ8(TextPossitionZ8).uSellengthZ8 = ProvinceBoxF1.SelectionLength
            UndoTableZ8(TextPossitionZ8).uSelstartZ8 = ProvinceBoxF1.SelectionStart
            UndoTableZ8(TextPossitionZ8).uTextZ8 = ProvinceBoxF1.Text
        Else : TextchangeFlagZ8 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for NotesBoxF1 over UndoTableZ9. Each snapshot holds the whole text, so long notes make
    ''' every entry large.
    ''' </summary>
    Private Sub UndoZ9()
        If TextPossitionZ9 <> 0 Then
            TextchangeFlagZ9 = True
            TextPossitionZ9 = TextPossitionZ9 - 1
            NotesBoxF1.Text = UndoTableZ9(TextPossitionZ9).uTextZ9
            NotesBoxF1.SelectionStart = UndoTableZ9(TextPossitionZ9).uSelstartZ9
            NotesBoxF1.SelectionLength = UndoTableZ9(TextPossitionZ9).uSellengthZ9
            NotesBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for NotesBoxF1 while TextPossitionZ9 is below UndoPossitionZ9.
    ''' </summary>
    Private Sub RedoZ9()
        If TextPossitionZ9 < UndoPossitionZ9 Then
            TextchangeFlagZ9 = True
            TextPossitionZ9 = TextPossitionZ9 + 1
            NotesBoxF1.Text = UndoTableZ9(TextPossitionZ9).uTextZ9
            NotesBoxF1.SelectionStart = UndoTableZ9(TextPossitionZ9).uSelstartZ9
            NotesBoxF1.SelectionLength = UndoTableZ9(TextPossitionZ9).uSellengthZ9
            NotesBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records NotesBoxF1 edits into UndoTableZ9, one full copy of the text per change.
    ''' </summary>
    Private Sub NotesBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles NotesBoxF1.TextChanged
        If TextchangeFlagZ9 = False Then
            TextPossitionZ9 = TextPossitionZ9 + 1
            ReDim Preserve UndoTableZ9(TextPossitionZ9)
            UndoPossitionZ9 = TextPossitionZ9
            UndoTableZ9(TextPossitionZ9).uSellengthZ9 = NotesBoxF1.SelectionLength
            UndoTableZ9(TextPossitionZ9).uSelstartZ9 = NotesBoxF1.SelectionStart
            UndoTableZ9(TextPossitionZ9).uTextZ9 = NotesBoxF1.Text
        Else : TextchangeFlagZ9 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for CardBoxF1 over UndoTableZ10.
    ''' </summary>
    Private Sub UndoZ10()
        If TextPossitionZ10 <> 0 Then
            TextchangeFlagZ10 = True
            TextPossitionZ10 = TextPossitionZ10 - 1
            CardBoxF1.Text = UndoTableZ10(TextPossitionZ10).uTextZ10
            CardBoxF1.SelectionStart = UndoTableZ10(TextPossitionZ10).uSelstartZ10
            CardBoxF1.SelectionLength = UndoTableZ10(TextPossitionZ10).uSellengthZ10
            CardBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for CardBoxF1 while TextPossitionZ10 is below UndoPossitionZ10.
    ''' </summary>
    Private Sub RedoZ10()
        If TextPossitionZ10 < UndoPossitionZ10 Then
            TextchangeFlagZ10 = True
            TextPossitionZ10 = TextPossitionZ10 + 1
            CardBoxF1.Text = UndoTableZ10(TextPossitionZ10).uTextZ10
            CardBoxF1.SelectionStart = UndoTableZ10(TextPossitionZ10).uSelstartZ10
            CardBoxF1.SelectionLength = UndoTableZ10(TextPossitionZ10).uSellengthZ10
            CardBoxF1.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records CardBoxF1 edits. This box is also read by MenuItems1_Tick,
    ''' GetCardNumberToolStripMenuItem_Click and the insert in OkayButton1_Click.
    ''' </summary>
    Private Sub CardBoxF1_TextChanged(sender As System.Object, e As System.EventArgs) Handles CardBoxF1.TextChanged
        If TextchangeFlagZ10 = False Then
            TextPossitionZ10 = TextPossitionZ10 + 1
            ReDim Preserve UndoTableZ10(TextPossitionZ10)
            UndoPossitionZ10 = TextPossitionZ10
            UndoTableZ10(TextPossitionZ10).uSellengthZ10 = CardBoxF1.SelectionLength
            UndoTableZ10(TextPossitionZ10).uSelstartZ10 = CardBoxF1.SelectionStart
            UndoTableZ10(TextPossitionZ10).uTextZ10 = CardBoxF1.Text
        Else : TextchangeFlagZ10 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for NotesBoxF2 over UndoTableZ11.
    ''' </summary>
    Private Sub UndoZ11()
        If TextPossitionZ11 <> 0 Then
            TextchangeFlagZ11 = True
            TextPossitionZ11 = TextPossitionZ11 - 1
            NotesBoxF2.Text = UndoTableZ11(TextPossitionZ11).uTextZ11
            NotesBoxF2.SelectionStart = UndoTableZ11(TextPossitionZ11).uSelstartZ11
            NotesBoxF2.SelectionLength = UndoTableZ11(TextPossitionZ11).uSellengthZ11
            NotesBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for NotesBoxF2 while TextPossitionZ11 is below UndoPossitionZ11.
    ''' </summary>
    Private Sub RedoZ11()
        If TextPossitionZ11 < UndoPossitionZ11 Then
            TextchangeFlagZ11 = True
            TextPossitionZ11 = TextPossitionZ11 + 1
            NotesBoxF2.Text = UndoTableZ11(TextPossitionZ11).uTextZ11
            NotesBoxF2.SelectionStart = UndoTableZ11(TextPossitionZ11).uSelstartZ11
            NotesBoxF2.SelectionLength = UndoTableZ11(TextPossitionZ11).uSellengthZ11
            NotesBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records NotesBoxF2 edits into UndoTableZ11.
    ''' </summary>
    Private Sub NotesBoxF2_TextChanged(sender As System.Object, e As System.EventArgs) Handles NotesBoxF2.TextChanged
        If TextchangeFlagZ11 = False Then
            TextPossitionZ11 = TextPossitionZ11 + 1
            ReDim Preserve UndoTableZ11(TextPossitionZ11)
            UndoPossitionZ11 = TextPossitionZ11
            UndoTableZ11(TextPossitionZ11).uSellengthZ11 = NotesBoxF2.SelectionLength
            UndoTableZ11(TextPossitionZ11).uSelstartZ11 = NotesBoxF2.SelectionStart
            UndoTableZ11(TextPossitionZ11).uTextZ11 = NotesBoxF2.Text
        Else : TextchangeFlagZ11 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for CardBoxF2 over UndoTableZ12.
    ''' </summary>
    Private Sub UndoZ12()
        If TextPossitionZ12 <> 0 Then
            TextchangeFlagZ12 = True
            TextPossitionZ12 = TextPossitionZ12 - 1
            CardBoxF2.Text = UndoTableZ12(TextPossitionZ12).uTextZ12
            CardBoxF2.SelectionStart = UndoTableZ12(TextPossitionZ12).uSelstartZ12
            CardBoxF2.SelectionLength = UndoTableZ12(TextPossitionZ12).uSellengthZ12
            CardBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for CardBoxF2 while TextPossitionZ12 is below UndoPossitionZ12.
    ''' </summary>
    Private Sub RedoZ12()
        If TextPossitionZ12 < UndoPossitionZ12 Then
            TextchangeFlagZ12 = True
            TextPossitionZ12 = TextPossitionZ12 + 1
            CardBoxF2.Text = UndoTableZ12(TextPossitionZ12).uTextZ12
            CardBoxF2.SelectionStart = UndoTableZ12(TextPossitionZ12).uSelstartZ12
            CardBoxF2.SelectionLength = UndoTableZ12(TextPossitionZ12).uSellengthZ12
            CardBoxF2.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records CardBoxF2 edits into UndoTableZ12.
    ''' </summary>
    Private Sub CardBoxF2_TextChanged(sender As System.Object, e As System.EventArgs) Handles CardBoxF2.TextChanged
        If TextchangeFlagZ12 = False Then
            TextPossitionZ12 = TextPossitionZ12 + 1
            ReDim Preserve UndoTableZ12(TextPossitionZ12)
            UndoPossitionZ12 = TextPossitionZ12
            UndoTableZ12(TextPossitionZ12).uSellengthZ12 = CardBoxF2.SelectionLength
            UndoTableZ12(TextPossitionZ12).uSelstartZ12 = CardBoxF2.SelectionStart
            UndoTableZ12(TextPossitionZ12).uTextZ12 = CardBoxF2.Text
        Else : TextchangeFlagZ12 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for CardBoxF3 over UndoTableZ13.
    ''' </summary>
    Private Sub UndoZ13()
        If TextPossitionZ13 <> 0 Then
            TextchangeFlagZ13 = True
            TextPossitionZ13 = TextPossitionZ13 - 1
            CardBoxF3.Text = UndoTableZ13(TextPossitionZ13).uTextZ13
            CardBoxF3.SelectionStart = UndoTableZ13(TextPossitionZ13).uSelstartZ13
            CardBoxF3.SelectionLength = UndoTableZ13(TextPossitionZ13).uSellengthZ13
            CardBoxF3.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for CardBoxF3 while TextPossitionZ13 is below UndoPossitionZ13.
    ''' </summary>
    Private Sub RedoZ13()
        If TextPossitionZ13 < UndoPossitionZ13 Then
            TextchangeFlagZ13 = True
            TextPossitionZ13 = TextPossitionZ13 + 1
            CardBoxF3.Text = UndoTableZ13(TextPossitionZ13).uTextZ13
            CardBoxF3.SelectionStart = UndoTableZ13(TextPossitionZ13).uSelstartZ13
            CardBoxF3.SelectionLength = UndoTableZ13(TextPossitionZ13).uSellengthZ13
            CardBoxF3.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records CardBoxF3 edits into UndoTableZ13.
    ''' </summary>
    Private Sub CardBoxF3_TextChanged(sender As System.Object, e As System.EventArgs) Handles CardBoxF3.TextChanged
        If TextchangeFlagZ13 = False Then
            TextPossitionZ13 = TextPossitionZ13 + 1
            ReDim Preserve UndoTableZ13(TextPossitionZ13)
            UndoPossitionZ13 = TextPossitionZ13
            UndoTableZ13(TextPossitionZ13).uSellengthZ13 = CardBoxF3.SelectionLength
            UndoTableZ13(TextPossitionZ13).uSelstartZ13 = CardBoxF3.SelectionStart
            UndoTableZ13(TextPossitionZ13).uTextZ13 = CardBoxF3.Text
        Else : TextchangeFlagZ13 = False
        End If
    End Sub
    ''' <summary>
    ''' Undo for CardBoxF4 over UndoTableZ14.
    ''' </summary>
    Private Sub UndoZ14()
        If TextPossitionZ14 <> 0 Then
            TextchangeFlagZ14 = True
            TextPossitionZ14 = TextPossitionZ14 - 1
            CardBoxF4.Text = UndoTableZ14(TextPossitionZ14).uTextZ14
            CardBoxF4.SelectionStart = UndoTableZ14(TextPossitionZ14).uSelstartZ14
            CardBoxF4.SelectionLength = UndoTableZ14(TextPossitionZ14).uSellengthZ14
            CardBoxF4.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Redo for CardBoxF4 while TextPossitionZ14 is below UndoPossitionZ14.
    ''' </summary>
    Private Sub RedoZ14()
        If TextPossitionZ14 < UndoPossitionZ14 Then
            TextchangeFlagZ14 = True
            TextPossitionZ14 = TextPossitionZ14 + 1
            CardBoxF4.Text = UndoTableZ14(TextPossitionZ14).uTextZ14
            CardBoxF4.SelectionStart = UndoTableZ14(TextPossitionZ14).uSelstartZ14
            CardBoxF4.SelectionLength = UndoTableZ14(TextPossitionZ14).uSellengthZ14
            CardBoxF4.ScrollToCaret()
        End If
    End Sub
    ''' <summary>
    ''' Records CardBoxF4 edits into UndoTableZ14.
    ''' </summary>
    Private Sub CardBoxF4_TextChanged(sender As System.Object, e As System.EventArgs) Handles CardBoxF4.TextChanged
        If TextchangeFlagZ14 = False Then
            TextPossitionZ14 = TextPossitionZ14 + 1
            ReDim Preserve UndoTableZ14(TextPossitionZ14)
            UndoPossitionZ14 = TextPossitionZ14
            UndoTableZ14(TextPossitionZ14).uSellengthZ14 = CardBoxF4.SelectionLength
            UndoTableZ14(TextPossitionZ14).uSelstartZ14 = CardBoxF4.SelectionStart
            UndoTableZ14(TextPossitionZ14).uTextZ14 = CardBoxF4.Text
        Else : TextchangeFlagZ14 = False
        End If
    End Sub
    ''' <summary>
    ''' Polls focus to set Undo and Redo in both menus. Undo is offered when the focused tracked box
    ''' has text and its table holds at least one entry. Redo is offered when that box's
    ''' TextPossition is below its UndoPossition. Only one ElseIf branch can run, so UnDnZ and
    ''' RtUnDnZ end at 0 or 1, and 0 turns the pair off.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick
        Try
            Dim UnDnZ As Integer
            UnDnZ = 0
            If NumberBoxF1.Focused = True Then
                ' Undo availability follows the text and the table, not TextPossitionZ1. When the
                ' position is already 0 the item can still be on, and UndoZ1 then simply does
                ' nothing.
                If NumberBoxF1.Text <> "" Then
                    ' Count on a table that is still Nothing, because the box has had no
                    ' TextChanged yet, throws. The Catch below then turns Undo off for this tick.
                    If UndoTableZ1.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf PhoneBoxF1.Focused = True Then
                If PhoneBoxF1.Text <> "" Then
                    If UndoTableZ2.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf NameBoxF1.Focused = True Then
                If NameBoxF1.Text <> "" Then
                    If UndoTableZ3.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf NameBoxF2.Focused = True Then
                If NameBoxF2.Text <> "" Then
                    If UndoTableZ4.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf AddressBoxF1.Focused = True Then
                If AddressBoxF1.Text <> "" Then
                    If UndoTableZ5.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf AddressBoxF2.Focused = True Then
                If AddressBoxF2.Text <> "" Then
                    If UndoTableZ6.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf CityBoxF1.Focused = True Then
                If CityBoxF1.Text <> "" Then
                    If UndoTableZ7.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf ProvinceBoxF1.Focused = True Then
                If ProvinceBoxF1.Text <> "" Then
                    If UndoTableZ8.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf NotesBoxF1.Focused = True Then
                If NotesBoxF1.Text <> "" Then
                    If UndoTableZ9.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf CardBoxF1.Focused = True Then
                If CardBoxF1.Text <> "" Then
                    If UndoTableZ10.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf NotesBoxF2.Focused = True Then
                If NotesBoxF2.Text <> "" Then
                    If UndoTableZ11.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf CardBoxF2.Focused = True Then
                If CardBoxF2.Text <> "" Then
                    If UndoTableZ12.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf CardBoxF3.Focused = True Then
                If CardBoxF3.Text <> "" Then
                    If UndoTableZ13.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            ElseIf CardBoxF4.Focused = True Then
                If CardBoxF4.Text <> "" Then
                    If UndoTableZ14.Count >= 1 Then
                        UndoToolStripMenuItem.Enabled = True
                        UndoToolStripMenuItem1.Enabled = True
                        UnDnZ = UnDnZ + 1
                    End If
                End If
            End If
            ' Nothing enabled Undo above: no tracked box has focus, or the focused one is empty.
            If UnDnZ = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If
        Catch ex As Exception
            ' Any exception in the checks above, such as Count on an unallocated table, leaves
            ' both Undo items off instead of escaping from the tick.
            UndoToolStripMenuItem.Enabled = False
            UndoToolStripMenuItem1.Enabled = False
        End Try
        ' Redo needs no Try, because it compares only the Long positions, which exist from the
        ' start.
        Dim RtUnDnZ As Integer
        RtUnDnZ = 0
        If NumberBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf PhoneBoxF1.Focused = True Then
            If TextPossitionZ2 < UndoPossitionZ2 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf NameBoxF1.Focused = True Then
            If TextPossitionZ3 < UndoPossitionZ3 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf NameBoxF2.Focused = True Then
            If TextPossitionZ4 < UndoPossitionZ4 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf AddressBoxF1.Focused = True Then
            If TextPossitionZ5 < UndoPossitionZ5 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf AddressBoxF2.Focused = True Then
            If TextPossitionZ6 < UndoPossitionZ6 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf CityBoxF1.Focused = True Then
            If TextPossitionZ7 < UndoPossitionZ7 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf ProvinceBoxF1.Focused = True Then
            If TextPossitionZ8 < UndoPossitionZ8 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf NotesBoxF1.Focused = True Then
            If TextPossitionZ9 < UndoPossitionZ9 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf CardBoxF1.Focused = True Then
            If TextPossitionZ10 < UndoPossitionZ10 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf NotesBoxF2.Focused = True Then
            If TextPossitionZ11 < UndoPossitionZ11 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf CardBoxF2.Focused = True Then
            If TextPossitionZ12 < UndoPossitionZ12 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf CardBoxF3.Focused = True Then
            If TextPossitionZ13 < UndoPossitionZ13 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        ElseIf CardBoxF4.Focused = True Then
            If TextPossitionZ14 < UndoPossitionZ14 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                RtUnDnZ = RtUnDnZ + 1
            End If
        End If
        ' Same rule as for Undo: unless a focused tracked box has entries left to redo, both Redo
        ' items are off.
        If RtUnDnZ = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Routes Undo to the method of whichever tracked box has focus, checked in the same order as
    ''' TUndoT1_Tick. With no tracked box focused, the click does nothing.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        If NumberBoxF1.Focused = True Then
            UndoZ1()
        ElseIf PhoneBoxF1.Focused = True Then
            UndoZ2()
        ElseIf NameBoxF1.Focused = True Then
            UndoZ3()
        ElseIf NameBoxF2.Focused = True Then
            UndoZ4()
        ElseIf AddressBoxF1.Focused = True Then
            UndoZ5()
        ElseIf AddressBoxF2.Focused = True Then
            UndoZ6()
        ElseIf CityBoxF1.Focused = True Then
            UndoZ7()
        ElseIf ProvinceBoxF1.Focused = True Then
            UndoZ8()
        ElseIf NotesBoxF1.Focused = True Then
            UndoZ9()
        ElseIf CardBoxF1.Focused = True Then
            UndoZ10()
        ElseIf NotesBoxF2.Focused = True Then
            UndoZ11()
        ElseIf CardBoxF2.Focused = True Then
            UndoZ12()
        ElseIf CardBoxF3.Focused = True Then
            UndoZ13()
        ElseIf CardBoxF4.Focused = True Then
            UndoZ14()
        End If
    End Sub
    ''' <summary>
    ''' Routes Redo the same way. It can only move forward after an undo, since every recorded edit
    ''' sets UndoPossition equal to TextPossition.
    ''' </summary>
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If NumberBoxF1.Focused = True Then
            RedoZ1()
        ElseIf PhoneBoxF1.Focused = True Then
            RedoZ2()
        ElseIf NameBoxF1.Focused = True Then
            RedoZ3()
        ElseIf NameBoxF2.Focused = True Then
            RedoZ4()
        ElseIf AddressBoxF1.Focused = True Then
            RedoZ5()
        ElseIf AddressBoxF2.Focused = True Then
            RedoZ6()
        ElseIf CityBoxF1.Focused = True Then
            RedoZ7()
        ElseIf ProvinceBoxF1.Focused = True Then
            RedoZ8()
        ElseIf NotesBoxF1.Focused = True Then
            RedoZ9()
        ElseIf CardBoxF1.Focused = True Then
            RedoZ10()
        ElseIf NotesBoxF2.Focused = True Then
            RedoZ11()
        ElseIf CardBoxF2.Focused = True Then
            RedoZ12()
        ElseIf CardBoxF3.Focused = True Then
            RedoZ13()
        ElseIf CardBoxF4.Focused = True Then
            RedoZ14()
        End If
    End Sub

    ''' <summary>
    ''' Context-menu twin of UndoToolStripMenuItem_Click, with the same focus order and the same
    ''' methods.
    ''' </summary>
    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        If NumberBoxF1.Focused = True Then
            UndoZ1()
        ElseIf PhoneBoxF1.Focused = True Then
            UndoZ2()
        ElseIf NameBoxF1.Focused = True Then
            UndoZ3()
        ElseIf NameBoxF2.Focused = True Then
            UndoZ4()
        ElseIf AddressBoxF1.Focused = True Then
            UndoZ5()
        ElseIf AddressBoxF2.Focused = True Then
            UndoZ6()
        ElseIf CityBoxF1.Focused = True Then
            UndoZ7()
        ElseIf ProvinceBoxF1.Focused = True Then
            UndoZ8()
        ElseIf NotesBoxF1.Focused = True Then
            UndoZ9()
        ElseIf CardBoxF1.Focused = True Then
            UndoZ10()
        ElseIf NotesBoxF2.Focused = True Then
            UndoZ11()
        ElseIf CardBoxF2.Focused = True Then
            UndoZ12()
        ElseIf CardBoxF3.Focused = True Then
            UndoZ13()
        ElseIf CardBoxF4.Focused = True Then
            UndoZ14()
        End If
    End Sub
    ''' <summary>
    ''' Context-menu twin of RedoToolStripMenuItem_Click.
    ''' </summary>
    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        If NumberBoxF1.Focused = True Then
            RedoZ1()
        ElseIf PhoneBoxF1.Focused = True Then
            RedoZ2()
        ElseIf NameBoxF1.Focused = True Then
            RedoZ3()
        ElseIf NameBoxF2.Focused = True Then
            RedoZ4()
        ElseIf AddressBoxF1.Focused = True Then
            RedoZ5()
        ElseIf AddressBoxF2.Focused = True Then
            RedoZ6()
        ElseIf CityBoxF1.Focused = True Then
            RedoZ7()
        ElseIf ProvinceBoxF1.Focused = True Then
            RedoZ8()
        ElseIf NotesBoxF1.Focused = True Then
            RedoZ9()
        ElseIf CardBoxF1.Focused = True Then
            RedoZ10()
        ElseIf NotesBoxF2.Focused = True Then
            RedoZ11()
        ElseIf CardBoxF2.Focused = True Then
            RedoZ12()
        ElseIf CardBoxF3.Focused = True Then
            RedoZ13()
        ElseIf CardBoxF4.Focused = True Then
            RedoZ14()
        End If
    End Sub

    Private Sub GetCardNumberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GetCardNumberToolStripMenuItem.Click
        ' Copies the four card groups into NumberBoxF1 without separators, so "1234", "5678",
        ' "9012" and "3456" give "1234567890123456". Each assignment that changes the text runs
        ' both TextChanged handlers of NumberBoxF1, which records undo snapshots and restarts the
        ' duplicate lookup.
        NumberBoxF1.Text = ""
        NumberBoxF1.Text = CardBoxF1.Text & CardBoxF2.Text & CardBoxF3.Text & CardBoxF4.Text
    End Sub
    ''' <summary>
    ''' This is a second handler on the same event as NumberBoxF1_TextChanged, and both run on every
    ''' change. This one counts the number as a duplicate and re-arms the duplicate lookup, which
    ''' then runs on ValidC1's next tick (interval 1000 ms).
    ''' </summary>
    Private Sub NumberBoxF1a_TextChanged(sender As System.Object, e As System.EventArgs) Handles NumberBoxF1.TextChanged
        IsDuplicate = True
        ValidC1.Enabled = True
    End Sub
    ''' <summary>
    ''' Looks up the typed customer number in Customers and sets IsDuplicate and the warning label
    ''' from the row count. With an empty box it does nothing and the timer keeps running, so
    ''' IsDuplicate stays True. Create stays disabled in that case anyway, because
    ''' ValidT1_Tick requires a number.
    ''' </summary>
    Private Sub ValidC1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidC1.Tick
        If Len(NumberBoxF1.Text) >= 1 Then
            Dim Tnumb As String
            Tnumb = NumberBoxF1.Text
            Dim Mds As DataSet, LastI As Integer, Dlead3 As OleDb.OleDbDataAdapter
            Mds = New DataSet
            ' The number is passed as a positional OleDb parameter, so quotes or other characters
            ' in it reach the comparison as data, not as SQL text.
            Dlead3 = New OleDb.OleDbDataAdapter("Select cNumber From Customers WHERE cNumber = ?", Form1.MyConnection)
            Dlead3.SelectCommand.Parameters.AddWithValue("?", Tnumb)
            Dlead3.Fill(Mds, "Customers")
            ' Only a zero count is treated as new; one match or several give the same result and
            ' show ToolStripStatusLabel2.
            LastI = Mds.Tables("Customers").Rows.Count
            If LastI = 0 Then
                ToolStripStatusLabel2.Visible = False
                IsDuplicate = False
            Else
                ToolStripStatusLabel2.Visible = True
                IsDuplicate = True
            End If
            ' Stopping the timer makes the lookup run once per edit, and NumberBoxF1a_TextChanged
            ' starts it again.
            ValidC1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Recomputes on every tick whether OkayButton1 may be used. Four checks each give 1 for pass
    ''' or 0 for fail, and all four must pass.
    ''' </summary>
    Private Sub ValidT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidT1.Tick
        Dim ValidC As Integer
        ' A country passes when an item other than the first is selected, or when the box is
        ' empty. Any non-empty text while SelectedIndex is 0 or -1 fails.
        If CountryCombo1.SelectedIndex >= 1 Then
            ValidC = 1
        ElseIf CountryCombo1.Text = "" Then
            ValidC = 1
        Else
            ValidC = 0
        End If

        Dim ValidD As Integer
        ' Same rule for the card type in CardCombo1: index 0, or text with no index at or above 1,
        ' fails unless the box is empty.
        If CardCombo1.SelectedIndex >= 1 Then
            ValidD = 1
        ElseIf CardCombo1.Text = "" Then
            ValidD = 1
        Else
            ValidD = 0
        End If

        Dim ValidN1 As Integer
        ' The number must contain at least one character other than a space, so "   " becomes ""
        ' after Replace and fails. ToolStripStatusLabel1 is shown whenever the number fails and
        ' hidden when it passes.
        If Len(NumberBoxF1.Text) >= 1 Then
            If Replace(NumberBoxF1.Text, " ", "") <> "" Then
                ValidN1 = 1
                ToolStripStatusLabel1.Visible = False
            Else
                ValidN1 = 0
                ToolStripStatusLabel1.Visible = True
            End If
        Else
            ValidN1 = 0
            ToolStripStatusLabel1.Visible = True
        End If

        Dim ValidDuplicate As Integer
        ' Uses the result of the last ValidC1_Tick. Until that lookup has run for the current
        ' text, IsDuplicate is True and this check fails.
        If IsDuplicate = False Then : ValidDuplicate = 1 : Else : ValidDuplicate = 0 : End If

        ' Example: a country at index 2, an empty card type, the number "A17" and a finished
        ' lookup with no match give 1, 1, 1, 1, which enables OkayButton1. Choosing country index
        ' 0 instead disables it again on the next tick.
        If ValidC = 1 And ValidD = 1 And ValidN1 = 1 And ValidDuplicate = 1 Then
            OkayButton1.Enabled = True
        Else : OkayButton1.Enabled = False
        End If
    End Sub

    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click
        ' Closing runs Form4_FormClosed, which enables Form1 again; nothing is written to the
        ' database.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns False when t contains any of six characters (comma, period, slash, backslash,
    ''' apostrophe or double quote) and True otherwise, including for an empty string. New Char(5)
    ''' declares an upper bound of 5, hence six slots. For example "it's" gives False and "Main St
    ''' 5" gives True. A Nothing argument makes IndexOfAny throw.
    ''' </summary>
    Function ValidChars(ByVal t As String) As Boolean
        Dim InvalidChars As Char() = New Char(5) {","c, "."c, "/"c, "\"c, "'"c, """"c}
        If t.IndexOfAny(InvalidChars) >= 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds a digit string from the current local time and the tick counter. Year, month, day,
    ''' hour, minute and second are appended as plain numbers without zero padding, so the length of
    ''' that part varies, and a short tick suffix follows.
    ''' </summary>
    Function GetTSecs() As String
        Dim TmpStr As String
        Dim tcount As Long
        Dim d1 As Date
        ' Masking with Integer.MaxValue clears the sign bit, so tcount is never negative, even
        ' after TickCount wraps around.
        tcount = Environment.TickCount And Integer.MaxValue
        d1 = System.DateTime.Now

        ' Below 100 the count gets a single "0" in front, so 7 gives "07" and 42 gives "042". From
        ' 100 on, the last three digits are used, so 123456 gives "456" and 250 gives "250". The
        ' suffix is therefore two or three characters long.
        If tcount < 100 Then
            TmpStr = d1.Year & d1.Month & d1.Day & d1.Hour & d1.Minute & d1.Second & "0" & tcount
        Else
            TmpStr = d1.Year & d1.Month & d1.Day & d1.Hour & d1.Minute & d1.Second & Strings.Right(tcount, 3)
        End If
        Return TmpStr

    End Function
    '   CREATE THE NEW CUSTOMER RECORD...
    Private Sub OkayButton1_Click(sender As System.Object, e As System.EventArgs) Handles OkayButton1.Click
        ' Only a successful insert closes this window and signals Form1. After an error message
        ' the typed data stays for another try.
        Try

            Dim cmd As OleDb.OleDbCommand = Nothing
            ' OleDb binds "?" placeholders by position, not by name. The 29 AddWithValue calls
            ' below must therefore stay in the same order as the 29 listed columns, and a new
            ' column needs its value added at the matching place.
            cmd = New OleDb.OleDbCommand("Insert INTO Customers (cName,cTSecs,cNumber,cPhone,cFirst,cMiddle,cLast,cAddress1,cAddress2,cCity,cProvince,cCountry,cNotes1,cCardNum,cCard,cYear,cMonth,cDay,cNotes2,x1,x2,x3,x4,x5,x6,x7,x8,x9,x10) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", Form1.MyConnection)

            ' cName is stored empty, as are cMiddle and x1 to x10 further down.
            cmd.Parameters.AddWithValue("?", "")
            ' cTSecs gets "C" followed by the GetTSecs digit string, built at the moment of the
            ' insert.
            cmd.Parameters.AddWithValue("?", "C" & GetTSecs)
            cmd.Parameters.AddWithValue("?", NumberBoxF1.Text)
            cmd.Parameters.AddWithValue("?", PhoneBoxF1.Text)
            ' cFirst comes from NameBoxF1, while cLast comes from NameBoxF2 two values later.
            cmd.Parameters.AddWithValue("?", NameBoxF1.Text)
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", NameBoxF2.Text)
            cmd.Parameters.AddWithValue("?", AddressBoxF1.Text)
            cmd.Parameters.AddWithValue("?", AddressBoxF2.Text)
            cmd.Parameters.AddWithValue("?", CityBoxF1.Text)
            cmd.Parameters.AddWithValue("?", ProvinceBoxF1.Text)
            ' The country is stored as displayed, which may be empty, since ValidT1_Tick accepts
            ' an empty country box.
            cmd.Parameters.AddWithValue("?", CountryCombo1.Text)
            cmd.Parameters.AddWithValue("?", NotesBoxF1.Text)
            ' cCardNum joins the four groups with commas, as in "1234,5678,9012,3456", whereas
            ' GetCardNumberToolStripMenuItem_Click joins them without separators.
            cmd.Parameters.AddWithValue("?", CardBoxF1.Text & "," & CardBoxF2.Text & "," & CardBoxF3.Text & "," & CardBoxF4.Text)
            cmd.Parameters.AddWithValue("?", CardCombo1.Text)
            ' The year, month and day of DateTimePicker1 go in as three separate integers.
            cmd.Parameters.AddWithValue("?", DateTimePicker1.Value.Year)
            cmd.Parameters.AddWithValue("?", DateTimePicker1.Value.Month)
            cmd.Parameters.AddWithValue("?", DateTimePicker1.Value.Day)
            cmd.Parameters.AddWithValue("?", NotesBoxF2.Text)
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")
            cmd.Parameters.AddWithValue("?", "")

            ' ExecuteNonQuery needs Form1.MyConnection to be open already. A closed connection or
            ' any database error ends in the Catch, and the window stays open.
            cmd.ExecuteNonQuery()
            ' Reached only after a successful insert. It shows ToolStripStatusLabel3 and enables
            ' StatusL3 on Form1, then closes this window, which runs Form4_FormClosed.
            Form1.ToolStripStatusLabel3.Visible = True
            Form1.StatusL3.Enabled = True
            Me.Close()
        Catch ex As Exception
            ' The exception text is shown as is, and the fields keep their values for another
            ' attempt.
            MsgBox("An error has occurrred: " & ex.Message)
        End Try
    End Sub

End Class
