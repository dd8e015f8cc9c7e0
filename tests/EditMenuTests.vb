''' <summary>The Edit menus, shown here in Add a room.</summary>
Public Class EditMenuTests

    <Fact>
    Public Sub EditMenu_UndoRedoCutCopyPasteAndSelectAll_ActOnTheFocusedBox()
        Run(Sub(f)
                ' The menu click leaves Add a room as Forms.Form2.
                f.RoomAddToolStripMenuItem.PerformClick()
                Dim a As Form2 = Forms.Form2
                Dim box As TextBox = a.NameBoxF1
                box.Focus()
                box.Text = "Room A"
                box.Text = "Room AB"
                ' Two text changes in a row give two states. Undo goes back to "Room A" and Redo
                ' forward to "Room AB", and the pauses let the form's timers run between steps.
                Pump(400)
                a.UndoToolStripMenuItem.PerformClick()
                Assert.Equal("Room A", box.Text)
                Pump(400)
                a.RedoToolStripMenuItem.PerformClick()
                Assert.Equal("Room AB", box.Text)

                a.SelectAllToolStripMenuItem.PerformClick()
                Assert.Equal(7, box.SelectionLength)
                Pump(300)
                Assert.True(a.CopyToolStripMenuItem.Enabled And a.CutToolStripMenuItem.Enabled)
                a.CopyToolStripMenuItem.PerformClick()
                box.Select(5, 2)
                ' Traced: Copy takes all of "Room AB", then Cut of the last two characters puts
                ' "AB" on the clipboard. With nothing selected, Copy then turns off, and Paste at
                ' the caret restores "Room AB".
                a.CutToolStripMenuItem.PerformClick()
                Assert.Equal("Room ", box.Text)
                Pump(300)
                Assert.False(a.CopyToolStripMenuItem.Enabled)
                a.PasteToolStripMenuItem.PerformClick()
                Assert.Equal("Room AB", box.Text)
            End Sub)
    End Sub

End Class
