Imports System.ComponentModel

Public Class FrmSTP

    ''' <summary>
    ''' Set to True only while Init runs, so Laden sets the icon and the default one-month date
    ''' window once, at first load.
    ''' </summary>
    Dim blnINI As Boolean
    Dim dblSTP As Double
    ''' <summary>
    ''' Lower date bound for the grid rows and for the average-steps column; Laden keeps only rows
    ''' dated after it.
    ''' </summary>
    Dim dtmTRB As Date
    ''' <summary>
    ''' Row index handed to FillGridAndChart on reload. An update keeps the edited row's index; an
    ''' insert or delete resets it to -1.
    ''' </summary>
    Dim intRow As Integer = -1

    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click
        If IsValid() Then
            Dim strSTP As String
            ' Distance is the Length setting times 0.415 (when blnMAL) or 0.413, rounded to 3
            ' decimals, then times steps divided by 100 and rounded to a whole number. For
            ' example, Length 180 with blnMAL set gives 74.7, and 10000 steps give 74.7*10000/100
            ' = 7470.
            dblSTP = Val(GetSetting("Length", ""))
            If blnMAL Then dblSTP *= 0.415 Else dblSTP *= 0.413
            dblSTP = Math.Round(dblSTP, 3)
            dblSTP = Math.Round((dblSTP * Txt2.Text) / 100, 0)
            strSTP = dblSTP.ToString
            ' A comma decimal separator from the current culture becomes a dot so the value reads
            ' as a number inside the SQL text.
            strSTP = Replace(strSTP, ",", ".")
            ' Lbl2 holds the ID of the last clicked row. If that ID exists the row is updated,
            ' otherwise a new row is inserted.
            If IsRecord(String.Format("SELECT `ID` FROM `SDC_STP` WHERE `ID` = {0}", Lbl2.Text)) Then
                DbSQLExecuteSingle(String.Format("UPDATE `SDC_STP` SET `Date` = '{0}', `Steps` = {1}, MTR = {2}, `Description` = '{3}' WHERE `ID` = {4};", Format(CDate(Txt1.Text), "yyyy-MM-dd"), Txt2.Text, strSTP, Escape(Txt3.Text), Lbl2.Text))
                intRow = Dgv1.CurrentCell.RowIndex
            Else
                DbSQLExecuteSingle(String.Format("INSERT INTO `SDC_STP` (`Date`, `Steps`, `MTR`, `Description`) VALUES('{0}', {1}, {2}, '{3}');", Format(CDate(Txt1.Text), "yyyy-MM-dd"), Txt2.Text, strSTP, Escape(Txt3.Text)))
                intRow = -1
            End If
            ' Reloading also clears the input fields and returns the buttons to new-entry state.
            Laden()
        End If
    End Sub

    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click
        ' Btn2 is enabled only after a grid row click has put an ID into Lbl2.
        DbSQLExecuteSingle(String.Format("DELETE FROM SDC_STP WHERE ID = {0};", Lbl2.Text))
        intRow = -1
        Laden()
    End Sub

    Private Sub Btn3_Click(sender As Object, e As EventArgs) Handles Btn3.Click
        Me.Close()
    End Sub

    Private Sub Btn4_Click(sender As Object, e As EventArgs) Handles Btn4.Click
        Laden()
        AddMessage(LngStr("0055", strLNG), Txt4, True, 50)
        AddMessage(LngStr("0117", strLNG), Txt4, False, 50)
    End Sub

    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellClick
        If Dgv1.CurrentRow Is Nothing Then Exit Sub
        ' Grid columns carry the localized aliases from Laden's SELECT with backticks stripped, so
        ' cells are found by those same LngStr keys.
        Lbl2.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0411", strLNG), "`", "")).Value.ToString
        Btn2.Enabled = True
        Btn1.Text = LngStr("0067", strLNG)
        Txt1.Text = Format(Dgv1.CurrentRow.Cells(Replace(LngStr("0404", strLNG), "`", "")).Value, "yyyy-MM-dd")
        Txt2.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0414", strLNG), "`", "")).Value.ToString
        Txt3.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0406", strLNG), "`", "")).Value.ToString
        Txt2.Select()
    End Sub

    Private Sub FrmSTP_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Application.DoEvents()
    End Sub

    Private Sub FrmSTP_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing this form makes FrmSDC visible again.
        FrmSDC.Visible = True
    End Sub

    Private Sub FrmSTP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub Init()
        blnINI = True
        Language()
        Laden()
        blnINI = False
    End Sub

    Private Function IsValid() As Boolean
        ' Fields are trimmed, and a comma in the steps box becomes a dot before IsNumeric runs.
        ' The date is checked first, and only the first bad field gets a message and focus.
        IsValid = False
        Txt1.Text = Trim(Txt1.Text)
        Txt2.Text = Trim(Txt2.Text)
        Txt3.Text = Trim(Txt3.Text)
        Txt2.Text = Replace(Txt2.Text, ",", ".")
        If Not IsDate(Txt1.Text) Then
            AddMessage(LngStr("0073", strLNG), Txt4, False, 50)
            Txt1.Select()
        ElseIf Not IsNumeric(Txt2.Text) Then
            AddMessage(LngStr("0130", strLNG), Txt4, False, 50)
            Txt2.Select()
        Else
            IsValid = True
        End If
    End Function

    Private Sub Laden()
        If blnINI = True Then
            Me.Icon = My.Resources.App
            ' One month back matches trackbar position 0, the position Language labels at start.
            dtmTRB = DateAdd(DateInterval.Month, -1, Today)
        End If
        Dim strSQL As String
        ' Besides each row, the query returns the average steps over the same date window. It also
        ' returns three SDC_LFT values whose AGEFROM..AGETO range holds the row's Date minus
        ' strBRT; each falls back to 2 when no range matches.
        strSQL = "SELECT " & vbNewLine &
                 String.Format("`ID` AS {0}, `Date` AS {1}, `Steps` AS {2},", LngStr("0411", strLNG), LngStr("0404", strLNG), LngStr("0414", strLNG)) & vbNewLine &
                 String.Format("`MTR` AS {0},", LngStr("0152", strLNG)) & vbNewLine &
                 String.Format("(SELECT ROUND(AVG(`Steps`), 0) FROM `SDC_STP` WHERE `Date` > '{0:yyyy-MM-dd}') AS `{1}`,", dtmTRB, Replace(LngStr("0425", strLNG), "`", "")) & vbNewLine &
                 String.Format("IFNULL((SELECT `MINIMAL` FROM `SDC_LFT` WHERE (`DATE` - '{0}') BETWEEN `AGEFROM` AND `AGETO`), 2) AS `{1}`,", strBRT, Replace(LngStr("0428", strLNG), "`", "")) & vbNewLine &
                 String.Format("IFNULL((SELECT `IDEALMIN` FROM `SDC_LFT` WHERE (`DATE` - '{0}') BETWEEN `AGEFROM` AND `AGETO`), 2) AS `{1}`,", strBRT, Replace(LngStr("0429", strLNG), "`", "")) & vbNewLine &
                 String.Format("IFNULL((Select `IDEALMAX` FROM `SDC_LFT` WHERE (`Date` - '{0}') BETWEEN `AGEFROM` AND `AGETO`), 2) AS `{1}`,", strBRT, Replace(LngStr("0430", strLNG), "`", "")) & vbNewLine &
                 String.Format("`Description` AS {0}", LngStr("0406", strLNG)) & vbNewLine &
                 String.Format("FROM `SDC_STP` WHERE `Date` > '{0:yyyy-MM-dd}' ORDER BY `Date`;", dtmTRB) & vbNewLine
        FillGridAndChart(strSQL, "SDC_STP", Dgv1, intRow, Me, Cht1)
        ' Column 1 is the Date alias, so rows are shown in date order.
        Dgv1.Sort(Dgv1.Columns(1), ListSortDirection.Ascending)
        ' Steps are shown with no decimal places.
        Dgv1.Columns(Replace(LngStr("0414", strLNG), "`", "")).DefaultCellStyle.Format = "F0"
        ' Resets the form to new-entry state: caption text in Lbl2, the add caption on Btn1,
        ' delete disabled, today's date and empty fields.
        Lbl2.Text = LngStr("0706", strLNG)
        Btn1.Text = LngStr("0710", strLNG)
        Btn2.Enabled = False
        Txt1.Text = Today.ToString("yyyy-MM-dd")
        Txt2.Text = ""
        Txt3.Text = ""
    End Sub

    Private Sub Language()
        AddMessage(LngStr("0055", strLNG), Txt4, True, 50)
        Btn1.Text = LngStr("0067", strLNG)
        Btn2.Text = LngStr("0068", strLNG)
        Btn3.Text = LngStr("0027", strLNG)
        Btn4.Text = LngStr("0701", strLNG)
        Lbl1.Text = LngStr("0061", strLNG)
        Lbl2.Text = LngStr("0706", strLNG)
        Btn2.Enabled = False
        Txt1.Text = Today.ToString("yyyy-MM-dd")
        Txt2.Text = ""
        Lbl3.Text = LngStr("0600", strLNG)
        Lbl4.Text = LngStr("0129", strLNG)
        Lbl5.Text = LngStr("0705", strLNG)
        Lbl6.Text = LngStr("0140", strLNG)
        Me.Text = LngStr("0308", strLNG)
    End Sub

    Private Sub Trb1_Scroll(sender As Object, e As EventArgs) Handles Trb1.Scroll
        ' Positions 0–5 widen the window from one month to two years. Position 5 uses a fixed
        ' early date so that every row is shown.
        Select Case Trb1.Value
            Case 0   'Month
                Lbl6.Text = LngStr("0140", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -1, Today)
            Case 1   'Quarter
                Lbl6.Text = LngStr("0141", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -3, Today)
            Case 2   'Half a year
                Lbl6.Text = LngStr("0142", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -6, Today)
            Case 3   'One year
                Lbl6.Text = LngStr("0143", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -12, Today)
            Case 4   'Two years
                Lbl6.Text = LngStr("0144", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -24, Today)
            Case 5   'All years
                Lbl6.Text = LngStr("0145", strLNG)
                dtmTRB = CDate("1900-01-01")
        End Select
        ' Reload so the grid, chart and average all reflect the new window.
        Laden()
    End Sub
End Class
