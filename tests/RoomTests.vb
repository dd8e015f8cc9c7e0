''' <summary>Adding and managing rooms, and the toolbar's Book button.</summary>
Public Class RoomTests

    Private Function RoomNames(ByVal f As Form1) As String()
        Return f.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub AddRoom_StoresANewName_InTheListRoomsXmlAndTheDayView()
        Run(Sub(f)
                f.RoomAddToolStripMenuItem.PerformClick()
                Dim a As Form2 = Forms.Form2
                Assert.Equal("Room ", a.NameBoxF1.Text)
                a.NameBoxF1.Text = "Suite 1"
                Pump(400)
                a.OkayButton1.PerformClick()
                Assert.Equal({"Suite 1"}, RoomNames(f))
                Assert.Contains("<rName>Suite 1</rName>", File.ReadAllText(f.settingsxml1))
                Assert.Equal("Suite 1", f.ListView1.Items(0).Text)

                ' Opening the settings file with only read sharing lets other readers in but makes
                ' any write to it fail, so the second room's save cannot succeed while this stream
                ' is open.
                Using held As New FileStream(f.settingsxml1, FileMode.Open, FileAccess.Read, FileShare.Read)
                    f.RoomAddToolStripMenuItem.PerformClick()
                    Forms.Form2.NameBoxF1.Text = "Suite 2"
                    Pump(400)
                    Forms.Form2.OkayButton1.PerformClick()
                End Using
                ' The failed save and the failed reload each show their error.
                Assert.Equal(2, Messages.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddRoom_RefusesShortDuplicateAndIllegalNames()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                f.RoomAddToolStripMenuItem.PerformClick()
                Dim a As Form2 = Forms.Form2
                ' "ab" is too short, "   " is blank, "SUITE 1" repeats the existing room name in
                ' other letter case, and the last three contain '.', '/' and an apostrophe; the
                ' name is passed to the assertion so a failure shows which one got through.
                For Each name As String In {"ab", "   ", "SUITE 1", "Suite.2", "Suite/2", "Suite'2"}
                    a.NameBoxF1.Text = name
                    Pump(400)
                    Assert.False(a.OkayButton1.Enabled, name)
                Next
                ' An ordinary new name turns OK back on, so the disabled state above came from the
                ' names themselves and not from the dialog.
                a.NameBoxF1.Text = "Suite 2"
                Pump(400)
                Assert.True(a.OkayButton1.Enabled)
            End Sub)
    End Sub

    ' Opens Manage rooms from the menu with the first room selected.
    Private Function OpenManage(ByVal f As Form1) As Form7
        f.ManageRoomsToolStripMenuItem.PerformClick()
        Dim m As Form7 = Forms.Form7
        ' The tests below add "Suite 1" first, so item 0 is that room.
        m.ListView7.Items(0).Selected = True
        Return m
    End Function

    <Fact>
    Public Sub ManageRooms_RenameAsksUnlessItsOwnSettingSaysNot()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                ' Set07 at "1" makes the update show its confirmation; since ListView2 still reads
                ' "Suite 1" after the question, the rename did not go ahead.
                SetSetting(f, "Set07", "1")
                Dim m As Form7 = OpenManage(f)
                m.NameBoxF1.Text = "Garden"
                Pump(400)
                m.UpdateButton1.PerformClick()
                Assert.Equal({"Are you sure you want to update this room record?"}, Messages)
                Assert.Equal({"Suite 1"}, RoomNames(f))

                ' With Set10 also at "1" no new question is shown, so Messages keeps only the
                ' earlier one, and the rename reaches the list and the file while the code R1 in
                ' SubItems(1) stays unchanged.
                SetSetting(f, "Set10", "1")
                m.UpdateButton1.PerformClick()
                Assert.Single(Messages)
                Assert.Equal({"Garden"}, RoomNames(f))
                Assert.Contains("<rName>Garden</rName>", File.ReadAllText(f.settingsxml1))
                Assert.Equal("R1", f.ListView2.Items(0).SubItems(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ManageRooms_DeletesARoom_ButNotOneWithBookings()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                AddRoom(f, "Suite 2", "R2")
                ' A booking on R1 from 10 to 12 today is what keeps Suite 1 from being deleted, so
                ' Delete is disabled while it is selected.
                AddBooking(f, "R1", Date.Today, 10, Date.Today, 12, "A1", "0", "0")
                Dim m As Form7 = OpenManage(f)
                Assert.False(m.DeleteButton1.Enabled)
                m.ListView7.Items(0).Selected = False
                ' Suite 2 has no bookings, so selecting it enables Delete.
                m.ListView7.Items(1).Selected = True
                Assert.True(m.DeleteButton1.Enabled)
                ' Answers the delete confirmation with Yes so the deletion goes through.
                Answer = DialogResult.Yes
                m.DeleteButton1.PerformClick()
                Assert.Equal({"Are you sure you want to delete this room record?"}, Messages)
                ' A single delete updates the main list, the Manage rooms list and the saved XML.
                Assert.Equal({"Suite 1"}, RoomNames(f))
                Assert.Equal({"Suite 1"}, m.ListView7.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Assert.DoesNotContain("Suite 2", File.ReadAllText(f.settingsxml1))
            End Sub)
    End Sub

    <Fact>
    Public Sub BookButton_OpensBookARoom()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                Press(f.ToolButton2)
                Assert.True(Forms.Form3.Visible)
                Assert.Equal("Booking room reservation", Forms.Form3.Text)
                ' Only forms created on the test's own thread are counted, so this checks that the
                ' Book button did not also open an add-room dialog.
                Assert.Equal(0, Application.OpenForms.OfType(Of Form2)().Count(Function(other) Not other.InvokeRequired))
            End Sub)
    End Sub

End Class
