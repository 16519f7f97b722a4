Imports SDC.My

Public Class WeightAndStepsTests
    <Fact>
    Public Sub Job9_WeightIsStoredWithBmiThenChangedAndDeleted()
        Ui.Run(Sub()
                   ' Length 180 is the height in centimetres. F9 on the panel opens the weight
                   ' form.
                   Ui.Press(Ui.StartPanel("Language", "EN", "Length", "180"), Keys.F9)
                   Dim bmi = MyProject.Forms.FrmBMI
                   ' The header click reaches the form's CellClick handler as row -1, as Windows
                   ' delivers it, before the new entry is typed.
                   Ui.ClickHeader(bmi)
                   ' Under nl-NL the date is typed day first, yet it is expected to be stored as
                   ' yyyy-MM-dd.
                   Ui.InCulture("nl-NL", Sub()
                                             bmi.Txt1.Text = Today.ToString("d-M-yyyy")
                                             bmi.Txt3.Text = "81"
                                             bmi.Btn1.PerformClick()
                                         End Sub)
                   ' BMI is weight over height in metres squared: 81 / 1.80² = 25.0.
                   Assert.Equal({Today.ToString("yyyy-MM-dd") & ";25.0"}, Ui.Query("SELECT `Date` || ';' || `BMI` FROM `SDC_BMI`"))
                   Assert.Equal(1, bmi.Dgv1.Rows.Count)
                   Assert.Equal({"Weight", "BMI", "Avg weight", "Avg BMI"}, bmi.Cht1.Series.Select(Function(s) s.LegendText))
                   ' Clicking the row selects the stored record, so the next save changes it
                   ' instead of adding a row: 90 / 3.24 = 27.8.
                   Ui.ClickCell(bmi.Dgv1, 1, 0)
                   bmi.Txt3.Text = "90"
                   bmi.Btn1.PerformClick()
                   Assert.Equal({"27.8"}, Ui.Query("SELECT `BMI` FROM `SDC_BMI`"))
                   Ui.ClickCell(bmi.Dgv1, 1, 0)
                   ' With the row selected again, the second button deletes it.
                   bmi.Btn2.PerformClick()
                   Assert.Empty(Ui.Query("SELECT `ID` FROM `SDC_BMI`"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job12_SettingsReachWeightAndStepsAtOnceAndNoHeightGivesBmiAndMetresZero()
        Ui.Run(Sub()
                   ' With no Length setting, both BMI and metres are expected to be stored as 0.
                   Dim panel = Ui.StartPanel("Language", "EN")
                   Ui.Press(panel, Keys.F9)
                   MyProject.Forms.FrmBMI.Txt3.Text = "81"
                   MyProject.Forms.FrmBMI.Btn1.PerformClick()
                   Assert.Equal({"0"}, Ui.Query("SELECT `BMI` FROM `SDC_BMI`"))
                   MyProject.Forms.FrmBMI.Close()
                   Ui.Press(panel, Keys.F10)
                   Ui.InCulture("nl-NL", Sub()
                                             MyProject.Forms.FrmSTP.Txt1.Text = "1-7-2024"
                                             MyProject.Forms.FrmSTP.Txt2.Text = "8000"
                                             MyProject.Forms.FrmSTP.Btn1.PerformClick()
                                         End Sub)
                   Assert.Equal({"2024-07-01;0"}, Ui.Query("SELECT `Date` || ';' || `MTR` FROM `SDC_STP`"))
                   MyProject.Forms.FrmSTP.Close()

                   ' F12 opens the personal-data form. Its values must reach the weight and steps
                   ' forms without restarting the panel.
                   Ui.Press(panel, Keys.F12)
                   Dim log = MyProject.Forms.FrmLOG
                   log.Txt1.Text = "1970-05-20"
                   log.Txt2.Text = "180"
                   log.Cbx1.Checked = True
                   log.Btn1.PerformClick()
                   Ui.Press(panel, Keys.F9)
                   MyProject.Forms.FrmBMI.Txt3.Text = "81"
                   MyProject.Forms.FrmBMI.Btn1.PerformClick()
                   ' Only the new row gets BMI 25, and the earlier row keeps 0.
                   Assert.Equal({"0", "25"}, Ui.Query("SELECT `BMI` FROM `SDC_BMI` ORDER BY `ID`"))
                   MyProject.Forms.FrmBMI.Close()
                   Ui.Press(panel, Keys.F10)
                   MyProject.Forms.FrmSTP.Txt2.Text = "8000"
                   MyProject.Forms.FrmSTP.Btn1.PerformClick()
                   ' 8000 steps give 5976 metres, a step of 0.747 m, the same step as the
                   ' Male=True case in the next test.
                   Assert.Equal({"0", "5976"}, Ui.Query("SELECT `MTR` FROM `SDC_STP` ORDER BY `ID`"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job10_MetresFollowFromHeightSexAndSteps()
        ' Each pair holds the Male setting and the expected metres for 10000 steps: 0.747 m a step
        ' for True and 0.7434 m for False.
        For Each sex In {({"True", "7470"}), ({"False", "7434"})}
            Ui.Run(Sub()
                       ' Each case starts on a fresh data folder, so the single queried row is the
                       ' one just saved.
                       Ui.Press(Ui.StartPanel("Language", "EN", "Length", "180", "Male", sex(0), "Birth", "1970-05-01"), Keys.F10)
                       Dim stp = MyProject.Forms.FrmSTP
                       Ui.ClickHeader(stp)
                       stp.Txt2.Text = "10000"
                       stp.Btn1.PerformClick()
                       Assert.Equal({sex(1)}, Ui.Query("SELECT `MTR` FROM `SDC_STP`"))
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Job10_NormsComeFromLifetimeTableByAge()
        ' Age in whole years from the birth year: 40 falls in 20-65, 70 in 66-75.
        For Each norm In {({(Today.Year - 40) & "-05-01", "3000", "7000", "11500"}), ({(Today.Year - 70) & "-05-01", "3000", "7000", "10500"})}
            Ui.Run(Sub()
                       Ui.Press(Ui.StartPanel("Language", "EN", "Length", "180", "Birth", norm(0)), Keys.F10)
                       Dim stp = MyProject.Forms.FrmSTP
                       stp.Txt1.Text = Today.ToString("yyyy-MM-dd")
                       stp.Txt2.Text = "5000"
                       stp.Btn1.PerformClick()
                       ' The norms appear in the first grid row after saving. Only the ideal
                       ' maximum differs between the two age bands: 11500 against 10500 steps.
                       Dim row = stp.Dgv1.Rows(0)
                       Assert.Equal(norm(1), row.Cells("Minimum").Value.ToString())
                       Assert.Equal(norm(2), row.Cells("Ideal min").Value.ToString())
                       Assert.Equal(norm(3), row.Cells("Ideal max").Value.ToString())
                   End Sub)
        Next
    End Sub
End Class
