Imports SDC.My

Public Class PanelTests
    Private Shared Function PanelWithTrip(ParamArray settings() As String) As SDC.FrmSDC
        Dim panel = Ui.StartPanel(settings)
        SDC.DataBase.DbSQLExecuteSingle("INSERT INTO `SDC_DAT` (`ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount`) VALUES (20, 0, 'Trip', '2023-01-01', '2023-01-31', 25);")
        SDC.ModSDC.blnDAT = True
        Assert.True(Ui.PumpUntil(Function() panel.Lbl1.Text.Contains("Trip")))
        Return panel
    End Function

    <Fact>
    Public Sub Job2_CounterLineShowsDaysAndDaysTimesAmountUnderTitledHeader()
        Ui.Run(Sub()
                   ' The setting F02 True starts the panel with the date and amount columns shown.
                   Dim lines = PanelWithTrip("Language", "EN", "F02", "True").Lbl1.Text.Split({vbCrLf}, StringSplitOptions.None)
                   Assert.Matches("^Info +From +To +Days +Amount$", lines(0))
                   ' Days is 31 January minus 1 January, 30. Amount is days times amount, 30 × 25
                   ' = 750.00.
                   Assert.Matches("^ +Trip +2023-01-01 +2023-01-31 +30 +750\.00$", lines.Single(Function(l) l.Contains("Trip")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job3_F2AddsDateAndAmountColumnsAndF1ShowsLinesAboveDivider()
        Ui.Run(Sub()
                   Dim panel = PanelWithTrip("Language", "EN")
                   Assert.DoesNotContain("2023-01-01", panel.Lbl1.Text)
                   Assert.DoesNotContain("Special Day Counters", panel.Lbl1.Text)
                   Ui.Press(panel, Keys.F2)
                   Assert.Contains("2023-01-01", panel.Lbl1.Text)
                   Ui.Press(panel, Keys.F1)
                   ' The first F1 shows the lines above the divider, headed by the title line; the
                   ' second F1 returns to the Info header.
                   Assert.StartsWith("Special Day Counters", panel.Lbl1.Text)
                   Ui.Press(panel, Keys.F1)
                   Assert.StartsWith("Info", panel.Lbl1.Text)
                   Ui.Press(panel, Keys.Escape)
                   ' Escape saves F01 as False, since it was toggled twice, and F02 as True.
                   Assert.Equal({"False", "True"}, Ui.Query("SELECT `KValue` FROM `SDC_SET` WHERE `KName` IN ('F01', 'F02') ORDER BY `KName`"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Job4_EscWritesRestoreDumpThatRecreatesRowsAndDropsIdenticalOlderDump()
        Ui.Run(Sub()
                   Dim panel = PanelWithTrip("Language", "EN")
                   Ui.Press(panel, Keys.Escape)
                   Assert.True(panel.IsDisposed)
                   ' Escape disposes the panel and writes exactly one SDC_DAT dump into the
                   ' archive folder.
                   Dim dump = Directory.GetFiles(SDC.Program.Archive, "SDC_DAT_DUMP_*.sql64").Single()
                   Dim script = File.ReadAllText(dump)
                   Assert.Contains("CREATE TABLE `SDC_DAT`", script)
                   Assert.Contains("INSERT INTO SDC_DAT (`ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount`) VALUES (20, 0, 'Trip', '2023-01-01', '2023-01-31', '25');", script)

                   ' date() normalises both dates and IFNULL turns NULLs into empty text, so rows
                   ' compare as plain strings before and after the restore.
                   Const allRows = "SELECT `ID` || ';' || `ID_LTP` || ';' || `Subject` || ';' || IFNULL(date(`Date From`), '') || ';' || IFNULL(date(`Date To`), '') || ';' || IFNULL(`Amount`, '') FROM `SDC_DAT` ORDER BY `ID`"
                   Dim before = Ui.Query(allRows)
                   SDC.DataBase.DbSQLExecuteSingle("DELETE FROM `SDC_DAT`;")
                   ' Replaying the dump after deleting every row must restore identical rows. The
                   ' amount comes back as 25.0 although the dump quotes it as '25'.
                   SDC.DataBase.DbSQLExecuteMulti(script)
                   Assert.Equal(before, Ui.Query(allRows))
                   Assert.Contains("20;0;Trip;2023-01-01;2023-01-31;25.0", before)
                   Assert.Equal(4, Ui.Query("SELECT `ID` FROM `SDC_LFT`").Count)

                   ' The copy carries an older timestamp name but the same content, and the next
                   ' Escape must delete it. The 1100 ms pause gives the new dump a different
                   ' seconds-based name from the first one.
                   Dim older = Path.Combine(SDC.Program.Archive, "SDC_DAT_DUMP_20000101_000000.sql64")
                   File.Copy(dump, older)
                   Threading.Thread.Sleep(1100)
                   Dim again = MyProject.Forms.FrmSDC
                   again.Show()
                   Assert.True(Ui.PumpUntil(Function() again.Lbl1.Text.Contains("Trip")))
                   Ui.Press(again, Keys.Escape)
                   Assert.False(File.Exists(older))
               End Sub)
    End Sub
End Class
