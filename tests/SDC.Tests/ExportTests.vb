Imports SDC.My

Public Class ExportTests
    <Fact>
    Public Sub Job11_TickedTablesBecomeCsvFilesAndAllBoxKeepsInStep()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F11)
                   Dim exp = MyProject.Forms.FrmEXP
                   ' Cbx50 acts as an all box: it starts ticked, unticks when any single box is
                   ' cleared, and ticking it again ticks Cbx10 to Cbx40.
                   Assert.True(exp.Cbx50.Checked)
                   exp.Cbx20.Checked = False
                   Assert.False(exp.Cbx50.Checked)
                   exp.Cbx50.Checked = True
                   Assert.True(exp.Cbx10.Checked And exp.Cbx20.Checked And exp.Cbx30.Checked And exp.Cbx40.Checked)
                   exp.Cbx30.Checked = False
                   exp.Cbx40.Checked = False
                   ' With only Cbx10 and Cbx20 ticked, only SDC_DAT.csv and SDC_BPD.csv are
                   ' written, semicolon-separated with a header line. The DAT file has 13 lines, a
                   ' header plus 12 seeded rows, and the empty blood-pressure table gives only its
                   ' header.
                   exp.Btn1.PerformClick()

                   Dim dat = File.ReadAllLines(Path.Combine(SDC.Program.Path, "SDC_DAT.csv"))
                   Assert.Equal("ID;ID_LTP;Subject;Date From;Date To;Amount", dat(0))
                   Assert.Equal(13, dat.Length)
                   Assert.StartsWith("1;1;Special Day Counters;", dat(1))
                   Assert.Equal({"Date;Systole;Diastole;Pulse;Description"}, File.ReadAllLines(Path.Combine(SDC.Program.Path, "SDC_BPD.csv")))
                   Assert.False(File.Exists(Path.Combine(SDC.Program.Path, "SDC_BMI.csv")))
                   Assert.False(File.Exists(Path.Combine(SDC.Program.Path, "SDC_STP.csv")))

                   Ui.Press(MyProject.Forms.FrmSDC, Keys.F11)
                   exp = MyProject.Forms.FrmEXP
                   ' Reopening the form shows the saved choices, with the all box off.
                   Assert.Equal({True, True, False, False, False}, {exp.Cbx10.Checked, exp.Cbx20.Checked, exp.Cbx30.Checked, exp.Cbx40.Checked, exp.Cbx50.Checked})
               End Sub)
    End Sub
End Class
