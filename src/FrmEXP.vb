' A form that exports any of four tables (SDC_DAT, SDC_BPD, SDC_BMI, SDC_STP) to CSV files in
' Program.Path. Cbx50 selects or clears the four table checkboxes at once. On load, Init restores
' the checkbox states from settings and applies localized texts. On close, the states are saved
' and FrmSDC is shown again. The two Boolean flags keep the checkbox handlers from reacting while
' the form sets boxes in code.
Option Explicit On
Option Strict Off


Public Class FrmEXP

#Region "Declarations"

    ''' <summary>
    ''' True only while Checkmarks sets Cbx50, so that Cbx50's handler exits instead of forcing all
    ''' four table boxes to match.
    ''' </summary>
    Private blnCHK As Boolean
    ''' <summary>
    ''' True for the whole of Init, so restoring saved states runs no checkbox sync, and Laden sets
    ''' the icon.
    ''' </summary>
    Private blnINI As Boolean
#End Region

#Region "Button"

    ''' <summary>
    ''' Exports run in a fixed order whatever order the boxes were ticked. The folder opens and the
    ''' form closes even when no box is checked.
    ''' </summary>
    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click

        Txt1.Text = ""

        AddMessage(LngStr("0113", strLNG), Txt1, False, 50)

        If Cbx10.Checked Then
            Call Export_DAT()
        End If

        If Cbx20.Checked Then
            Call Export_BPD()
        End If

        If Cbx30.Checked Then
            Call Export_BMI()
        End If

        If Cbx40.Checked Then
            Call Export_STP()
        End If

        AddMessage(LngStr("0112", strLNG), Txt1, False, 50)
        Call OpenFolder()
        AddMessage(LngStr("0055", strLNG), Txt1, True, 50)
        Me.Close()
    End Sub

    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click
        Me.Close()
    End Sub

#End Region

#Region "Checkboxes"

    Private Sub Cbx10_CheckedChanged(sender As Object, e As EventArgs) Handles Cbx10.CheckedChanged
        ' Ignores changes made by LoadReg during Init and changes made to Cbx50 by Checkmarks.
        If (blnINI Or blnCHK) Then Exit Sub

        Call Checkmarks()
    End Sub

    Private Sub Cbx20_CheckedChanged(sender As Object, e As EventArgs) Handles Cbx20.CheckedChanged
        If (blnINI Or blnCHK) Then Exit Sub

        Call Checkmarks()
    End Sub

    Private Sub Cbx30_CheckedChanged(sender As Object, e As EventArgs) Handles Cbx30.CheckedChanged
        If (blnINI Or blnCHK) Then Exit Sub

        Call Checkmarks()
    End Sub

    Private Sub Cbx40_CheckedChanged(sender As Object, e As EventArgs) Handles Cbx40.CheckedChanged
        If (blnINI Or blnCHK) Then Exit Sub

        Call Checkmarks()
    End Sub

    Private Sub Cbx50_CheckedChanged(sender As Object, e As EventArgs) Handles Cbx50.CheckedChanged
        If (blnINI Or blnCHK) Then Exit Sub

        ' Each assignment fires that box's handler, which runs Checkmarks. So checking Cbx50 with
        ' all four boxes clear briefly clears Cbx50 once Cbx10 is set, because the others are
        ' still unchecked. Setting Cbx40 last checks Cbx50 again.
        If Cbx50.Checked Then
            Cbx10.Checked = True
            Cbx20.Checked = True
            Cbx30.Checked = True
            Cbx40.Checked = True

        Else
            Cbx10.Checked = False
            Cbx20.Checked = False
            Cbx30.Checked = False
            Cbx40.Checked = False
        End If

        Call Checkmarks()
    End Sub

    Private Sub Checkmarks()

        blnCHK = True

        ' The two conditions are complements, so exactly one of them applies. Cbx50 ends up
        ' checked exactly when all four table boxes are checked.
        If Cbx10.Checked = False Or Cbx20.Checked = False Or Cbx30.Checked = False Or Cbx40.Checked = False Then
            Cbx50.Checked = False
        End If

        If Cbx10.Checked = True And Cbx20.Checked = True And Cbx30.Checked = True And Cbx40.Checked = True Then
            Cbx50.Checked = True
        End If

        blnCHK = False
    End Sub

