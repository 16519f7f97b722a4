''' <summary>
''' Holds shared flags and the language code, and provides resource text lookup and quote escaping
''' for SQL literals.
''' </summary>
Module ModSDC
  Public blnDAT, blnMAL As Boolean
  Public strBRT As String
  Public strHGT As String
  Public strLNG As String
  Public Function LngStr(ByVal strVAL As String, ByVal strTAAL As String) As String
    'CREATION: 25/03/2011
    'UPDATE  : 25/04/2011
    'VAR IN  : strVAL,strTAAL
    'VAR UIT : strWRD
    Dim strWRD As String

    strWRD = My.Resources.ResourceManager.GetString(strVAL & strTAAL)
    ' A missing resource compares equal to "", so the key itself is shown, such as "0303" followed
    ' by the language code.
    If strWRD = "" Then strWRD = strVAL & strTAAL

    Return strWRD

  End Function
  Public Function Escape(ByVal strIn As String) As String
    Dim strOUT As String

    ' Doubling quotes keeps the value inside a quoted SQL literal: it's becomes it''s.
    strOUT = Replace(strIn, Chr(39), Chr(39) & Chr(39))

    Return strOUT
  End Function

End Module
