' Lets the user rename or delete room records. Selecting a row in ListView7 copies its name and
' key into the edit boxes and queries the Rooms table through Form1's connection to decide whether
' Delete is allowed. The update and delete handlers change the matching row of Form1.ListView2,
' call Form1's save, load and read routines, then rebuild ListView7 from that list. Timers poll
' state to validate the new name and keep the edit, undo and redo menu items current. Form1 stays
' disabled while this form is open and receives its geometry on close for the next load.
Option Strict On
Option Explicit On
Option Infer On
Imports System.Data.OleDb

Public Class Form7

    ''' <summary>
    ''' One undo snapshot: the text of NameBoxF1 with its selection start and length at the moment
    ''' it changed.
    ''' </summary>
    Private Structure UnDnZ1
        Dim uSellengthZ1 As Long
        Dim uSelstartZ1 As Long
        Dim uTextZ1 As String
    End Structure
    ''' <summary>
    ''' Entries run from index 1 to UndoPossitionZ1; index 0 is never written, so its text is
    ''' Nothing. The array itself stays Nothing until the first recorded edit.
    ''' </summary>
    Private UndoTableZ1() As UnDnZ1       'Array of structures
    ''' <summary>
    ''' Redo is possible only while TextPossitionZ1 is below this value; a new user edit sets it
    ''' equal to TextPossitionZ1, dropping any redo entries.
    ''' </summary>
    Private UndoPossitionZ1 As Long       'Possition in a table = Top not undo
    ''' <summary>
    ''' Starts at 0; each user edit moves it up one, Undo moves it down but never below 0, and Redo
    ''' moves it up but never past UndoPossitionZ1.
    ''' </summary>
    Private TextPossitionZ1 As Long       'Possition in a table = Current
    ''' <summary>
    ''' UndoZ1 and RedoZ1 set this just before assigning Text, so the resulting TextChanged event is
    ''' not recorded as a new edit; the handler then clears it.
    ''' </summary>
    Private TextchangeFlagZ1 As Boolean   'False=Text changed not by undo procedure, True-changed by undo procedure


    ''' <summary>
    ''' Restores the geometry that Form7_FormClosed saved in Form1's text boxes, or falls back to
    ''' Form1's top with horizontal centring, then lays out the controls and disables Form1.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        QuitToolStripMenuItem.Enabled = False
        Dim ATitle As String = "Reservation Inspector"
        If ATitle = "" Then Me.Text = Form1.AppTitle Else Me.Text = ATitle
        Me.TopMost = True 'True to force the window to always be at the top.

        ' A missing left or top value means no position was stored yet, and CInt cannot convert an
        ' empty string.
        If Form1.Form7LBox1.Text = "" Or Form1.Form7TBox1.Text = "" Then
            'If the Form1.Form7LBox1 textbox contains no value then this must be the first time this
            'form has been displayed. Center the window horizontally on Form1 as a default.
            Me.Top = Form1.Top
            ' Both branches give the same centred left edge: Form1 at Left 100 and Width 800 with
            ' this form 500 wide gives 100 + 150 = 250; Form1 400 wide with this form 600 wide
            ' gives 100 - 100 = 0.
            If Form1.Width >= Me.Width Then
                Me.Left = CInt(Form1.Left + (Form1.Width - Me.Width) / 2)
            Else
                Me.Left = CInt(Form1.Left - (Me.Width - Form1.Width) / 2)
            End If
        Else
            Me.Left = CInt(Form1.Form7LBox1.Text)
            Me.Top = CInt(Form1.Form7TBox1.Text)
        End If

        ' Size is applied only when both values were saved, independently of the position check
        ' above.
        If Form1.Form7WBox1.Text <> "" And Form1.Form7HBox1.Text <> "" Then
            Me.Width = CInt(Form1.Form7WBox1.Text)
            Me.Height = CInt(Form1.Form7HBox1.Text)
        End If

        ' Same layout rule as Form7_Resize, so the two must change together: the list keeps a 57
        ' px horizontal and 205 px vertical margin, and the cancel button is centred 100 px above
        ' the bottom edge.
        ListView7.Width = Me.Width - 57
        ListView7.Height = Me.Height - 205
        CancelButton1.Left = CInt((Me.Width - CancelButton1.Width) / 2)
        CancelButton1.Top = Me.Height - 100

        ' Form1 stays disabled until FormClosed re-enables it; Form7Box1 reads 1 while this form
        ' is open and 0 after it closes.
        Form1.Enabled = False   'disable  
        Form1.Form7Box1.Text = "1"

    End Sub

    ''' <summary>
    ''' Refreshes Form1 through RoomRead, re-enables it, and writes this form's left, top, width and
    ''' height into Form1's text boxes for the next Form7_Load. The window then fades out.
    ''' </summary>
    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Form1.RoomRead()

        Form1.Enabled = True    'Enable
        Form1.Form7Box1.Text = "0"
        Form1.Form7LBox1.Text = CStr(Me.Left)
        Form1.Form7TBox1.Text = CStr(Me.Top)
        Form1.Form7WBox1.Text = CStr(Me.Width)
        Form1.Form7HBox1.Text = CStr(Me.Height)

        'Form fade effect.
        TimerO.Enabled = False
        ' Ten steps from 100% down to 10% opacity, each repainted and followed by a 5 ms pause, so
        ' closing blocks for at least about 50 ms.
        For j = 100 To 10 Step -10
            Me.Opacity = j / 100 'opacity from 100% to 10%
            Me.Refresh()
            System.Threading.Thread.Sleep(5)
        Next j

    End Sub

    ''' <summary>
    ''' Opacity rises by a quarter per tick, so starting from 0 the form is opaque after four ticks;
    ''' the &gt;= test then stops the timer.
    ''' </summary>
    Private Sub TimerO_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerO.Tick
        'Form fade-in effect. Once the form is fully opaque (opacity equals 1), turn off this timer.
        Me.Opacity = Me.Opacity + 0.25
        If Me.Opacity >= 1 Then TimerO.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-applies the margins used in Form7_Load each time the form's size changes.
    ''' </summary>
    Private Sub Form7_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'Example of the form using dynamically resized and positioned Controls 
        ListView7.Width = Me.Width - 57
        ListView7.Height = Me.Height - 205
        CancelButton1.Left = CInt((Me.Width - CancelButton1.Width) / 2)
        CancelButton1.Top = Me.Height - 100
    End Sub

    ''' <summary>
    ''' RichTextBox and TextBox are separate types, so at most one of the two calls runs; any other
    ''' focused control is ignored. Every edit handler below follows the same pattern.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).Cut()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).Copy()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).Paste()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).SelectAll()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' These four handlers duplicate the ones above for the items whose names end in 1; Timer0_Tick
    ''' enables both sets together.
    ''' </summary>
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).Cut()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).Cut()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).Copy()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).Copy()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).Paste()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf Me.ActiveControl Is RichTextBox Then DirectCast(Me.ActiveControl, RichTextBox).SelectAll()
        If TypeOf Me.ActiveControl Is TextBox Then DirectCast(Me.ActiveControl, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Polls the focused control and enables each edit item only where its action applies: Copy
    ''' needs a selection, Paste needs clipboard text and a writable box, Select All needs at least
    ''' one character, and Cut on a TextBox needs a selection and a writable box.
    ''' </summary>
    Private Sub Timer0_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer0.Tick
        If TypeOf Me.ActiveControl Is TextBox Then
            ' Copy and Cut are offered only when some text is selected.
            If DirectCast(Me.ActiveControl, TextBox).SelectionLength > 0 Then
                CopyToolStripMenuItem.Enabled = True
                CopyToolStripMenuItem1.Enabled = True
                If DirectCast(Me.ActiveControl, TextBox).ReadOnly = False Then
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
            If Clipboard.ContainsText = True Then
                If DirectCast(Me.ActiveControl, TextBox).ReadOnly = False Then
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
            If DirectCast(Me.ActiveControl, TextBox).TextLength >= 1 Then
                SelectAllToolStripMenuItem.Enabled = True
                SelectAllToolStripMenuItem1.Enabled = True
            Else
                SelectAllToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        Else
            ' For a RichTextBox, Cut follows the selection alone; ReadOnly is checked here only
            ' for Paste.
            If TypeOf Me.ActiveControl Is RichTextBox Then
                If DirectCast(Me.ActiveControl, RichTextBox).SelectionLength > 0 Then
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
                    If DirectCast(Me.ActiveControl, RichTextBox).ReadOnly = False Then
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
                If DirectCast(Me.ActiveControl, RichTextBox).TextLength >= 1 Then
                    SelectAllToolStripMenuItem.Enabled = True
                    SelectAllToolStripMenuItem1.Enabled = True
                Else
                    SelectAllToolStripMenuItem.Enabled = False
                    SelectAllToolStripMenuItem1.Enabled = False
                End If
            Else
                ' Any other focused control, or none, disables all eight items.
                CopyToolStripMenuItem.Enabled = False
                CutToolStripMenuItem.Enabled = False
                PasteToolStripMenuItem.Enabled = False
                SelectAllToolStripMenuItem.Enabled = False
                CutToolStripMenuItem1.Enabled = False
                CopyToolStripMenuItem1.Enabled = False
                PasteToolStripMenuItem1.Enabled = False
                SelectAllToolStripMenuItem1.Enabled = False
            End If
        End If
    End Sub

    Private Sub MenuItems1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItems1.Tick
    End Sub

    ''' <summary>
    ''' Copies the selected row's name and key into the edit boxes. Delete is enabled only when no
    ''' row of the Rooms table has that key in RoomSecs; otherwise the warning shows. NameBox0 keeps
    ''' the original name so ValidT1_Tick can tell whether it was changed.
    ''' </summary>
    Private Sub ListView7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView7.SelectedIndexChanged
        Dim k As Integer
        Dim TempIndexZ1 As Integer
        Dim TsecsZ1 As String
        Dim MyDataSet As DataSet
        Dim MyAdapter As OleDbDataAdapter

        If ListView7.SelectedItems.Count >= 1 Then
            k = ListView7.SelectedItems(0).Index
            ' Column 0 holds the room name; column 1 holds the key used to match rows in
            ' Form1.ListView2 and RoomSecs in the database.
            NameBox0.Text = ListView7.Items(k).SubItems(0).Text
            ' Assigning NameBoxF1 fires its TextChanged handler, so each selection also adds an
            ' undo entry.
            NameBoxF1.Text = NameBox0.Text
            TSecsBox1.Text = ListView7.Items(k).SubItems(1).Text

            'Test if data can be deleted from database
            TsecsZ1 = TSecsBox1.Text

            MyDataSet = New DataSet()
            ' OleDb binds the ? placeholder by position, so the parameter name given below has no
            ' effect. Fill opens and closes the shared connection itself when it is closed.
            MyAdapter = New OleDbDataAdapter("Select RoomSecs From Rooms WHERE RoomSecs = ?", Form1.MyConnection)
            MyAdapter.SelectCommand.Parameters.AddWithValue("?", TsecsZ1)
            MyAdapter.Fill(MyDataSet, "Rooms")
            ' A single matching row is enough to block deletion.
            TempIndexZ1 = MyDataSet.Tables("Rooms").Rows.Count
            If TempIndexZ1 = 0 Then
                WarningBox1.Visible = False
                DeleteButton1.Enabled = True
            Else
                WarningBox1.Visible = True
                DeleteButton1.Enabled = False
            End If

        Else
            ' With nothing selected, all fields are cleared and Delete is disabled.
            WarningBox1.Visible = False
            NameBox0.Text = ""
            NameBoxF1.Text = ""
            TSecsBox1.Text = ""
            DeleteButton1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Polls NameBoxF1 and enables UpdateButton1 only when all four flags are 1. The name must have
    ''' at least three characters and not be all spaces, no other row of Form1.ListView2 may use it,
    ''' it must pass ValidChars, and it must differ from NameBox0.
    ''' </summary>
    Private Sub ValidT1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidT1.Tick
        Dim NamelZ1 As String
        Dim validn As Integer = 0
        Dim invalidr As Integer = 0
        Dim validchar As Integer = 0
        Dim changedFlg As Integer = 0

        NamelZ1 = NameBoxF1.Text

        ' Len counts spaces, so a name of two spaces and one letter passes; only an all-space name
        ' is refused here.
        If Len(NamelZ1) >= 3 And Replace(NamelZ1, " ", "") <> "" Then     'Text field has at least 3 characters
            validn = 1

            Dim namei As Integer = 0
            For i = 0 To Form1.ListView2.Items.Count - 1
                ' The comparison ignores case, and matching the row's own original name is not a
                ' clash. Renaming Blue to blue therefore passes here, and because the later
                ' inequality test is case-sensitive, the update is allowed.
                If Form1.ListView2.Items(i).SubItems(0).Text.ToLower = NamelZ1.ToLower AndAlso NamelZ1.ToLower <> NameBox0.Text.ToLower Then
                    namei = namei + 1
                    Exit For
                End If
            Next

            ' invalidr is 1 when no clash was found; status label 1 is shown only on a clash.
            If namei = 0 Then
                invalidr = 1
                ToolStripStatusLabel1.Visible = False
            Else
                invalidr = 0
                ToolStripStatusLabel1.Visible = True
            End If

            If ValidChars(NamelZ1) = True Then
                validchar = 1
                ToolStripStatusLabel2.Visible = False
            Else
                validchar = 0
                ToolStripStatusLabel2.Visible = True
            End If

        Else
            ' A too-short name hides both warnings and leaves validn at 0, so the update stays
            ' off.
            validn = 0
            ToolStripStatusLabel1.Visible = False
            ToolStripStatusLabel2.Visible = False
        End If

        'UpdateButton toggle
        If NameBoxF1.Text <> NameBox0.Text Then
            changedFlg = 1
        Else
            changedFlg = 0
        End If
        If validn = 1 And invalidr = 1 And validchar = 1 And changedFlg = 1 Then
            UpdateButton1.Enabled = True
        Else
            UpdateButton1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation unless the setting skips it, then renames the Form1.ListView2 row
    ''' whose column 1 equals TSecsBox1. The Finally block always saves, reloads and rereads through
    ''' Form1, clears the new name, shows a status message and rebuilds ListView7.
    ''' </summary>
    Private Sub UpdateButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton1.Click

        'Permission to update
        Dim updateCode As Boolean = False
        ' When set010 ("don't prompt when updating a room name") is "1" the confirmation is skipped.
        If B02_Read.set010 = "1" Then
            updateCode = True
        Else
            If MessageBox.Show("Are you sure you want to update this room record?", _
                               "Confirm deletion", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            updateCode = True
        End If

        If updateCode = True Then

            Dim ItemIndexZ1, i As Integer
            Dim valueZ1 As String

            Try
                ItemIndexZ1 = -1
                For i = 0 To Form1.ListView2.Items.Count - 1
                    valueZ1 = Form1.ListView2.Items(i).SubItems(1).Text
                    If valueZ1 = TSecsBox1.Text Then
                        ItemIndexZ1 = i
                        Exit For
                    End If
                Next i
                ' If no row has that key, nothing is renamed, but the Finally block still saves
                ' and rebuilds.
                If ItemIndexZ1 >= 0 Then Form1.ListView2.Items(ItemIndexZ1).SubItems(0).Text = NameBoxF1.Text

            Catch ex As Exception
                MsgBox("An error has occurred: " & ex.Message)
            Finally

                'Save to back drive
                Form1.RoomsSave()

                'Save to current environment
                Form1.RoomsLoad()

                Form1.RoomRead()

                'Reset the name box
                NameBoxF1.Text = ""

                ' Clearing NameBoxF1 just above records an undo entry and makes ValidT1_Tick
                ' disable the update again; StatusL1 hides this message on its next tick.
                ToolStripStatusLabel3.Visible = True
                ToolStripStatusLabel3.Text = "Room updated...   "
                StatusL1.Enabled = True

                'Update the ListView
                ListView7.Items.Clear()
                ' ListView7 is rebuilt from Form1.ListView2 after the reload, so both lists show
                ' the same name and key columns in the same order.
                Dim li As ListViewItem
                For i = 0 To Form1.ListView2.Items.Count - 1
                    li = ListView7.Items.Add(Form1.ListView2.Items(i).SubItems(0).Text)
                    li.SubItems.Add(Form1.ListView2.Items(i).SubItems(1).Text)
                    li = Nothing
                Next i

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs once per message, because it disables itself after hiding the label; each update or
    ''' delete shows the text for one interval.
    ''' </summary>
    Private Sub StatusL1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusL1.Tick
        'Reset the tool strip message
        ToolStripStatusLabel3.Visible = False
        Me.StatusL1.Enabled = False
    End Sub

    ''' <summary>
    ''' Follows the same flow as UpdateButton1_Click, with set011 controlling the prompt, but
    ''' removes the matching row instead of renaming it. The inner Catch reports search errors; the
    ''' outer Finally always saves, reloads and rebuilds ListView7, even when nothing was removed.
    ''' </summary>
    Private Sub DeleteButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton1.Click
        'Permission to delete
        Dim updateCode As Boolean = False
        If B02_Read.set011 = "1" Then
            updateCode = True
        Else
            If MessageBox.Show("Are you sure you want to delete this room record?", _
                               "Confirm deletion", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            updateCode = True
        End If
        If updateCode = True Then

            'Delete the room record
            Try

                Dim ItemIndexZ1, i As Integer
                Dim valueZ1 As String

                Try
                    ItemIndexZ1 = -1
                    For i = 0 To Form1.ListView2.Items.Count - 1
                        valueZ1 = Form1.ListView2.Items(i).SubItems(1).Text
                        If valueZ1 = TSecsBox1.Text Then
                            ItemIndexZ1 = i
                            Exit For
                        End If
                    Next i
                    ' The loop has already stopped at the first match, so only that one row is
                    ' removed.
                    If ItemIndexZ1 >= 0 Then Form1.ListView2.Items.RemoveAt(ItemIndexZ1)

                Catch ex As Exception
                    MsgBox("An error has occurred: " & ex.Message)
                End Try


            Finally

                'Save to back drive
                Form1.RoomsSave()
                'Save to current environment
                Form1.RoomsLoad()
                Form1.RoomRead()

                ToolStripStatusLabel3.Visible = True
                ToolStripStatusLabel3.Text = "Room deleted...   "
                StatusL1.Enabled = True

                'Update the ListView
                ListView7.Items.Clear()
                Dim li As ListViewItem
                For i As Integer = 0 To Form1.ListView2.Items.Count - 1
                    li = ListView7.Items.Add(Form1.ListView2.Items(i).SubItems(0).Text)
                    li.SubItems.Add(Form1.ListView2.Items(i).SubItems(1).Text)
                    li = Nothing
                Next i

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns False when any rejected character appears anywhere in t. IndexOfAny gives -1 when
    ''' none does, so an empty string counts as valid. Example: for Room 1.5 the period is found at
    ''' index 6 and the result is False.
    ''' </summary>
    Function ValidChars(ByVal t As String) As Boolean
        'Invalid characters are: , . / \ ' and the double quote
        'Function returns True if Valid and False if Not Valid!
        'This procedure can easy change in future by adding invalid characters 
        Dim Literal As Char()
        Literal = New Char() {","c, "."c, "/"c, "\"c, "'"c, Chr(34)}    'Chr(34) is a double quote character (")
        If t.IndexOfAny(Literal) >= 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Widens the Byte channels into a three-element array in red, green, blue order; alpha is
    ''' dropped.
    ''' </summary>
    Private Function GetRGBColor(ByVal myColor As Color) As Integer()
        Return New Integer() {myColor.R, myColor.G, myColor.B}
    End Function

    ''' <summary>
    ''' Builds a string by joining year, month, day, hour, minute and second without zero padding,
    ''' then adds digits from the tick counter.
    ''' </summary>
    Function GetTSecs() As String
        'returns current date and time in datetime from text string
        Dim ns As Long = Environment.TickCount And Integer.MaxValue       '# of milliseconds elapsed since the system started.
        Dim d As DateTime = DateTime.Now
        ' Below 100 a single 0 is prefixed, so 7 gives 07 and 42 gives 042. Otherwise the last
        ' three digits are kept, so 123456 gives 456.
        If ns < 100 Then
            GetTSecs = d.Year & d.Month & d.Day & d.Hour & d.Minute & d.Second & "0" & ns
        Else
            GetTSecs = d.Year & d.Month & d.Day & d.Hour & d.Minute & d.Second & Microsoft.VisualBasic.Right(CStr(ns), 3)
        End If
    End Function

    ''' <summary>
    ''' Closing raises FormClosed, which re-enables Form1 and saves this form's geometry.
    ''' </summary>
    Private Sub CancelButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton1.Click
        Me.Close()
    End Sub

#Region "New Undo/Redo"
    ''' <summary>
    ''' Steps back one entry and restores its text and selection, with the flag keeping the
    ''' resulting TextChanged from being recorded. Stepping back to entry 0 loads its Nothing text,
    ''' which shows as an empty box with the caret at 0.
    ''' </summary>
    Private Sub UndoZ1()
        If TextPossitionZ1 = 0 Then Exit Sub   'This is the first possition. Nothing to undo
        TextchangeFlagZ1 = True
        TextPossitionZ1 = TextPossitionZ1 - 1
        NameBoxF1.Text = UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1
        NameBoxF1.SelectionStart = CInt(UndoTableZ1(CInt(TextPossitionZ1)).uSelstartZ1)
        NameBoxF1.SelectionLength = CInt(UndoTableZ1(CInt(TextPossitionZ1)).uSellengthZ1)
        NameBoxF1.ScrollToCaret()              'Scroll the textbox to the current position
    End Sub

    ''' <summary>
    ''' Moves forward one entry, up to UndoPossitionZ1, and restores it the same way UndoZ1 does.
    ''' </summary>
    Private Sub RedoZ1()
        If TextPossitionZ1 >= UndoPossitionZ1 Then Exit Sub   'This is not Undo possition. Nothing to redo
        TextchangeFlagZ1 = True
        TextPossitionZ1 = TextPossitionZ1 + 1
        NameBoxF1.Text = UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1
        NameBoxF1.SelectionStart = CInt(UndoTableZ1(CInt(TextPossitionZ1)).uSelstartZ1)
        NameBoxF1.SelectionLength = CInt(UndoTableZ1(CInt(TextPossitionZ1)).uSellengthZ1)
        NameBoxF1.ScrollToCaret()              'Scroll the textbox to the current position
    End Sub

    ''' <summary>
    ''' Records a user edit: the position advances, ReDim Preserve resizes the array to end there
    ''' and discards later entries, and the top is reset so redo is no longer possible. Example:
    ''' after edits 1 to 3 and two undos the position is 1; a new edit writes entry 2, shrinks the
    ''' array to indexes 0 to 2 and sets the top to 2.
    ''' </summary>
    Private Sub NameBoxF1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameBoxF1.TextChanged

        If TextchangeFlagZ1 = False Then
            TextPossitionZ1 = TextPossitionZ1 + 1
            ReDim Preserve UndoTableZ1(CInt(TextPossitionZ1))
            UndoPossitionZ1 = TextPossitionZ1
            UndoTableZ1(CInt(TextPossitionZ1)).uSellengthZ1 = NameBoxF1.SelectionLength
            UndoTableZ1(CInt(TextPossitionZ1)).uSelstartZ1 = NameBoxF1.SelectionStart
            UndoTableZ1(CInt(TextPossitionZ1)).uTextZ1 = NameBoxF1.Text
        Else
            ' A change made by UndoZ1 or RedoZ1 is skipped once and the flag is reset for the next
            ' edit.
            TextchangeFlagZ1 = False
        End If

    End Sub

    ''' <summary>
    ''' Undo is offered only when NameBoxF1 has focus and text and the table exists. Redo is offered
    ''' only when NameBoxF1 has focus and the position is below the top.
    ''' </summary>
    Private Sub TUndoT1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TUndoT1.Tick

        Try
            'The undo may exists only for the focused textbox
            Dim i As Integer = 0
            If NameBoxF1.Focused = True AndAlso NameBoxF1.Text <> "" Then
                'Update Undo menu
                If UndoTableZ1.Count >= 1 Then
                    UndoToolStripMenuItem.Enabled = True
                    UndoToolStripMenuItem1.Enabled = True
                    i = i + 1
                End If

            End If
            If i = 0 Then
                UndoToolStripMenuItem.Enabled = False
                UndoToolStripMenuItem1.Enabled = False
            End If

        Catch ex As Exception

            'The undo does not exists
            UndoToolStripMenuItem.Enabled = False
            UndoToolStripMenuItem1.Enabled = False

        End Try

        Dim x As Integer = 0
        'The redo may exists only for the focused textbox
        If NameBoxF1.Focused = True Then
            If TextPossitionZ1 < UndoPossitionZ1 Then
                RedoToolStripMenuItem.Enabled = True
                RedoToolStripMenuItem1.Enabled = True
                x = x + 1
            End If
        End If
        If x = 0 Then
            RedoToolStripMenuItem.Enabled = False
            RedoToolStripMenuItem1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Undo and Redo act only when NameBoxF1 has focus, the same rule TUndoT1_Tick uses to enable
    ''' them.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        If NameBoxF1.Focused = True Then UndoZ1()
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If NameBoxF1.Focused = True Then RedoZ1()
    End Sub

    Private Sub UndoToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem1.Click
        If NameBoxF1.Focused = True Then UndoZ1()
    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        If NameBoxF1.Focused = True Then RedoZ1()
    End Sub
#End Region

End Class