#End Region

#Region "Export"
    ''' <summary>
    ''' Export BMI
    ''' </summary>
    Private Sub Export_BMI()
        Dim strSUC As String = "SELECT `Date`, `Weight`, `BMI`, `Description` " _
                                & "FROM `SDC_BMI` " _
                                & "ORDER BY `ID`;"

        ' Each export writes a fixed file name under Program.Path, rows in ID order.
        DumpTableToCSV("SDC_BMI", strSUC, Program.Path & "\SDC_BMI.csv")
    End Sub

    ''' <summary>
    ''' Export BPD
    ''' </summary>
    Private Sub Export_BPD()
        Dim strSUC As String = "SELECT `Date`, `Systole`, `Diastole`, `Pulse`, `Description` " _
                                & "FROM `SDC_BPD` " _
                                & "ORDER BY `ID`;"

        DumpTableToCSV("SDC_BPD", strSUC, Program.Path & "\SDC_BPD.csv")
    End Sub

    ''' <summary>
    ''' Export DAT
    ''' </summary>
    Private Sub Export_DAT()
        ' Unlike the other three exports, this one takes every column of the table.
        Dim strSUC As String = "SELECT * " _
                                & "FROM `SDC_DAT` " _
                                & "ORDER BY `ID`;"

        DumpTableToCSV("SDC_DAT", strSUC, Program.Path & "\SDC_DAT.csv")
    End Sub

    ''' <summary>
    ''' Export STP
    ''' </summary>
    Private Sub Export_STP()
        Dim strSUC As String = "SELECT `Date`, `Steps`, `MTR`, `Description` " _
                                & "FROM `SDC_STP` " _
                                & "ORDER BY `ID`;"

        DumpTableToCSV("SDC_STP", strSUC, Program.Path & "\SDC_STP.csv")
    End Sub

#End Region

#Region "Form"

    Private Sub FrmEXP_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Processes pending window messages when the form gains focus.
        Application.DoEvents()
    End Sub

    Private Sub FrmEXP_Closing(ByVal sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Saving happens on every close, including the close at the end of an export.
        Call SaveReg()

        FrmSDC.Visible = True
    End Sub

    Private Sub FrmEXP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Init()
    End Sub


    Private Sub Init()

        blnINI = True

        Call LoadReg()

        Call Language()

        Call Laden()

        blnINI = False

    End Sub


    Private Sub Laden()

        If blnINI Then
            Me.Icon = My.Resources.App
        End If

    End Sub

    Private Sub Language()

        AddMessage(LngStr("0055", strLNG), Txt1, True, 50)

        Btn1.Text = LngStr("0075", strLNG)
        Btn2.Text = LngStr("0027", strLNG)
        Cbx10.Text = LngStr("0122", strLNG)
        Cbx20.Text = LngStr("0123", strLNG)
        Cbx30.Text = LngStr("0124", strLNG)
        Cbx40.Text = LngStr("0131", strLNG)
        Cbx50.Text = LngStr("0128", strLNG)
        Me.Text = LngStr("0310", strLNG)

    End Sub


    Private Sub LoadReg()

        ' Under Option Strict Off the string setting converts implicitly to Boolean. The default
        ' "-1" converts to True, so with no saved settings every box starts checked. The
        ' "True"/"False" strings written by SaveReg convert back.
        Cbx10.Checked = Program.GetSetting("DAT", "-1")
        Cbx30.Checked = Program.GetSetting("BMI", "-1")
        Cbx20.Checked = Program.GetSetting("BPD", "-1")
        Cbx40.Checked = Program.GetSetting("STP", "-1")
        Cbx50.Checked = Program.GetSetting("TOT", "-1")

    End Sub

    Private Sub SaveReg()

        ' The keys pair with the same boxes as in LoadReg, although the BMI and BPD lines appear
        ' in a different order there.
        Program.SetSetting("DAT", Cbx10.Checked.ToString)
        Program.SetSetting("BPD", Cbx20.Checked.ToString)
        Program.SetSetting("BMI", Cbx30.Checked.ToString)
        Program.SetSetting("STP", Cbx40.Checked.ToString)
        Program.SetSetting("TOT", Cbx50.Checked.ToString)

    End Sub

#End Region

End Class
