''' <summary>Jobs 2, 13, 14 and 15: the day view, booking, managing and changing reservations.</summary>
Public Class ReservationTests

    ' Opens Book a room from the Reservation menu for tomorrow 3 PM to the day after, 10 AM (the
    ' default hours), with the given reservation number and customer.
    Private Function OpenBooking(ByVal f As Form1, ByVal number As String, ByVal customer As String) As Form3
        f.ReserveRoomsToolStripMenuItem.PerformClick()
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
                Assert.Equal({"Room 101", "Room 102"}, b.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                b.ListView3.Items(1).Selected = True
                Pump(1500)
                Assert.True(b.OkayButton1.Enabled)
                b.OkayButton1.PerformClick()

                Dim row As DataRow = Query(f, "Select sTsecs, eTsecs, RoomSecs, RSVNum, x1 From Rooms").Rows.Cast(Of DataRow).Single()
                Dim day1 As Date = Date.Today.AddDays(1), day2 As Date = Date.Today.AddDays(2)
                Assert.Equal(f.tSecs1980(day1.Year, day1.Month, day1.Day, 15), CLng(row(0)))
                Assert.Equal(f.tSecs1980(day2.Year, day2.Month, day2.Day, 10), CLng(row(1)))
                Assert.Equal({"R2", "A100", "C7"}, {row(2), row(3), row(4)})

                f.DateTimePicker1.Value = day1
                Assert.Equal(2, f.ListView1.Items.Count)
                Dim booked As ListViewItem = f.ListView1.Items(1)
                Assert.Equal(Color.HotPink.ToArgb(), booked.SubItems(16).BackColor.ToArgb())
                Assert.NotEqual(Color.HotPink.ToArgb(), booked.SubItems(15).BackColor.ToArgb())
                Assert.NotEqual(Color.HotPink.ToArgb(), f.ListView1.Items(0).SubItems(16).BackColor.ToArgb())
                Press(f.NxtButton1)
                Assert.Equal(day2.Day.ToString(), f.DayBox1.Text)
                booked = f.ListView1.Items(1)
                Assert.Equal(Color.HotPink.ToArgb(), booked.SubItems(10).BackColor.ToArgb())
                Assert.NotEqual(Color.HotPink.ToArgb(), booked.SubItems(11).BackColor.ToArgb())
            End Sub)
    End Sub

End Class
