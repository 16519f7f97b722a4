''' <summary>
''' Lists the calendar rows of `SDC_CAL` for the year picked in Cmb1 in Dgv1, sorted by date, and
''' can drop rows whose Description is empty or 'Weekend'. Load runs Init, which fills the year
''' list, sets the texts, restores the saved year and checkbox, and then loads the grid once. blnINI
''' stays true through Init so the change events it fires do not reload. Closing saves both settings
''' and makes FrmSDC visible again.
''' </summary>
Public Class FrmVEW
  ''' <summary>
  ''' True only while Init runs, so the control change handlers skip Laden until Init's own single
  ''' call.
  ''' </summary>
  Private blnINI As Boolean
  ''' <summary>
  ''' Holds the extra SQL condition placed after the year test, or empty when Cbx1 is unchecked.
  ''' </summary>
  Private strWHR As String
  Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click
    Me.Close()
  End Sub
  Private Sub Cbx1_CheckedChanged(sender As Object, e As EventArgs) Handles Cbx1.CheckedChanged
    If Cbx1.Checked Then
      strWHR = " AND `Description` NOT IN('','Weekend')"
    Else
      strWHR = ""
    End If
    If blnINI = False Then Laden()
  End Sub
  Private Sub Cmb1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb1.SelectedIndexChanged
    If blnINI = False Then Laden()
  End Sub
  Private Sub FrmVEW_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    SaveReg()
    FrmSDC.Visible = True
  End Sub
  Private Sub FrmVew_Load(sender As Object, e As EventArgs) Handles Me.Load
    Init()
  End Sub
  Private Sub Init()
    blnINI = True
    Fill.FillCombo("SELECT JAAR FROM (SELECT DISTINCT SUBSTR(`Date`, 1, 4) AS JAAR FROM `SDC_CAL`) ORDER BY JAAR", "JAAR", Cmb1)

    ' Language clears the message box, so it runs before LoadReg, which may write message 0095.
    Call Language()
    Call LoadReg()
    Laden()
    blnINI = False
  End Sub
  Private Sub Laden()
    ' Only the first load, from Init, sets the icon.
    If blnINI Then Me.Icon = My.Resources.App
    ' For year 2023 with Cbx1 checked, the filter becomes: WHERE SUBSTR(`Date`, 1, 4) = '2023' AND
    ' `Description` NOT IN('','Weekend').
    Fill.FillGridAndChart(String.Format("SELECT `Day` AS {0}, `Date` AS {1}, Week AS {2}, Description AS {3} FROM `SDC_CAL` WHERE SUBSTR(`Date`, 1, 4) = '{4}' {5} ORDER BY `Date`;", LngStr("0405", strLNG), LngStr("0404", strLNG), LngStr("0420", strLNG), LngStr("0406", strLNG), Escape(Cmb1.Text), strWHR), "SDC_CAL", Dgv1, 0, Me, Nothing)

    Dgv1.Sort(Dgv1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

  End Sub
  Private Sub Language()
    Me.Text = LngStr("0303", strLNG)
    Lbl1.Text = LngStr("0093", strLNG)
    Cbx1.Text = LngStr("0094", strLNG)
    Btn1.Text = LngStr("0027", strLNG)

    Txt1.Text = ""
    Functions.AddMessage(LngStr("0055", strLNG), Txt1, False, 50)

  End Sub
  Private Sub LoadReg()
    ' FindStringExact gives -1 when the saved year, or the current year by default, is not in the
    ' list; the selection is then cleared.
    Cmb1.SelectedIndex = Cmb1.FindStringExact(Program.GetSetting("Year", Year(Now()).ToString()))
    If Cmb1.SelectedIndex < 0 Then
      Call Functions.AddMessage(LngStr("0095", strLNG), Txt1, False, 50)
    End If

    ' The default "-1" converts to True, so the box starts checked; the saved "True"/"False" texts
    ' convert back too.
    Cbx1.Checked = CBool(Program.GetSetting("Holidays", "-1"))
  End Sub
  Private Sub SaveReg()
    Program.SetSetting("Holidays", Cbx1.Checked.ToString())
    ' An empty year keeps the previously saved one.
    If Trim(Cmb1.Text) <> "" Then Program.SetSetting("Year", Cmb1.Text)
  End Sub
  Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick

  End Sub
End Class
