''' <summary>
''' Keeps body-weight entries in the SDC_BMI table, working out a BMI from the weight typed into
''' Txt3 and strHGT, and shows them in Dgv1 and Cht1. Laden is the single refresh path: each
''' completed save, each delete, reset and time-range change ends by calling it, which rebuilds the
''' query, refills grid and chart and returns the inputs to new-entry state. Form-level state links
''' these handlers: dtmTRB holds the cutoff date chosen on Trb1, intRow the row to reselect after a
''' reload, and Lbl2 the ID picked in Dgv1_CellClick, which Btn1 and Btn2 use to decide which record
''' to update or delete.
''' </summary>
Public Class FrmBMI

  ''' <summary>
  ''' True only while Init runs, so Laden sets the icon and the default one-month window once and
  ''' later reloads keep the range picked on Trb1.
  ''' </summary>
  Dim blnINI As Boolean
  Dim intRow As Integer = -1
  Dim strBMI As String
  Dim dblHGT As Double
  Dim dblWGH As Double
  Dim dtmTRB As DateTime

#Region "frmBMI"

#Region "Main"

  ''' <summary>
  ''' Eintrag speichern.
  ''' </summary>
  Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click
    If IsValid() Then
      Try
        ' Squared height; weight is scaled by 10000 below, so for strHGT 180 and weight 81 the BMI
        ' is 810000 / 32400 = 25.0.
        dblHGT = Val(strHGT) * Val(strHGT)
        ' Val reads only a period as decimal separator, so a typed comma is turned into a period
        ' first.
        dblWGH = Val(Replace(Txt3.Text, ",", ".")) * 10000
        ' As a Decimal, the Infinity of a missing height throws here instead of reaching the SQL text.
        strBMI = Math.Round(CDec(dblWGH / dblHGT), 1).ToString
      Catch
        ' Any failed calculation stores a BMI of 0 and the entry is still saved.
        strBMI = "0"
      End Try
      ' Invariant culture keeps the weight's decimal point a period inside the SQL text.
      Dim strWGH As String = Val(Replace(Txt3.Text, ",", ".")).ToString(System.Globalization.CultureInfo.InvariantCulture)
      ' Lbl2 holds the ID from the last grid click; a matching record is updated, otherwise a new
      ' one is inserted.
      If IsRecord(String.Format("SELECT `ID` FROM `SDC_BMI` WHERE `ID` = {0};",
                                Lbl2.Text)) Then
        DbSQLExecuteSingle(String.Format("UPDATE `SDC_BMI` SET `Date` = '{0}', `Weight` = {1}, `BMI` = {2}, `Description`  = '{3}' WHERE `ID` = {4};",
                        Format(CDate(Txt1.Text), "yyyy-MM-dd"),
                        strWGH,
                        Replace(strBMI, ",", "."),
                        Escape(Txt5.Text),
                        Lbl2.Text))
        ' Remembered so FillGridAndChart can reselect the edited row after the reload; a new row
        ' resets it to -1.
        intRow = Dgv1.CurrentCell.RowIndex
      Else
        DbSQLExecuteSingle(String.Format("INSERT INTO `SDC_BMI` (`Date`, `Weight`, `BMI`, `Description`) VALUES('{0}', {1}, {2}, '{3}');",
                                         Format(CDate(Txt1.Text), "yyyy-MM-dd"),
                                         strWGH,
                                         Replace(strBMI, ",", "."),
                                         Escape(Txt5.Text)))
        intRow = -1
      End If
      Laden()
    End If
  End Sub

  ''' <summary>
  ''' Eintrag löschen.
  ''' </summary>
  Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click
    ' Btn2 is enabled only after a row click, so Lbl2 then holds that row's ID.
    DbSQLExecuteSingle(String.Format("DELETE FROM SDC_BMI WHERE ID = {0};", Lbl2.Text))
    intRow = -1
    Laden()
  End Sub

  ''' <summary>
  ''' Abbruch.
  ''' </summary>
  Private Sub Btn3_Click(sender As Object, e As EventArgs) Handles Btn3.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Eingaben zurücksetzen.
  ''' </summary>
  Private Sub Btn4_Click(sender As Object, e As EventArgs) Handles Btn4.Click
    Laden()
    ' Laden already reset the inputs; these two localized messages are then written to Txt6.
    AddMessage(LngStr("0055", strLNG), Txt6, True, 50)
    AddMessage(LngStr("0117", strLNG), Txt6, False, 50)
  End Sub

  ''' <summary>
  ''' Eintrag auswählen.
  ''' </summary>
  Private Sub Dgv1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellClick
    ' Cells are found by the localized column aliases from Laden's SELECT with backticks stripped,
    ' so the two must stay in step. A header click on an empty grid leaves no row to show.
    If Dgv1.CurrentRow Is Nothing Then Exit Sub
    Lbl2.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0411", strLNG), "`", "")).Value.ToString
    Btn2.Enabled = True
    ' Relabels the save button to show that the picked entry will be updated rather than added.
    Btn1.Text = LngStr("0067", strLNG)

    Txt1.Text = Format(Dgv1.CurrentRow.Cells(Replace(LngStr("0404", strLNG), "`", "")).Value, "yyyy-MM-dd")
    Txt3.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0421", strLNG), "`", "")).Value.ToString
    Txt5.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0406", strLNG), "`", "")).Value.ToString
    Txt3.Select()
  End Sub

  ''' <summary>
  ''' Beim Aktivieren.
  ''' </summary>
  Private Sub FrmBMI_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    ' Lets pending window messages run when the form is activated.
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Beim Schließen.
  ''' </summary>
  Private Sub FrmBMI_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' Makes FrmSDC visible again as this form closes.
    FrmSDC.Visible = True
  End Sub

  ''' <summary>
  ''' Beim Laden.
  ''' </summary>
  Private Sub FrmBMI_Load(sender As Object, e As EventArgs) Handles Me.Load
    Init()
  End Sub

#End Region

#Region "Functions"

  ''' <summary>
  ''' Initialisierung
  ''' </summary>
  Private Sub Init()
    blnINI = True
    Language()
    Laden()
    blnINI = False
  End Sub

  ''' <summary>
  ''' Validierung
  ''' </summary>
  ''' <returns>Bestanden, ja oder nein</returns>
  Private Function IsValid() As Boolean
    ' Checks run in order and stop at the first failure, which gets a message in Txt6 and focus on
    ' the faulty box.
    IsValid = False
    Txt1.Text = Trim(Txt1.Text)
    Txt3.Text = Trim(Txt3.Text)
    If Not IsDate(Txt1.Text) Then
      AddMessage(LngStr("0073", strLNG), Txt6, False, 50)
      Txt1.Select()
    ElseIf Not IsNumeric(Txt3.Text) Then
      AddMessage(LngStr("0114", strLNG), Txt6, False, 50)
      Txt3.Select()
    ElseIf CInt(Txt3.Text) = 0 Then
      AddMessage(LngStr("0114", strLNG), Txt6, False, 50)
      Txt3.Select()
    Else
      IsValid = True
    End If
  End Function

  ''' <summary>
  ''' Füllt Tabelle und Diagramm.
  ''' </summary>
  Private Sub Laden()
    If blnINI Then
      Icon = My.Resources.App
      dtmTRB = DateAdd(DateInterval.Month, -1, Today)
    End If

    ' Column aliases come from LngStr, and Dgv1_CellClick and the F1 formats find columns by the
    ' same aliases with backticks stripped. Both average subqueries use the same cutoff as the
    ' outer WHERE, so they follow the Trb1 range, and the comparison is strict, so an entry dated
    ' exactly on the cutoff day is left out.
    Dim SelectString As String = "SELECT " & vbNewLine &
                             String.Format("ID AS {0}, `Date` AS {1}, Weight AS {2}, BMI AS {3},", LngStr("0411", strLNG), LngStr("0404", strLNG), LngStr("0421", strLNG), LngStr("0401", strLNG)) & vbNewLine &
                             String.Format("(SELECT ROUND(AVG(`Weight`), 1) FROM `SDC_BMI` " & " WHERE `Date` > '{0:yyyy-MM-dd}') AS `{1}`,", dtmTRB, Replace(LngStr("0427", strLNG), "`", "")) & vbNewLine &
                             String.Format("(SELECT ROUND(AVG(`BMI`), 1)    FROM `SDC_BMI` " & " WHERE `Date` > '{0:yyyy-MM-dd}') AS `{1}`,", dtmTRB, Replace(LngStr("0422", strLNG), "`", "")) & vbNewLine &
                             String.Format("`Description`  AS {0}", LngStr("0406", strLNG)) & vbNewLine &
                             "FROM `SDC_BMI`  " & vbNewLine &
                             String.Format("WHERE `Date` > '{0:yyyy-MM-dd}' ORDER BY `Date`;", dtmTRB) & vbNewLine

    FillGridAndChart(SelectString, "SDC_BMI", Dgv1, intRow, Me, Cht1)

    ' Columns(1) is the date alias, so rows show oldest first.
    Dgv1.Sort(Dgv1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

    Dgv1.Columns(Replace(LngStr("0401", strLNG), "`", "")).DefaultCellStyle.Format = "F1"
    Dgv1.Columns(Replace(LngStr("0421", strLNG), "`", "")).DefaultCellStyle.Format = "F1"

    ' Puts the form back into new-entry state: placeholder in Lbl2, delete disabled, today's date
    ' and empty weight and description.
    Lbl2.Text = LngStr("0706", strLNG)
    Btn2.Enabled = False
    Btn1.Text = LngStr("0710", strLNG)
    Txt1.Text = Today.ToString("yyyy-MM-dd")

    Txt3.Text = ""
    Txt5.Text = ""
    Txt3.Select()
  End Sub

  ''' <summary>
  ''' Lokalisierung
  ''' </summary>
  Private Sub Language()

    AddMessage(LngStr("0055", strLNG), Txt6, True, 50)

    Btn2.Text = LngStr("0068", strLNG)
    Btn4.Text = LngStr("0701", strLNG)
    Btn3.Text = LngStr("0027", strLNG)

    Lbl1.Text = LngStr("0061", strLNG)
    Lbl2.Text = LngStr("0706", strLNG)
    Btn2.Enabled = False
    Btn1.Text = LngStr("0710", strLNG)
    Txt1.Text = Today.ToString("yyyy-MM-dd")
    Lbl3.Text = LngStr("0600", strLNG)
    Lbl5.Text = LngStr("0107", strLNG)
    Lbl8.Text = LngStr("0705", strLNG)
    Lbl9.Text = LngStr("0140", strLNG)

    Me.Text = LngStr("0307", strLNG)
  End Sub

  ''' <summary>
  ''' Zeitverlauf wählen.
  ''' </summary>
  Private Sub Trb1_Scroll(sender As Object, e As EventArgs) Handles Trb1.Scroll
    ' Positions 0 to 4 reach back 1, 3, 6, 12 and 24 months; position 5 uses 1900-01-01 so that
    ' every entry is shown.
    Select Case Trb1.Value
      Case 0
        Lbl9.Text = LngStr("0140", strLNG)
        dtmTRB = DateAdd(DateInterval.Month, -1, Today)
      Case 1
        Lbl9.Text = LngStr("0141", strLNG)
        dtmTRB = DateAdd(DateInterval.Month, -3, Today)
      Case 2
        Lbl9.Text = LngStr("0142", strLNG)
        dtmTRB = DateAdd(DateInterval.Month, -6, Today)
      Case 3
        Lbl9.Text = LngStr("0143", strLNG)
        dtmTRB = DateAdd(DateInterval.Month, -12, Today)
      Case 4
        Lbl9.Text = LngStr("0144", strLNG)
        dtmTRB = DateAdd(DateInterval.Month, -24, Today)
      Case 5
        Lbl9.Text = LngStr("0145", strLNG)
        dtmTRB = CDate("1900-01-01")
    End Select
    ' Laden also clears Txt3 and Txt5, so any unsaved input is lost when the range changes.
    Laden()
  End Sub

#End Region

#End Region

End Class
