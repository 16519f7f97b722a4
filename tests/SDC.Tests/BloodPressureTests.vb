Imports SDC.My

Public Class BloodPressureTests
    ''' <summary>
    ''' Fills the systolic, diastolic and pulse boxes and clicks Btn1, which stores the reading. It
    ''' returns the same form so that a call can be chained, as the change-and-delete test does.
    ''' </summary>
    Private Shared Function Reading(form As SDC.FrmBPD, systolic As String, diastolic As String, pulse As String) As SDC.FrmBPD
        form.Txt2.Text = systolic
        form.Txt3.Text = diastolic
        form.Txt4.Text = pulse
        form.Btn1.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub Job8_ReadingsAreStoredListedWithAveragesAndCharted()
        Ui.Run(Sub()
                   ' F8 on the start panel opens the blood-pressure form. The test then reaches it
                   ' through the default instance MyProject.Forms.FrmBPD.
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F8)
                   Dim bpd = MyProject.Forms.FrmBPD
                   Reading(bpd, "120", "80", "70")
                   Reading(bpd, "130", "90", "81")
                   Assert.Equal(2, bpd.Dgv1.Rows.Count)
                   ' Column 5 of the second row holds the systolic average over both readings,
                   ' (120 + 130) / 2 = 125, read as a Long. The column itself must stay hidden.
                   Assert.Equal(125L, CLng(bpd.Dgv1(5, 1).Value))
                   Assert.False(bpd.Dgv1.Columns(5).Visible)
                   Dim legends = bpd.Cht1.Series.Select(Function(s) s.LegendText).ToList()
                   Assert.Equal({"Systolic", "Diastolic", "Pulse", "Avg systolic", "Avg diastolic", "Avg pulse"}, legends)
                   ' Series3 carries the third legend, Pulse, so its points are the two pulse
                   ' values in the order they were entered.
                   Assert.Equal({70.0, 81.0}, bpd.Cht1.Series("Series3").Points.Select(Function(p) p.YValue))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job8_RangeAndWholeNumberChecksRefuse()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F8)
                   Dim bpd = MyProject.Forms.FrmBPD
                   ' Each case gives systolic, diastolic, pulse and then the message key expected
                   ' in Txt6. The cases cover an empty value, the out-of-range values 49, 301, 39
                   ' and 161, and fractional values.
                   For Each check In {({"", "80", "70", "0119"}), ({"49", "80", "70", "0119"}), ({"120.5", "80", "70", "0118"}),
                                      ({"120", "301", "70", "0111"}), ({"120", "80.5", "70", "0110"}),
                                      ({"120", "80", "39", "0116"}), ({"120", "80", "161", "0116"}), ({"120", "80", "70.5", "0115"})}
                       ' Txt6 is cleared before each case so that Contains sees only the message
                       ' of the current case.
                       bpd.Txt6.Text = ""
                       Reading(bpd, check(0), check(1), check(2))
                       Assert.Contains(SDC.ModSDC.LngStr(check(3), "EN"), bpd.Txt6.Text)
                   Next
                   ' An unreadable date in Txt1 is refused even though the reading is valid.
                   ' Because no case stores a row, SDC_BPD must still be empty at the end.
                   bpd.Txt1.Text = "someday"
                   Reading(bpd, "120", "80", "70")
                   Assert.Contains(SDC.ModSDC.LngStr("0073", "EN"), bpd.Txt6.Text)
                   Assert.Empty(Ui.Query("SELECT `ID` FROM `SDC_BPD`"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job8_ClickedReadingIsChangedThenDeleted()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F8)
                   Dim bpd = Reading(MyProject.Forms.FrmBPD, "120", "80", "70")
                   ' Clicking row 0 loads its reading into the boxes and enables Btn2. The
                   ' following save updates that row instead of adding a new one, so Systole then
                   ' holds only 140.
                   Ui.ClickCell(bpd.Dgv1, 1, 0)
                   Assert.Equal("120", bpd.Txt2.Text)
                   Assert.True(bpd.Btn2.Enabled)
                   Reading(bpd, "140", "80", "70")
                   Assert.Equal({"140"}, Ui.Query("SELECT `Systole` FROM `SDC_BPD`"))
                   Ui.ClickCell(bpd.Dgv1, 1, 0)
                   bpd.Btn2.PerformClick()
                   Assert.Empty(Ui.Query("SELECT `ID` FROM `SDC_BPD`"))
                   Assert.Equal(0, bpd.Dgv1.Rows.Count)
                   Ui.ClickHeader(bpd)
                   Assert.True(bpd.Tim1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Job8_LocalDateIsStoredAsIsoAndAnUnreadableOneLeavesTheScreenUsable()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F8)
                   Dim bpd = MyProject.Forms.FrmBPD
                   ' Under nl-NL the date is typed day-month-year with an unpadded hour. It must
                   ' still be stored as ISO yyyy-MM-dd HH:mm:ss, which the query reads as text
                   ' through || ''.
                   Ui.InCulture("nl-NL", Sub()
                                             bpd.Txt1.Text = Today.ToString("d-M-yyyy") & " 9:05"
                                             Reading(bpd, "120", "80", "70")
                                         End Sub)
                   Assert.Equal({Today.ToString("yyyy-MM-dd") & " 09:05:00"}, Ui.Query("SELECT `Date` || '' FROM `SDC_BPD`"))
                   ' A reading whose date was stored as typed, as an earlier version did.
                   Ui.Query("INSERT INTO `SDC_BPD` (`Date`, `Systole`, `Diastole`, `Pulse`) VALUES ('someday', 120, 80, 70)")
                   ' The raw 'someday' row makes Btn4 throw a FormatException, but the form must
                   ' still be enabled afterwards.
                   Assert.ThrowsAny(Of FormatException)(Sub() bpd.Btn4.PerformClick())
                   Assert.True(bpd.Enabled)
               End Sub)
    End Sub
End Class
