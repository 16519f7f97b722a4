''' <summary>
''' Builds iCalendar text: BeginVCalendar gives the opening lines, VEVENT one event block and
''' EndVCalendar the closing line. None of these pieces ends with a line break, so the caller joins
''' them with one. Each event gets a new GUID as its UID, and its start and end are written as local
''' times tagged with the local time zone's standard name. Text fields pass through VESCAPE first.
''' </summary>
Public Class VCalendar
    Public Shared Function BeginVCalendar(ProdID As String) As String
        Dim syr$ = $"BEGIN:VCALENDAR{vbNewLine}"
        syr &= $"VERSION:2.0{vbNewLine}"
        syr &= $"PRODID:-//{ProdID}//EN"
        Return syr
    End Function
    Public Shared Function EndVCalendar() As String
        Return "END:VCALENDAR"
    End Function
    ''' <summary>
    ''' Reasons is compared with the shared Free, Tentative, Busy and OutOfTheOffice values, and any
    ''' other number adds no busy status. A Duration below 0 adds no alarm, 0 sets it at the start,
    ''' and a positive number of minutes sets it that long before, so 15 gives -PT15M.
    ''' </summary>
    Public Shared Function VEVENT(DTStart As Date, DTEnd As Date, Categories As String, Description As String,
                                  Summary As String, Location As String,
                                  Duration As Integer, WholeDay As Boolean, Reasons As Integer) As String
        Dim syr$
        Dim strTimeZone = TimeZoneInfo.Local.StandardName
        syr = $"BEGIN:VEVENT{vbNewLine}"
        syr &= $"UID:{Guid.NewGuid}{vbNewLine}"
        syr &= $"DTSTART;TZID={strTimeZone}:{DTStart:yyyyMMddTHHmmss}{vbNewLine}"
        syr &= $"DTEND;TZID={strTimeZone}:{DTEnd:yyyyMMddTHHmmss}{vbNewLine}"
        If WholeDay Then syr &= $"X-MICROSOFT-CDO-ALLDAYEVENT:TRUE{vbNewLine}"
        Select Case Reasons
            Case Free : syr &= $"X-MICROSOFT-CDO-BUSYSTATUS:FREE{vbNewLine}"
            Case Busy : syr &= $"X-MICROSOFT-CDO-BUSYSTATUS:BUSY{vbNewLine}"
            Case Tentative : syr &= $"X-MICROSOFT-CDO-BUSYSTATUS:TENTATIVE{vbNewLine}"
            Case OutOfTheOffice : syr &= $"X-MICROSOFT-CDO-BUSYSTATUS:OOF{vbNewLine}"
            Case Else
        End Select
        syr &= $"SUMMARY:{VESCAPE(Summary)}{vbNewLine}"
        syr &= $"DESCRIPTION:{VESCAPE(Description)}{vbNewLine}"
        syr &= $"LOCATION:{VESCAPE(Location)}{vbNewLine}"
        syr &= $"CLASS:PUBLIC{vbNewLine}"
        syr &= $"CATEGORIES:{VESCAPE(Categories)}{vbNewLine}"
        If Duration > -1 Then
            syr &= $"BEGIN:VALARM{vbNewLine}"
            If Duration = 0 Then
                syr &= $"TRIGGER;VALUE=DURATION:PT0M{vbNewLine}"
            Else
                syr &= $"TRIGGER;VALUE=DURATION:-PT{Duration}M{vbNewLine}"
            End If
            syr &= $"ACTION:DISPLAY{vbNewLine}"
            syr &= $"DESCRIPTION:Alarm{vbNewLine}"
            syr &= $"END:VALARM{vbNewLine}"
        End If
        syr &= "END:VEVENT"
        Return syr
    End Function
    Private Shared Function VESCAPE(strIN As String) As String
        ' Backslashes go first so the escapes added next are not doubled. Example: "a,b;c" becomes
        ' "a\,b\;c", and a line break becomes "\n".
        strIN = Replace(strIN, "\", "\\")
        strIN = Replace(strIN, vbCrLf, "\n")
        strIN = Replace(strIN, vbCr, "\n")
        strIN = Replace(strIN, vbLf, "\n")
        strIN = Replace(strIN, ",", "\,")
        strIN = Replace(strIN, ";", "\;")
        Return strIN
    End Function
    ''' <summary>
    ''' These are fields rather than constants, so VEVENT's Select Case reads their current values,
    ''' and reassigning one changes which number selects that status.
    ''' </summary>
    Public Shared Busy As Integer = 2
    Public Shared Free As Integer = 0
    Public Shared OutOfTheOffice As Integer = 3
    Public Shared Tentative As Integer = 1
End Class
