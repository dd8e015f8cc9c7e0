''' <summary>The main window: the day view, booking details, locating the data file, web pages, About, the window's place and size, and the date rules the day view rests on.</summary>
Public Class MainWindowTests

    Private Function Booked(ByVal f As Form1, ByVal hour As Integer) As Boolean
        ' Column 0 holds the room name, so hour h is subitem h + 1; for example, hour 10 is
        ' subitem 11. Colours are compared as ARGB values because Color equality also compares how
        ' the colour was named.
        Return f.ListView1.Items(0).SubItems(hour + 1).BackColor.ToArgb() = Color.HotPink.ToArgb()
    End Function

    <Fact>
    Public Sub DayView_TodayAndPreviousDay_RedrawTheRoomsHours()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                ' The booking is for room R1, today from 10 to 12.
                AddBooking(f, "R1", Date.Today, 10, Date.Today, 12, "A1", "0", "0")
                ' Moving the picker to tomorrow redraws the day view without today's booking.
                f.DateTimePicker1.Value = Date.Today.AddDays(1)
                Assert.False(Booked(f, 10))
                Press(f.TodayButton1)
                Assert.Equal({Date.Today.Year.ToString(), Date.Today.Month.ToString(), Date.Today.Day.ToString()}, {f.YearBox1.Text, f.MonthBox1.Text, f.DayBox1.Text})
                Assert.True(Booked(f, 10) And Booked(f, 11))
                ' Hours 10 and 11 are coloured but 12 is not: the end hour is not part of the
                ' booking.
                Assert.False(Booked(f, 9) Or Booked(f, 12))
                Press(f.PrvButton1)
                ' The previous day redraws with yesterday's date, and hour 10 is clear there.
                Assert.Equal(Date.Today.AddDays(-1).Day.ToString(), f.DayBox1.Text)
                Assert.False(Booked(f, 10))
            End Sub)
    End Sub

    <Fact>
    Public Sub PrevAndNextDay_CrossMonthAndYearEnds_AndKnowLeapYears()
        Run(Sub(f)
                Assert.Equal({2024, 3, 4}, f.PrevDay(2024, 3, 5))
                ' 2024 is divisible by 4, so February has 29 days.
                Assert.Equal({2024, 2, 29}, f.PrevDay(2024, 3, 1))
                Assert.Equal({2023, 2, 28}, f.PrevDay(2023, 3, 1))
                Assert.Equal({2023, 12, 31}, f.PrevDay(2024, 1, 1))
                Assert.Equal({2024, 2, 29}, f.NextDay(2024, 2, 28))
                ' 2100 is a century year not divisible by 400, so it has no 29 February.
                Assert.Equal({2100, 3, 1}, f.NextDay(2100, 2, 28))
                ' 2000 is divisible by 400, so it keeps 29 February.
                Assert.Equal({2000, 3, 1}, f.NextDay(2000, 2, 29))
                Assert.Equal({2024, 5, 1}, f.NextDay(2024, 4, 30))
                Assert.Equal({2025, 1, 1}, f.NextDay(2024, 12, 31))
                ' A month out of range (13) gives 0 days.
                Assert.Equal(0, f.mDays(13, 2024))
            End Sub)
    End Sub

    <Fact>
    Public Sub Seconds1980_GoBackToTheSameDateAndHour()
        Run(Sub(f)
                ' 1 day plus 1 hour is 86400 + 3600 = 90000, so the count is 0 at hour 0 of 1
                ' January 1980.
                Assert.Equal(90000L, f.tSecs1980(1980, 1, 2, 1))
                ' GetDate1980 turns the count back into year, month, day and hour, including a
                ' leap day.
                Assert.Equal({2024, 2, 29, 23}, f.GetDate1980(f.tSecs1980(2024, 2, 29, 23)))
                ' The last hour of 2024 lies exactly 3600 seconds before the first hour of 2025.
                Assert.Equal(f.tSecs1980(2025, 1, 1, 0) - 3600, f.tSecs1980(2024, 12, 31, 23))
            End Sub)
    End Sub

    <Fact>
    Public Sub BookingDetails_ShowTheSelectedHoursReservation_AndItsInfoButtonsOpenTheManagers()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                AddBooking(f, "R1", Date.Today, 10, Date.Today, 13, "A1", "C7", "Ann Lee")
                ' RoomRead redraws the day view with the new booking of 10 to 13.
                f.RoomRead()
                f.HoursBoxF1.Text = "11"
                ' The list keeps its selection once it has a window handle (the main window itself is never shown).
                Assert.NotEqual(IntPtr.Zero, f.ListView1.Handle)
                f.ListView1.Items(0).Selected = True
                ' Hour 11 falls inside the booking, which shows its start hour 13 as 1 PM and 10
                ' as 10 AM.
                Assert.Equal({"A1", "C7", "10", "AM", "1", "PM"}, {f.RSVBoxF1.Text, f.CNumberBoxF1.Text, f.HourBoxF1.Text, f.Label7.Text, f.HourBoxF2.Text, f.Label8.Text})
                Assert.Equal(Date.Today.ToLongDateString(), f.DateBoxF1.Text)
                Press(f.HourButton2)
                ' One step forward from 11 gives hour 12, shown as 0 PM, which is still booked.
                Assert.Equal({"0", "PM", "A1"}, {f.HoursBoxF1.Text, f.Label4.Text, f.RSVBoxF1.Text})
                Press(f.HourButton2)
                ' The next step reaches hour 13, the end hour, which is not booked, so the
                ' reservation box empties. Stepping back to 12 brings A1 back.
                Assert.Equal({"1", "PM", ""}, {f.HoursBoxF1.Text, f.Label4.Text, f.RSVBoxF1.Text})
                Press(f.HourButton1)
                Assert.Equal("A1", f.RSVBoxF1.Text)

                Press(f.RSVButton1)
                ' The info buttons open the managers with the booking's numbers already filled in.
                Assert.Equal("A1", Forms.Form8.NumberBoxF1.Text)
                Press(f.CustomerButton1)
                Assert.Equal("C7", Forms.Form5.NumberBoxF1.Text)
            End Sub)
    End Sub

    ' Picks a file in the open dialog that the click brings up.
    Private Sub Pick(ByVal file As String)
        ' OnModal runs once the harness's watcher finds the open dialog.
        OnModal = Sub(dialog)
                      Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                      Dim owner As Object = dialog.GetType().GetField("owner", flags).GetValue(dialog)
                      CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner), ComboBox).Text = file
                      ' The file name box and the Open button are non-public fields, reached by
                      ' reflection through the dialog's owner.
                      CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(owner), Button).PerformClick()
                  End Sub
    End Sub

    <Fact>
    Public Sub LocateDataFile_CopiesAFileNamedData01955_AndRefusesAnotherName()
        Run(Sub(f)
                Dim picked As String = Path.Combine(Path.GetTempPath(), "rsv123-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(picked)
                File.Copy(f.myPath, Path.Combine(picked, "Other.accdb"))
                File.Copy(f.myPath, Path.Combine(picked, "Data01955.accdb"))
                ' The program's own file is emptied so that a later copy shows in its length.
                File.WriteAllText(f.myPath, "")

                Pick(Path.Combine(picked, "Other.accdb"))
                f.ToolStripStatusLabel4.PerformClick()
                Pump(400)
                Assert.Equal({"Please select a file whose name is Data01955.accdb"}, Messages)
                ' A file with another name gives the message and leaves the data file at 0 bytes.
                Assert.Equal(0L, New FileInfo(f.myPath).Length)

                Pick(Path.Combine(picked, "Data01955.accdb"))
                f.ToolStripStatusLabel4.PerformClick()
                Pump(1800)
                ' The picked file is copied over the data file, so the two lengths match.
                Assert.Equal(New FileInfo(Path.Combine(picked, "Data01955.accdb")).Length, New FileInfo(f.myPath).Length)
                Assert.Equal("The date file has been successfully copied.  Please restart the application.", f.ToolStripStatusLabel4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WebPages_AskFirst_OrGoStraightToTheBrowserWhenSetNotTo()
        Run(Sub(f)
                f.SupportToolStripMenuItem.PerformClick()
                ' The message box is answered No (the harness default), so no page opens.
                Assert.Equal({"Access developer's web site?"}, Messages)
                SetSetting(f, "Set01", "1")
                ' Process.Start(url): Mono here has no browser to hand the address to.
                Assert.Throws(Of ComponentModel.Win32Exception)(Sub() f.MyAppsWebsiteToolStripMenuItem.PerformClick())
                ' Only the first question was recorded.
                Assert.Single(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub About_ShowsTheProgramsTexts_AndItsButtonClosesIt()
        Run(Sub(f)
                Dim shown As String() = Nothing
                OnModal = Sub(box)
                              Dim about As Startup1 = CType(box, Startup1)
                              shown = {about.TitleLabel1.Text, about.VersionLabel1.Text, about.CopyrightLabel1.Text, about.DescriptionLabel1.Text}
                              ' The OK button hides the About box, as the Visible check after the
                              ' click confirms.
                              about.OKButton1.PerformClick()
                          End Sub
                f.AboutMyAppToolStripMenuItem.PerformClick()
                Assert.Equal({"RSV123", "Version 1.0.0b", "2012 © Brightfield", "RSV123 is an easy solution to managing and organizing hotel room reservations."}, shown)
                Assert.False(Forms.Startup1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub MovingAndResizingTheWindow_WriteItsPlaceAndSize_ForTheNextLoad()
        Run(Sub(f)
                f.Left = 420 : f.Top = 310
                f.Size = New Size(900, 640)
                ' OnResizeEnd is protected and is called by reflection; the place and size it
                ' writes are then read back into set0a to set0d.
                GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
                ReadSettings()
                Assert.Equal({"420", "310", "900", "640"}, {set0a, set0b, set0c, set0d})
                f.Left = -40
                ReadSettings()
                ' Changing Left alone, with no OnResizeEnd, is enough to rewrite the place: a left
                ' edge of -40 is stored as 360 and 240.
                Assert.Equal({"360", "240"}, {set0a, set0b})
            End Sub)
    End Sub

End Class
