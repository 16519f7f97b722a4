''' <summary>
''' Records, edits and deletes rows of the SDC_BPD table (date, systole, diastole, pulse,
''' description) and shows the rows newer than a chosen start date in grid Dgv1 and chart Cht1.
''' Saving, deleting, refreshing and moving the trackbar each end in Laden, which rebuilds the query
''' from dtmTRB, refills grid and chart and resets the entry fields to new-record mode. Clicking a
''' grid row copies its values into the text boxes, stops the clock timer Tim1 and switches Btn1 to
''' update mode. Lbl2 carries the selected ID that Btn1 and Btn2 act on.
''' </summary>
Public Class FrmBPD

    ''' <summary>
    ''' True only while Init runs, so Laden does its one-time setup on the first load only.
    ''' </summary>
    Private blnINI As Boolean                           'T:FrmBPD wird gestartet
    ''' <summary>
    ''' Lower date bound shared by the grid rows, the chart and the three averages; set on first
    ''' load and by Trb1_Scroll.
    ''' </summary>
    Private dtmTRB As DateTime                          'Zeitachse von wann 

    ''' <summary>
    ''' Handed to Fill.FillGridAndChart on every reload; -1 after an insert or delete, the edited
    ''' row's index after an update.
    ''' </summary>
    Private intRow As Integer = -1                      'Row der DGV1

    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click
        'Aktion für Button1 (OK, Hinzufügen, Speichern)

        If Not IsValid() Then Exit Sub                                  'IsValid

        ' Whether a row with the ID in Lbl2 exists decides between update and insert; Lbl2 holds a
        ' grid row's ID after a cell click, otherwise the text Laden put there.
        If DataBase.IsRecord(String.Format("SELECT `ID` FROM `SDC_BPD` WHERE `ID` = {0}", Lbl2.Text)) Then

            'UPDATE
            DataBase.DbSQLExecuteSingle(String.Format("UPDATE `SDC_BPD` SET `Date` = ?, `Systole` = {0}, `Diastole` = {1}, `Pulse` = {2}, Description='{3}' WHERE `ID` = {4};",
                Txt2.Text, Txt3.Text, Txt4.Text, Escape(Txt5.Text), Lbl2.Text), Format(CDate(Txt1.Text), "yyyy-MM-dd HH:mm:ss"))
            ' Remembered before Laden so the following refill receives the index of the row just
            ' edited.
            intRow = Dgv1.CurrentCell.RowIndex

        Else
            'INSERT
            DataBase.DbSQLExecuteSingle(String.Format("INSERT INTO `SDC_BPD` (`Date`, `Systole`, `Diastole`, `Pulse`, `Description`) VALUES(?,{0},{1},{2},'{3}');",
                Txt2.Text, Txt3.Text, Txt4.Text, Escape(Txt5.Text)), Format(CDate(Txt1.Text), "yyyy-MM-dd HH:mm:ss"))
            intRow = -1

        End If
        ' Reload also puts the form back into new-record mode and restarts Tim1.
        Laden()
    End Sub

    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click
        'Aktion für Button2 (Löschen)

        DataBase.DbSQLExecuteSingle(String.Format("DELETE FROM SDC_BPD WHERE ID = {0};", Lbl2.Text))
        ' The deleted row is gone, so no row index is kept for the refill.
        intRow = -1
        Laden()
    End Sub

    Private Sub Btn3_Click(sender As Object, e As EventArgs) Handles Btn3.Click
        'Aktion für Button3 (Zurück, Abbrechen)
        Me.Close()
    End Sub

    Private Sub Btn4_Click(sender As Object, e As EventArgs) Handles Btn4.Click
        'Aktion für Button4 (Aktualisieren)

        Laden()
        AddMessage(ModSDC.LngStr("0055", strLNG), Txt6, True, 50)
        AddMessage(ModSDC.LngStr("0117", strLNG), Txt6, False, 50)
    End Sub

    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellClick

        'Es wurde in der Dgv1 ein Row ausgewählt - Daten anzeigen & speichern

        ' A header click on an empty grid leaves no row to show.
        If Dgv1.CurrentRow Is Nothing Then Exit Sub
        ' Without stopping the timer, its next tick would overwrite the selected record's date in
        ' Txt1 with the current time; Laden turns it on again.
        Tim1.Enabled = False

        ' Cells are found by the same LngStr aliases Laden uses in its SELECT, with backticks
        ' removed, so these keys must match those aliases exactly.
        Lbl2.Text = Dgv1.CurrentRow.Cells(Replace(ModSDC.LngStr("0411", strLNG), "`", "")).Value.ToString
        Btn2.Enabled = True
        Btn1.Text = ModSDC.LngStr("0067", strLNG)
        ' Reformatted to the yyyy-MM-dd HH:mm:ss pattern that the save path also writes.
        Txt1.Text = Format(Dgv1.CurrentRow.Cells(Replace(ModSDC.LngStr("0404", strLNG), "`", "")).Value, "yyyy-MM-dd HH:mm:ss")
        Txt2.Text = Dgv1.CurrentRow.Cells(Replace(ModSDC.LngStr("0418", strLNG), "`", "")).Value.ToString
        Txt3.Text = Dgv1.CurrentRow.Cells(Replace(ModSDC.LngStr("0407", strLNG), "`", "")).Value.ToString
        Txt4.Text = Dgv1.CurrentRow.Cells(Replace(ModSDC.LngStr("0413", strLNG), "`", "")).Value.ToString
        Txt5.Text = Dgv1.CurrentRow.Cells(Replace(ModSDC.LngStr("0406", strLNG), "`", "")).Value.ToString

        Txt2.Select()

    End Sub

    Private Sub FrmBPD_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Application.DoEvents()
    End Sub

    Private Sub FrmBPD_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmSDC.Visible = True
    End Sub

    Private Sub FrmBPD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Init()
        'Create & Modify Form
        blnINI = True
        ' Language runs before Laden, setting Lbl11 to the label of trackbar position 0, which
        ' matches the one-month bound Laden sets while blnINI is True.
        Language()
        Laden()
        blnINI = False
    End Sub

    ''' <summary>
    ''' Trims every field and writes it back, so the trimmed text is what gets saved; the date goes in
    ''' as yyyy-MM-dd HH:mm:ss. Txt5 is not checked further.
    ''' </summary>
    Private Function IsValid() As Boolean

        ' Stays False if any check below leaves the function early.
        IsValid = False

        Txt1.Text = Trim(Txt1.Text)
        Txt2.Text = Trim(Txt2.Text)
        Txt3.Text = Trim(Txt3.Text)
        Txt4.Text = Trim(Txt4.Text)
        Txt5.Text = Trim(Txt5.Text)

        ' Btn1 relies on this check before calling CDate on Txt1.
        If Not IsDate(Txt1.Text) Then
            AddMessage(ModSDC.LngStr("0073", strLNG), Txt6, False, 50)
            Txt1.Select()
            Return False
        End If

        ' Range check by Val: "120" passes, "45" and "301" fail; non-numeric text fails on
        ' IsNumeric first.
        If Not IsNumeric(Txt2.Text) Or Val(Txt2.Text) < 50 Or Val(Txt2.Text) > 300 Then
            AddMessage(ModSDC.LngStr("0119", strLNG), Txt6, False, 50)
            Txt2.Select()
            Return False
        End If

        ' The range check lets "120.5" through, so a second check rejects any decimal separator
        ' and only whole numbers are stored.
        If InStr(Txt2.Text, ".") > 0 Or InStr(Txt2.Text, ",") > 0 Then
            AddMessage(ModSDC.LngStr("0118", strLNG), Txt6, False, 50)
            Txt2.Select()
            Return False
        End If

        If Not IsNumeric(Txt3.Text) Or Val(Txt3.Text) < 50 Or Val(Txt3.Text) > 300 Then
            AddMessage(ModSDC.LngStr("0111", strLNG), Txt6, False, 50)
            Txt3.Select()
            Return False
        End If

        If InStr(Txt3.Text, ".") > 0 Or InStr(Txt3.Text, ",") > 0 Then
            AddMessage(ModSDC.LngStr("0110", strLNG), Txt6, False, 50)
            Txt3.Select()
            Return False
        End If

        ' Pulse uses its own range of 40 to 160 instead of 50 to 300.
        If Not IsNumeric(Txt4.Text) Or Val(Txt4.Text) < 40 Or Val(Txt4.Text) > 160 Then
            AddMessage(ModSDC.LngStr("0116", strLNG), Txt6, False, 50)
            Txt4.Select()
            Return False
        End If

        If InStr(Txt4.Text, ".") > 0 Or InStr(Txt4.Text, ",") > 0 Then
            AddMessage(ModSDC.LngStr("0115", strLNG), Txt6, False, 50)
            Txt4.Select()
            Return False
        End If

        Return True

    End Function

    Private Sub Laden()

        'Daten laden

        If blnINI Then
            ' One-time setup, reached only through Init.
            Me.Icon = My.Resources.App
            Tim1.Enabled = True

            'Trackbar 
            dtmTRB = DateAdd(DateInterval.Month, -1, Today())
        End If

        ' Each average is a subquery over the same date window, so every returned row carries the
        ' same three averages; the bound is formatted as a date only, so rows later in the bound
        ' day itself also pass the strict comparison.
        Dim cmdSQL As String = "SELECT " & vbCrLf &
                               String.Format("ID AS {0}, `Date` AS {1}, Systole AS {2}, Diastole AS {3}, Pulse AS {4},", ModSDC.LngStr("0411", strLNG), ModSDC.LngStr("0404", strLNG), ModSDC.LngStr("0418", strLNG), ModSDC.LngStr("0407", strLNG), ModSDC.LngStr("0413", strLNG)) & vbCrLf &
                               String.Format("(SELECT ROUND(AVG(`Systole`), 0)  FROM `SDC_BPD`  WHERE `Date` > '{0:yyyy-MM-dd}') As `{1}`,", dtmTRB, Replace(ModSDC.LngStr("0426", strLNG), "`", "")) & vbCrLf &
                               String.Format("(SELECT ROUND(AVG(`Diastole`), 0) FROM `SDC_BPD`  WHERE `Date` > '{0:yyyy-MM-dd}') AS `{1}`,", dtmTRB, Replace(ModSDC.LngStr("0423", strLNG), "`", "")) & vbCrLf &
                               String.Format("(SELECT ROUND(AVG(`Pulse`), 0)    FROM `SDC_BPD`  WHERE `Date` > '{0:yyyy-MM-dd}') AS `{1}`,", dtmTRB, Replace(ModSDC.LngStr("0424", strLNG), "`", "")) & vbCrLf &
                               String.Format("`Description` AS {0}", ModSDC.LngStr("0406", strLNG)) & vbCrLf &
                               "FROM `SDC_BPD`  " & vbCrLf &
                               String.Format("WHERE `Date` > '{0:yyyy-MM-dd}' ORDER BY `Date`;", dtmTRB) & vbCrLf

        'Members füllen
        Fill.FillGridAndChart(cmdSQL, "SDC_BPD", Dgv1, intRow, Me, Cht1)

        ' Column 1 is the aliased Date column, so the grid shows oldest first.
        Dgv1.Sort(Dgv1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        ' Restarts the clock that a cell click stopped.
        Tim1.Enabled = True

        'Anzeige
        Lbl2.Text = ModSDC.LngStr("0706", strLNG)
        ' New-record mode: delete is off and Btn1 shows its add text until a row is clicked.
        Btn2.Enabled = False
        Btn1.Text = ModSDC.LngStr("0710", strLNG)

        ' Prefills the current time, which Tim1 keeps updating.
        Txt1.Text = Now.ToString("yyyy-MM-dd HH:mm:ss")
        Txt2.Text = ""
        Txt3.Text = ""
        Txt4.Text = ""
        Txt5.Text = ""

    End Sub

    Private Sub Language()
        'Spracheinstellungen vornehmen

        AddMessage(ModSDC.LngStr("0055", strLNG), Txt6, True, 50)
        Btn2.Text = ModSDC.LngStr("0068", strLNG)
        Btn3.Text = ModSDC.LngStr("0027", strLNG)
        Btn4.Text = ModSDC.LngStr("0701", strLNG)
        Lbl1.Text = ModSDC.LngStr("0061", strLNG)
        Lbl10.Text = ModSDC.LngStr("0709", strLNG)
        Lbl2.Text = ModSDC.LngStr("0706", strLNG)
        ' Same starting state as the end of Laden, so the form is consistent even before the first
        ' load finishes.
        Btn2.Enabled = False
        Btn1.Text = ModSDC.LngStr("0710", strLNG)
        Lbl3.Text = ModSDC.LngStr("0600", strLNG)
        Lbl4.Text = ModSDC.LngStr("0702", strLNG)
        Lbl5.Text = ModSDC.LngStr("0703", strLNG)
        Lbl6.Text = ModSDC.LngStr("0704", strLNG)
        Lbl7.Text = ModSDC.LngStr("0705", strLNG)
        Lbl8.Text = ModSDC.LngStr("0707", strLNG)
        Lbl9.Text = ModSDC.LngStr("0708", strLNG)

        Lbl11.Text = ModSDC.LngStr("0140", strLNG)

        Me.Text = ModSDC.LngStr("0304", strLNG)

    End Sub

    Private Sub Tim1_Tick(sender As Object, e As EventArgs) Handles Tim1.Tick

        ' Keeps Txt1 on the current time while no record is selected.
        Txt1.Text = Now.ToString("yyyy-MM-dd HH:mm:ss")

    End Sub

    Private Sub Trb1_Scroll(sender As Object, e As EventArgs) Handles Trb1.Scroll

        ' Positions 0 to 5 set the bound to 1, 3, 6, 12 or 24 months before today, or to
        ' 1900-01-01; position 2 on a day in July gives the same day in January, and Lbl11 changes
        ' with it.
        Select Case Trb1.Value
            Case 0
                Lbl11.Text = ModSDC.LngStr("0140", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -1, Today())
            Case 1
                Lbl11.Text = ModSDC.LngStr("0141", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -3, Today())
            Case 2
                Lbl11.Text = ModSDC.LngStr("0142", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -6, Today())
            Case 3
                Lbl11.Text = ModSDC.LngStr("0143", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -12, Today())
            Case 4
                Lbl11.Text = ModSDC.LngStr("0144", strLNG)
                dtmTRB = DateAdd(DateInterval.Month, -24, Today())
            Case 5
                Lbl11.Text = ModSDC.LngStr("0145", strLNG)
                ' A fixed early date lets the strict date filter take in every stored row.
                dtmTRB = CDate("1900-01-01")
        End Select
        ' Reloading applies the new bound to the grid, the chart and the averages at once.
        Laden()
    End Sub

End Class
