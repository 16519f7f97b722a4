Imports SDC

Public Class RulesTests
    <Fact>
    Public Sub Job15_LocationServiceSetsPositionForSunTimes()
        ' The assertions below expect the panel to take its position from these variables when it
        ' starts.
        Environment.SetEnvironmentVariable("GEO_LATITUDE", "52.37")
        Environment.SetEnvironmentVariable("GEO_LONGITUDE", "4.89")
        ' The shared position is saved first so that Finally can put it back for the later tests
        ' that run in this process.
        Dim position = {Legacy.Latitude, Legacy.Longitude}
        Try
            Ui.Run(Sub()
                       Dim panel = Ui.StartPanel("Language", "EN")
                       Assert.Equal(52.37, Legacy.Latitude)
                       Assert.Equal(4.89, Legacy.Longitude)
                       Assert.Matches("Latitude +52\.37000", panel.Lbl1.Text)
                       ' Sunrise must come before sunset on both the longest and the shortest day.
                       ' The day is the failure message.
                       For Each day In {#2024-06-21#, #2024-12-21#}
                           Assert.True(CDate(Legacy.SunRise(day)) < CDate(Legacy.SunSet(day)), day.ToString())
                       Next
                       ' At latitude 52.37 the summer day is expected to last more than sixteen
                       ' hours.
                       Assert.True(CDate(Legacy.SunSet(#2024-06-21#)) - CDate(Legacy.SunRise(#2024-06-21#)) > TimeSpan.FromHours(16))
                   End Sub)
            ' St. John's is three and a half hours behind UTC in winter.
            Environment.SetEnvironmentVariable("TZ", "America/St_Johns")
            ' TimeZoneInfo caches the local zone, so the cache is cleared for the new TZ to reach
            ' SunRise.
            TimeZoneInfo.ClearCachedData()
            Legacy.Latitude = 47.56
            Legacy.Longitude = -52.71
            Assert.StartsWith("07:", Legacy.SunRise(#2024-12-21#))
            ' Far north the sun does not rise in December: a message says so, and the times still come.
            Legacy.Latitude = 78.22
            Legacy.Longitude = 15.65
            ' Dismissing closes and counts the modal boxes opened during the calls. Two are
            ' expected across the rise and set calls, and both calls must still return HH:mm text.
            Ui.Run(Sub() Assert.Equal(2, Ui.Dismissing(Sub() Assert.Matches("^\d\d:\d\d \d\d:\d\d$", Legacy.SunRise(#2024-12-21#) & " " & Legacy.SunSet(#2024-12-21#)))))
        Finally
            ' Position, TZ and location variables are reset even when an assertion fails, so a
            ' failure does not leak into other tests.
            Legacy.Latitude = position(0)
            Legacy.Longitude = position(1)
            Environment.SetEnvironmentVariable("TZ", Nothing)
            TimeZoneInfo.ClearCachedData()
            Environment.SetEnvironmentVariable("GEO_LATITUDE", Nothing)
            Environment.SetEnvironmentVariable("GEO_LONGITUDE", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub Job16_TijdDatesOfEasterSummerAndWinterTimeAndNthWeekday()
        ' The years chosen put Easter both in March and in late April, one of them on its latest
        ' possible day.
        Assert.Equal(#2024-03-31#, Tijd.Easter(2024))
        Assert.Equal(#2025-04-20#, Tijd.Easter(2025))
        Assert.Equal(#2000-04-23#, Tijd.Easter(2000))
        Assert.Equal(#2038-04-25#, Tijd.Easter(2038))
        Assert.Equal(#2024-03-31 01:00#, Tijd.CalculateSummerTime(2024))
        Assert.Equal(#2025-10-26 01:00#, Tijd.CalculateWinterTime(2025))
        ' The arguments are weekday, occurrence, month and year. September has five Mondays but
        ' only four Tuesdays, so asking for a fifth Tuesday is expected to give Nothing.
        Assert.Equal(#2024-05-12#, Tijd.FindDayInMonth(DayOfWeek.Sunday, 2, 5, 2024))
        Assert.Equal(#2024-09-17#, Tijd.FindDayInMonth(DayOfWeek.Tuesday, 3, 9, 2024))
        Assert.Equal(#2024-09-30#, Tijd.FindDayInMonth(DayOfWeek.Monday, 5, 9, 2024))
        Assert.Equal(Nothing, Tijd.FindDayInMonth(DayOfWeek.Tuesday, 5, 9, 2024))
    End Sub

    <Fact>
    Public Sub Job16_WeekWithYearIsTheIsoWeek()
        Dim day = #2015-01-01#
        Do While day < #2031-01-01#
            ' (DayOfWeek+6) Mod 7 counts Monday as 0 and Sunday as 6, so a Monday moves forward
            ' three days and a Sunday back three, landing on that week's Thursday.
            Dim thursday = day.AddDays(3 - (CInt(day.DayOfWeek) + 6) Mod 7)
            ' The ISO week belongs to the Thursday's year, and its number counts sevens in the
            ' Thursday's day of year. For example, day 10 gives (10-1)\7+1 = 2.
            Assert.Equal($"{thursday.Year}-{(thursday.DayOfYear - 1) \ 7 + 1:00}", Tijd.WeekWithYear(day))
            day = day.AddDays(1)
        Loop
    End Sub

    <Fact>
    Public Sub Job16_FunctionsPruneFilesAndEncodeBase64()
        Dim folder = Path.Combine(Path.GetTempPath(), "sdc-files-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        For Each age In {1, 2, 8, 9, 10}
            Dim name = Path.Combine(folder, $"D_{age:00}.sql64")
            File.WriteAllText(name, $"age {age}")
            ' Both creation and write times are set back, so the age holds whichever timestamp the
            ' method reads.
            File.SetCreationTime(name, Now.AddDays(-age))
            File.SetLastWriteTime(name, Now.AddDays(-age))
        Next
        ' The files are 1, 2, 8, 9 and 10 days old. The assertion expects the three newest to
        ' stay, even though one is over seven days old, and the two oldest to go.
        Functions.DeleteFilesAfter(7, 3, folder, "D_*.sql64")
        Assert.Equal({"D_01.sql64", "D_02.sql64", "D_08.sql64"}, Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))

        File.WriteAllText(Path.Combine(folder, "I_1.txt"), "same")
        File.WriteAllText(Path.Combine(folder, "I_2.txt"), "same")
        File.WriteAllText(Path.Combine(folder, "I_3.txt"), "other")
        File.WriteAllText(Path.Combine(folder, "I_4.txt"), "other")
        File.WriteAllText(Path.Combine(folder, "I_5.txt"), "same")
        ' Only a file equal to the next file in name order is expected to go. I_1 and I_3 are
        ' removed, while I_5 stays even though it matches I_2.
        Functions.DeleteIdenticalFiles(folder, "I_*.txt")
        Assert.Equal({"I_2.txt", "I_4.txt", "I_5.txt"}, Directory.GetFiles(folder, "I_*").Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))

        Assert.Equal("SGk=", Functions.Base64Encode("Hi"))
        ' The round trip through accented letters and the euro sign checks that encoding and
        ' decoding use the same byte encoding.
        Assert.Equal("Dag één €", Functions.Base64Decode(Functions.Base64Encode("Dag één €")))
        ' Invalid input is expected to give back an error text instead of throwing.
        Assert.StartsWith("Error Is base64.Decode", Functions.Base64Decode("not base64!"))
    End Sub

    <Fact>
    Public Sub Job16_ProgramSettingsAndLog()
        ' A fresh data folder starts with no stored settings, so the first read returns the
        ' default.
        Ui.NewDataFolder()
        Assert.Equal("fallback", Program.GetSetting("Colour", "fallback"))
        ' The apostrophe checks that the value is quoted. The second write must replace the row,
        ' leaving only one.
        Program.SetSetting("Colour", "it's red")
        Program.SetSetting("Colour", "blue")
        Assert.Equal("blue", Program.GetSetting("Colour", "fallback"))
        Assert.Single(Ui.Query("SELECT `KValue` FROM `SDC_SET` WHERE `KName` = 'Colour'"))

        Program.WriteLog("first")
        Program.WriteLog("second")
        ' The log file is named by today's date inside Program.Path. Slashes are normalised
        ' because either separator may appear in the path.
        Assert.Equal(Path.Combine(Program.Path, $"SDC_LOG_{Today:yyyyMMdd}.log").Replace("/", "\"), Program.Logfile().Replace("/", "\"))
        Dim lines = File.ReadAllLines(Program.Logfile())
        ' Each line starts with a millisecond timestamp, and the two writes are expected as the
        ' last two lines in order.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3} first$", lines(lines.Length - 2))
        Assert.EndsWith(" second", lines.Last())
    End Sub

    <Fact>
    Public Sub Job16_VCalendarEventEscapesTextAndSetsAlarm()
        Dim start = #2024-03-31 07:15#
        ' The description is escaped: comma and semicolon get a backslash, and a backslash is
        ' doubled.
        Dim withAlarm = VCalendar.VEVENT(start, start, "SDC", "a,b;c\d", "Sum", "", 15, True, VCalendar.Busy)
        Assert.Contains("DESCRIPTION:a\,b\;c\\d" & vbNewLine, withAlarm)
        ' Both CRLF and a lone LF in the summary become the two characters \n.
        Assert.Contains("SUMMARY:1\n2\n3" & vbNewLine, VCalendar.VEVENT(start, start, "SDC", "", "1" & vbCrLf & "2" & vbLf & "3", "", -1, False, 9))
        Assert.Contains("DTSTART;TZID=" & TimeZoneInfo.Local.StandardName & ":20240331T071500", withAlarm)
        Assert.Contains("X-MICROSOFT-CDO-ALLDAYEVENT:TRUE", withAlarm)
        Assert.Contains("X-MICROSOFT-CDO-BUSYSTATUS:BUSY", withAlarm)
        ' An alarm value of 15 gives a trigger 15 minutes before the start, 0 gives one at the
        ' start, and -1 gives no alarm at all.
        Assert.Contains("TRIGGER;VALUE=DURATION:-PT15M", withAlarm)
        Assert.Contains("TRIGGER;VALUE=DURATION:PT0M", VCalendar.VEVENT(start, start, "SDC", "", "", "", 0, False, VCalendar.Free))
        Dim noAlarm = VCalendar.VEVENT(start, start, "SDC", "", "", "", -1, False, 9)
        Assert.DoesNotContain("VALARM", noAlarm)
        ' A status of 9 writes no busy-status line, and the event text ends without a trailing
        ' line break.
        Assert.DoesNotContain("BUSYSTATUS", noAlarm)
        Assert.EndsWith("END:VEVENT", noAlarm)
    End Sub
End Class
