' Sets up a desktop program's per-user data folder, optional archive folder, registry key and
' SQLite settings store, and adds settings, logging and date helpers on top of them. InitProgram
' must run first, because it fills the shared fields that the read-only properties, GetSetting,
' SetSetting and the log methods use. Settings are kept as name and value rows in a table named
' from the prefix plus "_SET". Tijd holds calendar calculations that use none of this state.
Imports Microsoft.Win32
Imports System.Data.SQLite

Public Class Program
    Public Shared ReadOnly Property Archive As String
        Get
            Return _myArchive
        End Get
    End Property
    Public Shared ReadOnly Property DbPrdConnectionString As String
        Get
            Return _myDbPrdConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property DbPrdName As String
        Get
            Return _myDbPrdName
        End Get
    End Property
    Public Shared ReadOnly Property Path As String
        Get
            Return _myPath
        End Get
    End Property
    Public Shared ReadOnly Property RegistryKey As String
        Get
            Return _myRegistryKey
        End Get
    End Property
    Private Shared _myArchive As String
    Private Shared _myDbPrdConnectionString As String
    Private Shared _myDbPrdName As String
    Private Shared _myPath As String
    Private Shared _myRegistryKey As String
    ''' <summary>
    ''' Returns the value stored for KName, or KValue when no row matches, so KValue acts as the
    ''' default. Only the first row is read, and KName is the primary key, so there is at most one;
    ''' a stored NULL comes back as an empty string.
    ''' </summary>
    Public Shared Function GetSetting(KName As String, KValue As String) As String
        Dim KName_N As String = KValue
        Dim KName_T As String = Initials & "_SET"
        Dim Connect As New SQLiteConnection
        Dim Command As New SQLiteCommand
        Dim Reader As SQLiteDataReader
        Connect.ConnectionString = DbPrdConnectionString
        Connect.Open()
        Command.Connection = Connect
        Command.CommandText = ($"SELECT * FROM `{KName_T}` WHERE `KName` = @KName;")
        Command.Parameters.AddWithValue("@KName", KName)
        Reader = Command.ExecuteReader
        If Reader.HasRows Then
            While Reader.Read()
                KName_N = Reader("KValue").ToString()
                Exit While
            End While
        End If
        Reader.Close()
        Connect.Close()
        Return KName_N
    End Function
    ''' <summary>
    ''' The prefix is stored as given, not upper-cased as the Initials setter would do, so "abc"
    ''' gives the folder "abc Data", log pattern "abc_LOG_", database "abc.sqlite" and table
    ''' "abc_SET". The folders, the key and the table are each created only when missing.
    ''' </summary>
    Public Shared Sub InitProgram(ProgramPrefix As String, UseArchive As Boolean, UseProgramRegistryKey As Boolean, UseDatabase As Boolean)
        _myInitials = ProgramPrefix
        _myPath = Environment.GetEnvironmentVariable("localappdata") & "\TelvoVex 1986\" & _myInitials & " Data"
        If Not My.Computer.FileSystem.DirectoryExists(_myPath) Then
            My.Computer.FileSystem.CreateDirectory(_myPath)
        End If
        _myLogFilePattern = $"{_myInitials}_LOG_"
        If UseArchive Then
            _myArchive = _myPath & "\Archive"
            If Not My.Computer.FileSystem.DirectoryExists(_myArchive) Then
                My.Computer.FileSystem.CreateDirectory(_myArchive)
            End If
        End If
        If UseProgramRegistryKey Then
            _myRegistryKey = "Software\TelvoVex 1986\" & _myInitials
            If Registry.CurrentUser.OpenSubKey(_myRegistryKey, True) Is Nothing Then
                Registry.CurrentUser.CreateSubKey(_myRegistryKey)
            End If
        End If
        If UseDatabase Then
            _myDbPrdName = _myInitials & ".sqlite"
            _myDbPrdConnectionString = $"Data Source={_myPath}\{_myDbPrdName};Journal Mode=Off;Compress=True;Pooling=True;Max Pool Size=100;version=3"
            Call New SQLiteConnection(_myDbPrdConnectionString).Close()
            Dim KName_T As String = Initials & "_SET"
            If Not DataBase.IsTable(KName_T) Then
                Dim DBSQL As String = $"CREATE TABLE `{KName_T}`" & vbNewLine
                DBSQL &= "(" & vbNewLine
                DBSQL &= "`KName` VARCHAR(255) PRIMARY KEY," & vbNewLine
                DBSQL &= "`KValue` VARCHAR(255)" & vbNewLine
                DBSQL &= ");"
                DataBase.DbSQLExecuteSingle(DBSQL)
            End If
        End If
    End Sub
    Public Shared Function IsApplicationAlreadyRunning() As Boolean
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Static locals keep their values between calls, and myToday starts at the default Date, which
    ''' is never Today, so the first call builds the name. The name is rebuilt only when the date
    ''' changes, so a run past midnight moves to a new file named pattern plus yyyyMMdd plus ".log".
    ''' </summary>
    Public Shared Function Logfile() As String
        Static myToday As Date
        Static myLogfile As String
        If myToday <> Today Then
            myToday = Today
            myLogfile = $"{_myPath}\{_myLogFilePattern}{Today:yyyyMMdd}.log"
        End If
        Return myLogfile
    End Function
    ''' <summary>
    ''' Starts a new copy of this executable without arguments and returns at once. This process
    ''' keeps running until the caller ends it, and until then IsApplicationAlreadyRunning sees both
    ''' copies.
    ''' </summary>
    Public Shared Sub RestartProgram()
        Dim Info As New ProcessStartInfo
        Info.Arguments = ""
        Info.WindowStyle = ProcessWindowStyle.Normal
        Info.FileName = Application.ExecutablePath
        Process.Start(Info)
    End Sub
    ''' <summary>
    ''' Updates when the name already has a row and inserts otherwise, keeping one row per name.
    ''' Single quotes are doubled so values stay inside the SQL literals: it's becomes 'it''s'.
    ''' </summary>
    Public Shared Sub SetSetting(KName As String, KValue As String)
        Dim KName_T As String = Initials & "_SET"
        Dim SafeName As String = Replace(KName, "'", "''")
        Dim SafeValue As String = Replace(KValue, "'", "''")
        If DataBase.IsRecord($"SELECT * FROM `{KName_T}` WHERE `KName` = '{SafeName}';") Then
            DataBase.DbSQLExecuteSingle($"UPDATE `{KName_T}` SET `KValue` = '{SafeValue}' WHERE `KName` = '{SafeName}';")
        Else
            DataBase.DbSQLExecuteSingle($"INSERT INTO `{KName_T}` (`KName`, `KValue`) VALUES('{SafeName}', '{SafeValue}');")
        End If
    End Sub
    Public Shared Sub WriteLog(Message As String)
        Using sw As IO.StreamWriter = IO.File.AppendText(Logfile)
            Message = $"{Now:yyyy-MM-dd HH:mm:ss.fff} {Message}"
            sw.WriteLine(Message)
        End Using
    End Sub
    Private Shared _myInitials As String
    ''' <summary>
    ''' InitProgram writes the field directly, so this getter returns the prefix as given unless the
    ''' upper-casing setter has been used since.
    ''' </summary>
    Public Shared Property Initials As String
        Set(value As String)
            _myInitials = UCase(value)
        End Set
        Get
            Return _myInitials
        End Get
    End Property
    Private Shared _myLogFilePattern As String
    Public Shared ReadOnly Property LogfilePattern As String
        Get
            Return _myLogFilePattern
        End Get
    End Property
