Imports SDC.My

Public Class CounterLinesTests
    ''' <summary>
    ''' Selects the line type by its index in Cmb1, fills ID, subject, both dates and amount, and
    ''' clicks Btn1 to save. Optional fields left out are saved empty.
    ''' </summary>
    Private Shared Function Line(dat As SDC.FrmDAT, type As Integer, id As String, subject As String, Optional dateFrom As String = "", Optional dateTo As String = "", Optional amount As String = "") As SDC.FrmDAT
        dat.Cmb1.SelectedIndex = type
        dat.Txt1.Text = id
        dat.Txt2.Text = subject
        dat.Txt3.Text = dateFrom
        dat.Txt4.Text = dateTo
        dat.Txt5.Text = amount
        dat.Btn1.PerformClick()
        Return dat
    End Function

    Private Shared Sub ClickId(dat As SDC.FrmDAT, id As String)
        ' Finds the grid row whose first cell holds the ID and clicks its column 1 cell, which
        ' loads that line into the edit boxes.
        Dim row = dat.Dgv1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(0).Value.ToString() = id)
        Ui.ClickCell(dat.Dgv1, 1, row.Index)
    End Sub

    <Fact>
    Public Sub Job7_LineIsAddedChangedAndDeleted()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F7)
                   Dim dat = MyProject.Forms.FrmDAT
                   ' Txt1 proposes 22 when the form opens and 32 once 22 is taken, so the proposal
                   ' is not simply the last ID plus one.
                   Assert.Equal("22", dat.Txt1.Text)
                   Line(dat, 0, "22", "Holiday", "2024-07-01", "2024-07-15", "12,5")
                   ' The amount typed with a comma, 12,5, is stored as 12.5. Type index 0 is
                   ' stored as ID_LTP 0.
                   Assert.Equal({"0;Holiday;2024-07-01;2024-07-15;12.5"}, Ui.Query("SELECT `ID_LTP` || ';' || `Subject` || ';' || `Date From` || ';' || `Date To` || ';' || `Amount` FROM `SDC_DAT` WHERE `ID` = 22"))
                   Assert.Equal("32", dat.Txt1.Text)
                   ClickId(dat, "22")
                   Assert.Equal("Holiday", dat.Txt2.Text)
                   Assert.Equal("2024-07-01", dat.Txt3.Text)
                   ' Saving ID 22 again updates the line, and the cleared Date To is stored as
                   ' NULL, which IFNULL turns into empty text.
                   Line(dat, 0, "22", "Summer holiday", dat.Txt3.Text, "", "12.5")
                   Assert.Equal({"Summer holiday;"}, Ui.Query("SELECT `Subject` || ';' || IFNULL(`Date To`, '') FROM `SDC_DAT` WHERE `ID` = 22"))
                   ClickId(dat, "22")
                   dat.Btn2.PerformClick()
                   Assert.Empty(Ui.Query("SELECT `ID` FROM `SDC_DAT` WHERE `ID` = 22"))
                   ' After the delete, the 12 seeded lines remain, the same count that the check
                   ' test expects.
                   Assert.Equal(12, dat.Dgv1.Rows.Count)
                   ' Under nl-NL, both 1-7-2024 and 15.7.2024 are read day first and stored as ISO
                   ' dates.
                   Ui.InCulture("nl-NL", Sub() Line(dat, 0, "24", "Trip", "1-7-2024", "15.7.2024"))
                   Assert.Equal({"2024-07-01;2024-07-15"}, Ui.Query("SELECT `Date From` || ';' || `Date To` FROM `SDC_DAT` WHERE `ID` = 24"))
                   ' Deleting every other line leaves only ID 24, so after it is deleted too, the
                   ' header click refreshes the grid to zero rows.
                   Ui.Query("DELETE FROM `SDC_DAT` WHERE `ID` <> 24")
                   ClickId(dat, "24")
                   dat.Btn2.PerformClick()
                   Ui.ClickHeader(dat)
                   Assert.Equal(0, dat.Dgv1.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub Job7_ChecksRefuseWithTheirMessages()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F7)
                   Dim dat = MyProject.Forms.FrmDAT
                   ' Each case gives type index, ID, subject, from-date, to-date, amount and the
                   ' expected message key. The cases cover type 2, an empty or non-numeric ID, an
                   ' empty subject for type 1, the impossible date 2024-02-30, an unreadable
                   ' to-date and a non-numeric amount.
                   For Each check In {({"2", "30", "", "", "", "", "0078"}), ({"0", "", "A", "", "", "", "0040"}), ({"0", "3x", "A", "", "", "", "0041"}),
                                      ({"1", "30", "", "", "", "", "0040"}), ({"0", "30", "A", "2024-02-30", "", "", "0073"}),
                                      ({"0", "30", "A", "", "someday", "", "0073"}), ({"0", "30", "A", "", "", "1x", "0146"})}
                       dat.Txt6.Text = ""
                       Line(dat, CInt(check(0)), check(1), check(2), check(3), check(4), check(5))
                       Assert.Contains(SDC.ModSDC.LngStr(check(6), "EN"), dat.Txt6.Text)
                   Next
                   ' Every case was refused, so only the 12 seeded rows exist.
                   Assert.Equal(12, Ui.Query("SELECT `ID` FROM `SDC_DAT`").Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub Job7_RenumberGivesThousandThenStepsOfTenInOrder()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F7)
                   ' Subjects are taken in ID order before renumbering, so the test can show that
                   ' the order survives.
                   Dim before = Ui.Query("SELECT `Subject` FROM `SDC_DAT` ORDER BY `ID`")
                   MyProject.Forms.FrmDAT.Btn4.PerformClick()
                   ' Btn4 renumbers the 12 lines to 1000, 1010, …, 1110 in their old order, and
                   ' leaves SDC_TMP empty.
                   Assert.Equal(Enumerable.Range(0, 12).Select(Function(i) (1000 + 10 * i).ToString()), Ui.Query("SELECT `ID` FROM `SDC_DAT` ORDER BY `ID`"))
                   Assert.Equal(before, Ui.Query("SELECT `Subject` FROM `SDC_DAT` ORDER BY `ID`"))
                   Assert.Empty(Ui.Query("SELECT `ID` FROM `SDC_TMP`"))
                   ' The proposed next ID becomes 1120, ten past the last number, 1110.
                   Assert.Equal("1120", MyProject.Forms.FrmDAT.Txt1.Text)
               End Sub)
    End Sub
End Class
