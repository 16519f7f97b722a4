Imports SDC.My

Public Class CalendarTests
    ''' <summary>
    ''' Opens the calendar form with F5 on the main form, sets the year range and ticks the one
    ''' radio option numbered by icsOption (1 to 4), unticking the other three, then clicks Btn1 to
    ''' build.
    ''' </summary>
    Private Shared Function Build(fromYear As String, toYear As String, Optional icsOption As Integer = 1) As SDC.FrmCAL
        Ui.Press(MyProject.Forms.FrmSDC, Keys.F5)
        Dim cal = MyProject.Forms.FrmCAL
        cal.Txt1.Text = fromYear
        cal.Txt2.Text = toYear
        cal.Rbt1.Checked = icsOption = 1
        cal.Rbt2.Checked = icsOption = 2
        cal.Rbt3.Checked = icsOption = 3
        cal.Rbt4.Checked = icsOption = 4
        cal.Btn1.PerformClick()
        Return cal
    End Function

    <Fact>
    Public Sub Job5_BuildingAYearFillsEveryDayAndARerunReplacesIt()
        Ui.Run(Sub()
                   Ui.StartPanel("Language", "EN")
                   ' Building 2024 twice must leave 366 rows, not 732: 2024 is a leap year, and a
                   ' rerun replaces the year's rows.
                   For run = 1 To 2
                       Build("2024", "2024")
                       Assert.Equal(366, Ui.Query("SELECT `ID` FROM `SDC_CAL`").Count)
                   Next
                   Assert.Equal({"Monday;2024-01;New Years Day"}, Ui.Query("SELECT `Day` || ';' || `Week` || ';' || `Description` FROM `SDC_CAL` WHERE `Date` = '2024-01-01'"))
                   Assert.Equal({"Sunday;2024-13;Easter Sunday, Start of summer time, Weekend"}, Ui.Query("SELECT `Day` || ';' || `Week` || ';' || `Description` FROM `SDC_CAL` WHERE `Date` = '2024-03-31'"))
                   Assert.Equal({"Saturday;2024-17;Kings Day, Weekend"}, Ui.Query("SELECT `Day` || ';' || `Week` || ';' || `Description` FROM `SDC_CAL` WHERE `Date` = '2024-04-27'"))
                   ' 30 December 2024 falls in ISO week 2025-01 because that week holds Thursday 2
                   ' January 2025. Its description is empty.
                   Assert.Equal({"Monday;2025-01;"}, Ui.Query("SELECT `Day` || ';' || `Week` || ';' || `Description` FROM `SDC_CAL` WHERE `Date` = '2024-12-30'"))
                   ' 2024 starts on a Monday and has 52 weeks plus two days, so it has 52
                   ' Saturdays and 52 Sundays, 104 in all. LIKE '%Weekend' also catches holidays
                   ' whose text ends in Weekend.
                   Assert.Equal(104, Ui.Query("SELECT `ID` FROM `SDC_CAL` WHERE `Description` LIKE '%Weekend'").Count)
                   Assert.Equal(2, Ui.Query("SELECT `ID` FROM `SDC_CAL` WHERE `Description` LIKE '%Start of Ramadan%' OR `Description` LIKE '%Eid al-Fitr%'").Count)
                   Assert.Equal({"2024-02-06"}, Ui.Query("SELECT `Date` || '' FROM `SDC_CAL` WHERE `Description` LIKE '%Isra and Miraj%'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job5_IcsHoldsHolidaysSunTimesOrBoth()
        Ui.Run(Sub()
                   Ui.StartPanel("Language", "EN")
                   ' SDC.ics is rewritten by each Build. events() counts the VEVENT blocks in the
                   ' latest file, since Split returns one more piece than there are separators.
                   Dim ics = Path.Combine(SDC.Program.Path, "SDC.ics")
                   Dim events = Function() File.ReadAllText(ics).Split({"BEGIN:VEVENT"}, StringSplitOptions.None).Length - 1
                   Build("2024", "2024", 2)
                   ' With option 2, every day whose description is neither empty nor plain Weekend
                   ' becomes one event.
                   Dim labelled = Ui.Query("SELECT `ID` FROM `SDC_CAL` WHERE `Description` NOT IN ('', 'Weekend')").Count
                   Assert.Equal(labelled, events())
                   Assert.StartsWith("BEGIN:VCALENDAR", File.ReadAllText(ics))
                   Build("2024", "2024", 3)
                   ' Option 3 writes three events per day, 366 × 3 = 1098 for 2024, including one
                   ' titled Sunrise.
                   Assert.Equal(366 * 3, events())
                   Assert.Contains("SUMMARY:Sunrise", File.ReadAllText(ics))
                   Build("2024", "2024", 4)
                   ' Option 4 writes both sets, so the count is the sum of options 2 and 3.
                   Assert.Equal(labelled + 366 * 3, events())
                   Assert.EndsWith("END:VCALENDAR", File.ReadAllText(ics).TrimEnd())
               End Sub)
    End Sub

    <Fact>
    Public Sub Job5_YearChecksRefuseWithTheirMessages()
        Ui.Run(Sub()
                   Ui.StartPanel("Language", "EN")
                   ' The cases are a non-numeric year, 1899 and 2101 outside the accepted range
                   ' (both with the same key), and a from-year later than the to-year.
                   For Each check In {({"20x4", "2024", "0041"}), ({"1899", "2024", "0043"}), ({"2024", "2101", "0043"}), ({"2025", "2024", "0042"})}
                       Dim cal = Build(check(0), check(1))
                       ' A refused build keeps the form open, and Txt3 ends with the message and a
                       ' line break. Closing the form lets the next Build get a new default
                       ' instance.
                       Assert.True(cal.Visible)
                       Assert.EndsWith(SDC.ModSDC.LngStr(check(2), "EN") & vbCrLf, cal.Txt3.Text)
                       cal.Close()
                   Next
                   ' No case built a year, so SDC_CAL must still be empty.
                   Assert.Empty(Ui.Query("SELECT `ID` FROM `SDC_CAL`"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job6_ViewShowsChosenYearFilteredAndRemembersBoth()
        Ui.Run(Sub()
                   Ui.StartPanel("Language", "EN")
                   ' Building two years gives the view a choice of years.
                   Build("2024", "2025")
                   Ui.Press(MyProject.Forms.FrmSDC, Keys.F6)
                   Dim vew = MyProject.Forms.FrmVEW
                   Assert.True(vew.Cbx1.Checked)
                   vew.Cmb1.SelectedIndex = vew.Cmb1.FindStringExact("2024")
                   Dim labelled = Ui.Query("SELECT `ID` FROM `SDC_CAL` WHERE `Date` LIKE '2024%' AND `Description` NOT IN ('', 'Weekend')").Count
                   ' With Cbx1 ticked, only the labelled days of 2024 are listed; with it
                   ' unticked, all 366 days appear.
                   Assert.Equal(labelled, vew.Dgv1.Rows.Count)
                   vew.Cbx1.Checked = False
                   Assert.Equal(366, vew.Dgv1.Rows.Count)
                   ' Btn1 closes the view. On reopening, the year 2024 and the unticked filter
                   ' must both be restored.
                   vew.Btn1.PerformClick()

                   Ui.Press(MyProject.Forms.FrmSDC, Keys.F6)
                   vew = MyProject.Forms.FrmVEW
                   Assert.Equal("2024", vew.Cmb1.Text)
                   Assert.False(vew.Cbx1.Checked)
                   Assert.Equal(366, vew.Dgv1.Rows.Count)
                   ' Row 365, the last of 366, holds 31 December 2024 in column 1.
                   Assert.Equal(#2024-12-31#, CDate(vew.Dgv1(1, 365).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job6_ViewSaysWhenTheRememberedYearHasNoCalendar()
        Ui.Run(Sub()
                   ' No calendar was built, so the remembered year 2023 has no rows and the view
                   ' shows the message for that case.
                   Ui.Press(Ui.StartPanel("Language", "EN", "Year", "2023"), Keys.F6)
                   Assert.Contains(SDC.ModSDC.LngStr("0095", "EN"), MyProject.Forms.FrmVEW.Txt1.Text)
               End Sub)
    End Sub
End Class