End Class
Public Class Tijd
    ''' <summary>
    ''' Gives 01:00 on the last Sunday of March. For 2024 the term is (2530 - 20 + 5) Mod 7 = 2, and
    ''' 31 - (2 + 5) Mod 7 = 31; for 2025 the term is 3, which gives the 30th.
    ''' </summary>
    Public Shared Function CalculateSummerTime(intYear As Integer) As Date
        Dim intD1% = CInt((Math.Truncate(5 * intYear / 4) - Math.Truncate(intYear / 100) + Math.Truncate(intYear / 400)) Mod 7)

        Dim dtmDatum As Date = New DateTime(intYear, 3, 31 - (intD1% + 5) Mod 7, 1, 0, 0)
        Return dtmDatum
    End Function
    ''' <summary>
    ''' Uses the same weekday term as CalculateSummerTime, shifted for October: 2024 gives 31 - (2 +
    ''' 2) Mod 7 = 27, that month's last Sunday.
    ''' </summary>
    Public Shared Function CalculateWinterTime(intYear As Integer) As Date
        Dim intD1% = CInt((Math.Truncate(5 * intYear / 4) - Math.Truncate(intYear / 100) + Math.Truncate(intYear / 400)) Mod 7)

        Dim dtmDatum As Date = New DateTime(intYear, 10, 31 - (intD1% + 2) Mod 7, 1, 0, 0)
        Return dtmDatum
    End Function
    ''' <summary>
    ''' CInt(True) is -1, so one day is taken off in both places when intC exceeds 48. For 2024:
    ''' 2024 Mod 19 = 10, intC = 124 Mod 30 + 21 = 25, the weekday term is 2556 Mod 7 = 1, and 1
    ''' March plus 25 + 6 - 1 = 30 days is the last day of March.
    ''' </summary>
    Public Shared Function Easter(intYear As Integer) As Date
        Dim intC% = (255 - 11 * (intYear Mod 19) - 21) Mod 30 + 21
        Dim dtmDate As New Date(intYear, 3, 1)
        Return dtmDate.AddDays(intC% + CInt(intC% > 48) + 6 - (intYear + intYear \ 4 + intC% + CInt(intC% > 48) + 1) Mod 7)
    End Function
    ''' <summary>
    ''' intStart is the day offset from the 1st; when it is negative the first match is a week
    ''' later, so all intWeek weeks are added, otherwise intWeek - 1. In a month starting on Sunday
    ''' the second Monday is offset 1 + 7 = 8, the 9th. Past the month's end it returns Nothing, the
    ''' default Date.
    ''' </summary>
    Public Shared Function FindDayInMonth(intDay As DayOfWeek, intWeek As Integer, intMonth As Integer, intYear As Integer) As Date
        Dim dtmDate As Date = New DateTime(intYear, intMonth, 1)
        Dim intStart% = intDay - dtmDate.DayOfWeek
        If intStart% >= 0 Then intWeek -= 1
        intStart += (intWeek * 7)
        If intStart < Date.DaysInMonth(intYear, intMonth) Then
            Return DateAdd(DateInterval.Day, intStart, dtmDate)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns "yyyy-ww" for Monday-based weeks in which week 1 holds at least four days of the new
    ''' year. A January day in week 51 or later gets the previous year, so the first days of 2021
    ''' give "2020-53".
    ''' </summary>
    Public Shared Function WeekWithYear(DateIn As Date) As String
        Dim intWeek As Integer = DatePart(DateInterval.WeekOfYear, DateIn, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
        If intWeek > 50 And Month(DateIn) = 1 Then
            DateIn = DateAdd(DateInterval.Year, -1, DateIn)
        End If
        ' Late December days whose week has four days in the new year are week 1 of that year;
        ' DatePart numbers them 53, and a week later is then week 2.
        If intWeek = 53 And Month(DateIn) = 12 And DatePart(DateInterval.WeekOfYear, DateAdd(DateInterval.Day, 7, DateIn), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays) = 2 Then
            intWeek = 1
            DateIn = DateAdd(DateInterval.Year, 1, DateIn)
        End If
        WeekWithYear = $"{Year(DateIn).ToString}-{Format$(intWeek, "00").ToString}"
    End Function
End Class
