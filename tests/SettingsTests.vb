''' <summary>Preferences, and the settings module it rests on.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub NewFolder_GetsACompleteSettingsFile()
        Run(Sub(f)
                Dim doc As New XmlDocument()
                doc.Load(f.settingsxml0)
                Dim expected As New List(Of String)
                ' Formatting with "00" gives the names Set01 to Set16, e.g. i = 7 gives "Set07=0".
                For i As Integer = 1 To 16
                    expected.Add("Set" & i.ToString("00") & "=0")
                Next
                expected.AddRange({"WinLeft=360", "WinTop=240", "WinWidth=806", "WinHeight=555"})
                ' The comparison is ordered, so the file must list the sixteen settings first and
                ' then the four window values, with nothing else at the root.
                Assert.Equal(expected, doc.DocumentElement.ChildNodes.Cast(Of XmlNode).Select(Function(n) n.Name & "=" & n.InnerText))
                Assert.Equal(Path.Combine(ProgramFolder(f), "Settings.xml"), f.settingsxml0)
            End Sub)
    End Sub

    <Fact>
    Public Sub NthField_CountsEmptyFields_AndGivesNothingPastTheLast()
        ' Field numbers start at 1, so field 2 of "255,105,180" is "105".
        Assert.Equal({"255", "105", "180"}, {NthField("255,105,180", ",", 1), NthField("255,105,180", ",", 2), NthField("255,105,180", ",", 3)})
        ' Three separators make four fields, and each of them is empty.
        Assert.Equal({"", "", "", ""}, {1, 2, 3, 4}.Select(Function(n) NthField(",,,", ",", n)))
        Assert.Equal("", NthField("1111,2222", ",", 3))
    End Sub

    <Fact>
    Public Sub Preferences_ShowsTheSavedSettings_AndOKSavesThemForTheOtherWindows()
        Run(Sub(f)
                AddRoom(f, "Suite 1", "R1")
                ' The saved Set12 value is what fills RoomBoxF1 when Preferences opens.
                SetSetting(f, "Set12", "Lobby")
                f.PreferencesToolStripMenuItem.PerformClick()
                Dim p As Preferences1 = Forms.Preferences1
                Assert.Equal("Lobby", p.RoomBoxF1.Text)
                Assert.False(p.CheckBox07.Checked)
                p.CheckBox07.Checked = True
                p.RoomBoxF1.Text = "Suite "
                ' An hour of 4 with "PM" is saved as 16 in Set15, i.e. 4 + 12.
                p.HourBoxF1.Text = "4" : p.Label9.Text = "PM"
                Press(p.DeafaultButton2)
                Press(p.ShowButton1)
                ' Pressing these two buttons shows no message.
                Assert.Empty(Messages)
                p.OKButton1.PerformClick()

                Dim doc As New XmlDocument()
                doc.Load(f.settingsxml0)
                ' Checking CheckBox07 is saved as Set10 = "1", and Set14 ends up as "255,105,180".
                Assert.Equal({"1", "Suite ", "16", "255,105,180"}, {"Set10", "Set12", "Set15", "Set14"}.Select(Function(n) doc.SelectSingleNode("Data/" & n).InnerText))
                Assert.Equal("1", set010)
                ' Other windows read the newly saved values: the add dialog prefills "Suite " and
                ' Book a room shows 4 PM.
                f.RoomAddToolStripMenuItem.PerformClick()
                Assert.Equal("Suite ", Forms.Form2.NameBoxF1.Text)
                Forms.Form2.Close()
                f.ReserveRoomsToolStripMenuItem.PerformClick()
                Assert.Equal({"4", "PM"}, {Forms.Form3.HourBoxF1.Text, Forms.Form3.Label7.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub Preferences_StoresTheDefaultHour_ForTextThatIsNoHour()
        Run(Sub(f)
                f.PreferencesToolStripMenuItem.PerformClick()
                Forms.Preferences1.HourBoxF1.Text = "ab" : Forms.Preferences1.Label9.Text = "AM"
                Forms.Preferences1.OKButton1.PerformClick()
                ' Text that is not an hour is saved as 15, and the "AM" label is not applied to
                ' it.
                Assert.Equal("15", set015)
                f.PreferencesToolStripMenuItem.PerformClick()
                ' Reopening shows the stored 15 in 12-hour form, 3 PM.
                Assert.Equal({"3", "PM"}, {Forms.Preferences1.HourBoxF1.Text, Forms.Preferences1.Label9.Text})
            End Sub)
    End Sub

End Class
