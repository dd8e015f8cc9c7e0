''' <summary>The day view, booking, managing and changing reservations.</summary>
Public Class ReservationTests

    ' Opens Book a room from the Reservation menu for tomorrow 3 PM to the day after, 10 AM (the
    ' default hours), with the given reservation number and customer.
    Private Function OpenBooking(ByVal f As Form1, ByVal number As String, ByVal customer As String) As Form3
        f.ReserveRoomsToolStripMenuItem.PerformClick()
        ' The menu click leaves Book a room as the default instance Forms.Form3.
        Dim b As Form3 = Forms.Form3
        b.DateTimePicker1.Value = Date.Today.AddDays(1)
        b.DateTimePicker2.Value = Date.Today.AddDays(2)
        b.RSVBoxF1.Text = number
        b.ComboBox1.Text = customer
        Return b
    End Function

    <Fact>
    Public Sub BookRoom_StoresTheBooking_AndTheDayViewColoursItsHours()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                AddRoom(f, "Room 102", "R2")
                Dim b As Form3 = OpenBooking(f, "A100", "C7")
                ' Both rooms are free, so both are listed in the order of the room list.
                Assert.Equal({"Room 101", "Room 102"}, b.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                b.ListView3.Items(1).Selected = True
                ' The pause lets the reservation-number lookup run so that Okay can turn on.
                Pump(2000)
                Assert.True(b.OkayButton1.Enabled)
                b.OkayButton1.PerformClick()

                ' Single checks that exactly one booking row was stored.
                Dim row As DataRow = Query(f, "Select sTsecs, eTsecs, RoomSecs, RSVNum, x1 From Rooms").Rows.Cast(Of DataRow).Single()
                Dim day1 As Date = Date.Today.AddDays(1), day2 As Date = Date.Today.AddDays(2)
                Assert.Equal(f.tSecs1980(day1.Year, day1.Month, day1.Day, 15), CLng(row(0)))
                ' Start and end are stored as tSecs1980 counts: tomorrow at hour 15 and the day
                ' after at hour 10.
                Assert.Equal(f.tSecs1980(day2.Year, day2.Month, day2.Day, 10), CLng(row(1)))
                ' RoomSecs holds the room's key (R2), not its name, and x1 holds the customer
                ' number.
                Assert.Equal({"R2", "A100", "C7"}, {row(2), row(3), row(4)})

                f.DateTimePicker1.Value = day1
                Assert.Equal(2, f.ListView1.Items.Count)
                Dim booked As ListViewItem = f.ListView1.Items(1)
                ' Subitem 16 is hour 15, the start. Hour 14 and room 101 are not coloured.
                Assert.Equal(Color.HotPink.ToArgb(), booked.SubItems(16).BackColor.ToArgb())
                Assert.NotEqual(Color.HotPink.ToArgb(), booked.SubItems(15).BackColor.ToArgb())
                Assert.NotEqual(Color.HotPink.ToArgb(), f.ListView1.Items(0).SubItems(16).BackColor.ToArgb())
                Press(f.NxtButton1)
                Assert.Equal(day2.Day.ToString(), f.DayBox1.Text)
                booked = f.ListView1.Items(1)
                ' On the day after, hour 9 (subitem 10) is coloured but hour 10, the end hour, is
                ' not.
                Assert.Equal(Color.HotPink.ToArgb(), booked.SubItems(10).BackColor.ToArgb())
                Assert.NotEqual(Color.HotPink.ToArgb(), booked.SubItems(11).BackColor.ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub BookRoom_RefusesAnEndBeforeTheStart_OverlapsAndPastDatesUnlessAllowed()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                AddRoom(f, "Room 102", "R2")
                Dim day1 As Date = Date.Today.AddDays(1)
                AddBooking(f, "R1", day1, 10, day1, 15, "A1", "0", "0")
                ' Room R1 is booked tomorrow from 10 to 15, and R2 from 14 to 16.
                AddBooking(f, "R2", day1, 14, day1, 16, "A2", "0", "0")
                Dim b As Form3 = OpenBooking(f, "A100", "C7")
                ' Tomorrow 3 PM: room 101 is free from then on, room 102 until 4 PM is not.
                Assert.Equal({"Room 101"}, b.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                ' From 3 PM to 10 AM the next day: 9 hours to midnight plus 10 makes 19.
                Assert.Equal("0 day 19 hours", b.Label5.Text)

                b.DateTimePicker2.Value = day1
                Assert.False(b.ListView3.Enabled)
                ' An end of 10 AM on the start day comes before 3 PM, so the room list turns off
                ' and the length is blanked.
                Assert.Equal("", b.Label5.Text)

                b.DateTimePicker1.Value = Date.Today.AddDays(-1)
                ' A start in the past turns the room list off.
                Assert.False(b.ListView3.Enabled)
                SetSetting(f, "Set06", "1")
                b.tValid()
                Assert.True(b.ListView3.Enabled)
                ' With Set06 at 1, tValid is run again and accepts the past date, showing a
                ' warning image.
                Assert.NotNull(b.WarnBox1.Image)
            End Sub)
    End Sub

    <Fact>
    Public Sub BookRoom_TakesZeroPMAsNoonAndElevenPMAsTheLastHour()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                Dim b As Form3 = OpenBooking(f, "A100", "C7")
                b.DateTimePicker2.Value = b.DateTimePicker1.Value
                b.HourBoxF1.Text = "0" : b.Label7.Text = "PM"
                b.HourBoxF2.Text = "11" : b.Label8.Text = "PM"
                b.tValid()
                ' "0" with PM is taken as hour 12, so noon to 11 PM (hour 23) is 11 hours.
                Assert.Equal("0 day 11 hours", b.Label5.Text)
                b.Label7.Text = "AM"
                b.tValid()
                ' With AM the start is hour 0, which gives 23 hours.
                Assert.Equal("0 day 23 hours", b.Label5.Text)
            End Sub)
    End Sub

    ' Makes the data file refuse every INSERT or DELETE on Rooms with the error "refused", until
    ' the test drops the trigger "refuse".
    Private Sub Refuse(ByVal f As Form1, ByVal statement As String)
        ' RAISE(ABORT) makes the statement fail with the text "refused", which the form's error
        ' message is expected to contain.
        Query(f, "CREATE TRIGGER refuse BEFORE " & statement & " ON Rooms BEGIN SELECT RAISE(ABORT, 'refused'); END")
    End Sub

    <Fact>
    Public Sub BookRoom_RefusesATakenNumber_AndStaysOpenWhenTheInsertFails()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                ' A1 is booked five days ahead, so it does not overlap the new booking but its
                ' number is taken.
                AddBooking(f, "R1", Date.Today.AddDays(5), 10, Date.Today.AddDays(5), 15, "A1", "C7", "Ann Lee")
                Dim b As Form3 = OpenBooking(f, "A1", "C8")
                b.ListView3.Items(0).Selected = True
                Pump(1500)
                Assert.True(b.ToolStripStatusLabel2.Available)
                ' The lookup finds A1 taken, shows the label and keeps Okay off.
                Assert.False(b.OkayButton1.Enabled)
                b.RSVBoxF1.Text = "A2"
                Pump(1500)
                Assert.True(b.OkayButton1.Enabled)
                Refuse(f, "INSERT")
                b.OkayButton1.PerformClick()
                Assert.Contains("refused", Messages.Single())
                ' The failed insert shows the error, and Book a room stays open.
                Assert.True(b.Visible)
                ' Status label 2 of the main form stays hidden.
                Assert.False(f.ToolStripStatusLabel2.Available)
            End Sub)
    End Sub

    ' Opens Manage reservations from the menu with booking A1 found by its number.
    Private Function FindBooking(ByVal f As Form1) As Form8
        f.ManageReserveToolStripMenuItem.PerformClick()
        Dim m As Form8 = Forms.Form8
        m.NumberBoxF1.Text = "A1"
        Pump(400)
        m.NumberButton1.PerformClick()
        ' The first found row is selected for the edit and delete buttons.
        m.ListView8.Items(0).Selected = True
        Return m
    End Function

    <Fact>
    Public Sub ManageReservations_FindsByNumberCustomerNumberAndName_AndDeletes()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                Dim day1 As Date = Date.Today.AddDays(1)
                AddBooking(f, "R1", day1, 10, day1, 15, "A1", "C7", "Ann Lee")
                AddBooking(f, "R1", day1, 16, day1, 18, "A2", "C8", "Bob Roe")
                Dim m As Form8 = FindBooking(f)
                ' A result row holds the number, the customer number, the name and RSVSecs ("V"
                ' followed by the number).
                Assert.Equal({"A1", "C7", "Ann Lee", "VA1"}, m.ListView8.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(i) i.Text))
                m.NameBoxF1.Text = "C8"
                Pump(400)
                ' The First button searches the customer number, so C8 finds A2.
                m.FirstButton1.PerformClick()
                Assert.Equal("A2", m.ListView8.Items.Cast(Of ListViewItem).Single().Text)
                ' The lower-case "ann lee" still finds "Ann Lee".
                m.NameBoxF2.Text = "ann lee"
                Pump(400)
                m.LastButton1.PerformClick()
                Assert.Equal("A1", m.ListView8.Items.Cast(Of ListViewItem).Single().Text)

                SetSetting(f, "Set09", "1")
                m.ListView8.Items(0).Selected = True
                Refuse(f, "DELETE")
                ' With Set09 at 1 and DELETE refused, the delete shows the error and the row stays
                ' listed.
                m.DeleteButton1.PerformClick()
                Assert.Contains("refused", Messages.Single())
                Assert.Single(m.ListView8.Items)
                Query(f, "DROP TRIGGER refuse")
                ' Once the trigger is dropped, the delete removes A1 from the list and the file
                ' and leaves A2.
                m.DeleteButton1.PerformClick()
                Assert.Empty(m.ListView8.Items)
                Assert.Equal({"A2"}, Query(f, "Select RSVNum From Rooms").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeReservation_ShowsTheStoredHours_AndUpdateKeepsThemUntouched()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                Dim day1 As Date = Date.Today.AddDays(1), day2 As Date = Date.Today.AddDays(2)
                AddBooking(f, "R1", day1, 15, day2, 13, "A1", "C7", "Ann Lee")
                FindBooking(f).EditButton1.PerformClick()
                Dim c As Form9 = Forms.Form9
                ' The stored hours 15 and 13 are shown as 3 PM and 1 PM.
                Assert.Equal({"3", "PM", "1", "PM"}, {c.HourBoxF1.Text, c.Label7.Text, c.HourBoxF2.Text, c.Label8.Text})
                Assert.Equal(day2, c.DateTimePicker2.Value.Date)
                ' 9 hours to midnight plus 13 makes 22.
                Assert.Equal("0 day 22 hours", c.Label5.Text)
                Pump(2000)
                Assert.True(c.OkayButton1.Enabled)
                c.OkayButton1.PerformClick()
                Dim row As DataRow = Query(f, "Select sTsecs, eTsecs, RoomSecs, RSVNum From Rooms").Rows.Cast(Of DataRow).Single()
                Assert.Equal(f.tSecs1980(day1.Year, day1.Month, day1.Day, 15), CLng(row(0)))
                Assert.Equal(f.tSecs1980(day2.Year, day2.Month, day2.Day, 13), CLng(row(1)))
                ' Update with nothing changed stores the same start, end, room and number.
                Assert.Equal({"R1", "A1"}, {row(2), row(3)})
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeReservation_CancelPutsTheOriginalBack_UpdateSavesTheChange()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                Dim day1 As Date = Date.Today.AddDays(1)
                AddBooking(f, "R1", day1, 10, day1, 15, "A1", "C7", "Ann Lee")
                FindBooking(f).EditButton1.PerformClick()
                Forms.Form9.CancelButton1.PerformClick()
                ' After Cancel the row is still there, and its RSVSecs is still "VA1" as written
                ' by AddBooking.
                Assert.Equal("VA1", Query(f, "Select RSVSecs From Rooms").Rows.Cast(Of DataRow).Single()(0))

                FindBooking(f).EditButton1.PerformClick()
                Dim c As Form9 = Forms.Form9
                ' Hour 5 with the PM label still set is stored as hour 17, as the eTsecs check
                ' below shows.
                c.HourBoxF2.Text = "5"
                c.ListView3.Items(0).Selected = True
                Pump(2000)
                Assert.True(c.OkayButton1.Enabled)
                c.OkayButton1.PerformClick()
                Dim row As DataRow = Query(f, "Select eTsecs, RSVNum From Rooms").Rows.Cast(Of DataRow).Single()
                Assert.Equal(f.tSecs1980(day1.Year, day1.Month, day1.Day, 17), CLng(row(0)))
                ' The reservation number is unchanged after the update.
                Assert.Equal("A1", row(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeReservation_RefusesATakenNumber_AndKeepsTheOriginalWhenTheInsertFails()
        Run(Sub(f)
                AddRoom(f, "Room 101", "R1")
                Dim day1 As Date = Date.Today.AddDays(1)
                AddBooking(f, "R1", day1, 10, day1, 15, "A1", "C7", "Ann Lee")
                AddBooking(f, "R1", day1.AddDays(5), 10, day1.AddDays(5), 15, "A2", "C8", "Bob Roe")
                FindBooking(f).EditButton1.PerformClick()
                Dim c As Form9 = Forms.Form9
                c.RSVBoxF1.Text = "A2"
                Pump(1500)
                Assert.True(c.ToolStripStatusLabel2.Available)
                ' A2 belongs to the other booking, so Okay stays off.
                Assert.False(c.OkayButton1.Enabled)
                c.RSVBoxF1.Text = "A3"
                Pump(1500)
                Assert.True(c.OkayButton1.Enabled)
                Refuse(f, "INSERT")
                c.OkayButton1.PerformClick()
                Assert.Contains("refused", Messages.Single())
                ' The refused insert shows the error, and the change form stays open.
                Assert.True(c.Visible)
                Query(f, "DROP TRIGGER refuse")
                c.CancelButton1.PerformClick()
                ' After Cancel, both A1 and A2 are still stored, so the failed insert did not lose
                ' the original booking.
                Assert.Equal({"A1", "A2"}, Query(f, "Select RSVNum From Rooms ORDER BY RSVNum").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
            End Sub)
    End Sub

End Class
