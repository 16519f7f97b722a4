' Collects the language choice, birth date, male flag and length at startup, loads them from
' program settings and writes them back when the form closes. Init raises blnINI while loading, so
' a radio button checked from stored settings only relabels the form. A later switch by the user
' also runs DataTranslate, which sends one SQL batch that rewrites stored subject, day and
' description texts into the new language. OK closes only after IsValid passes. Every close saves
' the settings and copies them into shared fields, ends the application when strLNG is empty, and
' otherwise shows FrmSDC.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class FrmLOG
    ''' <summary>
    ''' True only while Init runs; DataTranslate does nothing while it is set.
    ''' </summary>
    Private blnINI As Boolean

    Private Sub Btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click
        If IsValid() Then
            ' Closing the form then runs FrmLOG_Closing, which saves the settings.
            blnDAT = True ' Datasource moet opnieuw worden aangemaakt
            Me.Close()
        End If
    End Sub

    Private Sub Btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text fits inside a quoted SQL literal; for example, it's becomes
    ''' it''s.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    Private Sub DataTranslate()
        If blnINI = False Then
            Dim Indx As Integer
            Dim SQL As String = ""
            Select Case strLNG
                Case "NL"
                    ' String keys are zero padded to four characters: for example, VB.Right("000"
                    ' & 7, 4) gives "0007" and VB.Right("0" & 201, 4) gives "0201".
                    SQL += String.Format("UPDATE `SDC_DAT` SET `Subject` = '{0}' WHERE `ID_LTP` = 2;", SqlText(UCase(LngStr("0502", "NL"))))
                    For Indx = 1 To 23
                        ' For keys 0001 to 0023, the English text is replaced with the Dutch text
                        ' inside Description. Instr limits the update to rows that contain the
                        ' English text.
                        SQL += String.Format("UPDATE `SDC_CAL` SET `Description` = Replace(`Description`, '{0}', '{1}') WHERE Instr(`Description`, '{2}') > 0;", SqlText(LngStr(VB.Right("000" & Indx, 4), "EN")), SqlText(LngStr(VB.Right("000" & Indx, 4), "NL")), SqlText(LngStr(VB.Right("000" & Indx, 4), "EN")))
                    Next Indx
                    SQL += String.Format("UPDATE `SDC_CAL` SET `Description` = Replace(`Description`, '{0}', '{1}') WHERE Instr(`Description`, '{2}') > 0;", SqlText(LngStr("0080", "EN")), SqlText(LngStr("0080", "NL")), SqlText(LngStr("0080", "EN")))
                    For Indx = 201 To 207
                        ' Day values are matched whole, so only exact English day names from 0201
                        ' to 0207 are replaced.
                        SQL += String.Format("UPDATE `SDC_CAL` SET `Day` = '{0}' WHERE `Day` = '{1}';", SqlText(LngStr(VB.Right("0" & Indx, 4), "NL")), SqlText(LngStr(VB.Right("0" & Indx, 4), "EN")))
                    Next
                    For Indx = 801 To 806
                        ' The search key uses "000" & Indx, but Right(…, 4) still yields "0801" to
                        ' "0806", the same as the replacement keys.
                        SQL += String.Format("UPDATE `SDC_CAL` SET `Description` = Replace(`Description`, '{0}', '{1}') WHERE Instr(`Description`, '{2}') > 0;", SqlText(LngStr(VB.Right("0" & Indx, 4), "EN")), SqlText(LngStr(VB.Right("0" & Indx, 4), "NL")), SqlText(LngStr(VB.Right("000" & Indx, 4), "EN")))
                    Next
                ' Mirrors the NL branch with the two languages swapped. For any other strLNG, SQL
                ' stays empty.
                Case "EN"
                    SQL = ""
                    SQL += String.Format("UPDATE `SDC_DAT` SET `Subject` = '{0}' WHERE `ID_LTP` = 2;", SqlText(UCase(LngStr("0502", "EN"))))
                    For Indx = 1 To 23
                        SQL += String.Format("UPDATE `SDC_CAL` SET `Description` = Replace(`Description`, '{0}', '{1}') WHERE Instr(`Description`, '{2}') > 0;", SqlText(LngStr(VB.Right("000" & Indx, 4), "NL")), SqlText(LngStr(VB.Right("000" & Indx, 4), "EN")), SqlText(LngStr(VB.Right("000" & Indx, 4), "NL")))
                    Next Indx
                    SQL += String.Format("UPDATE `SDC_CAL` SET `Description` = Replace(`Description`, '{0}', '{1}') WHERE Instr(`Description`, '{2}') > 0;", SqlText(LngStr("0080", "NL")), SqlText(LngStr("0080", "EN")), SqlText(LngStr("0080", "NL")))
                    For Indx = 201 To 207
                        SQL += String.Format("UPDATE `SDC_CAL` SET `Day` = '{0}' WHERE `Day` = '{1}';", SqlText(LngStr(VB.Right("0" & Indx, 4), "EN")), SqlText(LngStr(VB.Right("0" & Indx, 4), "NL")))
                    Next
                    For Indx = 801 To 806
                        SQL += String.Format("UPDATE `SDC_CAL` SET `Description` = Replace(`Description`, '{0}', '{1}') WHERE Instr(`Description`, '{2}') > 0;", SqlText(LngStr(VB.Right("0" & Indx, 4), "NL")), SqlText(LngStr(VB.Right("0" & Indx, 4), "EN")), SqlText(LngStr(VB.Right("000" & Indx, 4), "NL")))
                    Next
            End Select
            ' All statements are joined by semicolons and sent in one call.
            DbSQLExecuteMulti(SQL)
        End If
    End Sub

    Private Sub FrmLOG_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveReg()
        If strLNG = "" Then
            End ' Applicatie afgebroken
        End If
        ' The form is hidden before FrmSDC is shown.
        Me.Visible = False
        FrmSDC.Visible = True
    End Sub

    Private Sub FrmLOG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub Init()
        ' LoadReg may check a radio button and fire its CheckedChanged handler; this flag keeps
        ' that from translating stored data.
        blnINI = True
        Me.Icon = My.Resources.App
        LoadReg()
        Language(strLNG)
        Laden()
        blnINI = False
    End Sub

    Private Function IsValid() As Boolean
        'Checkt de data in het scherm
        IsValid = False

        ' Values are trimmed back into the boxes, so the cleaned text is what SaveReg stores.
        Txt2.Text = Trim(Txt2.Text)
        Txt1.Text = Trim(Txt1.Text)

        ' Changes a comma decimal to a dot; for example, 175,5 becomes 175.5.
        Txt2.Text = Replace(Txt2.Text, ",", ".")
        If Not IsDate(Txt1.Text) Then
            AddMessage(LngStr("0073", strLNG), Txt6, False, 50)
            Txt1.Select()
        ElseIf Not IsNumeric(Txt2.Text) Then
            AddMessage(LngStr("0120", strLNG), Txt6, False, 50)
            Txt2.Select()
        ElseIf CInt(Txt2.Text) <= 50 Then
            AddMessage(LngStr("0120", strLNG), Txt6, False, 50)
            Txt2.Select()
        Else
            IsValid = True
        End If
    End Function

    Private Sub Laden()
        Me.Icon = My.Resources.App
    End Sub

    Private Sub Language(ByVal Lng As String)
        Btn1.Text = LngStr("0026", Lng)
        Btn2.Text = LngStr("0027", Lng)

        Cbx1.Text = LngStr("0151", strLNG) ' Male

        Lbl1.Text = LngStr("0149", strLNG) ' Birth
        Lbl2.Text = LngStr("0150", strLNG)
        Lbl3.Text = LngStr("0106", strLNG) ' Length
        Lbl4.Text = LngStr("0109", strLNG)
        Lbl5.Text = LngStr("0056", Lng)

        Me.Text = LngStr("0301", Lng)
        Rbt1.Text = LngStr("0030", Lng)
        Rbt2.Text = LngStr("0031", Lng)

        ' Puts the 0055 text into Txt6 through AddMessage.
        AddMessage(LngStr("0055", strLNG), Txt6, True, 50)
    End Sub

    Private Sub LoadReg()
        ' An empty or unknown stored language leaves both buttons unchecked and strLNG unchanged.
        Select Case Program.GetSetting("Language", "")
            Case "NL" : Rbt1.Checked = True
            Case "EN" : Rbt2.Checked = True
        End Select
        Txt1.Text = Program.GetSetting("Birth", "")
        ' SaveReg writes "True" or "False", which CBool reads back. The default "0" gives False.
        Cbx1.Checked = CBool(Program.GetSetting("Male", "0"))
        Txt2.Text = Program.GetSetting("Length", "")
    End Sub

    ''' <summary>
    ''' Switching buttons fires the handlers for both of them; only the one that becomes checked
    ''' acts.
    ''' </summary>
    Private Sub Rbt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbt1.CheckedChanged
        If Rbt1.Checked Then
            strLNG = "NL"
            DataTranslate()
            Language(strLNG)
        End If
    End Sub

    Private Sub Rbt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbt2.CheckedChanged
        If Rbt2.Checked Then
            strLNG = "EN"
            DataTranslate()
            Language(strLNG)
        End If
    End Sub

    Private Sub SaveReg()
        If Rbt1.Checked Then Program.SetSetting("Language", "NL")
        If Rbt2.Checked Then Program.SetSetting("Language", "EN")
        Program.SetSetting("Birth", Txt1.Text)
        Program.SetSetting("Male", Cbx1.Checked.ToString)
        Program.SetSetting("Length", Txt2.Text)
        ' Shared copies for code that runs after this form closes.
        strBRT = Txt1.Text
        blnMAL = Cbx1.Checked
        strHGT = Txt2.Text
    End Sub
End Class
