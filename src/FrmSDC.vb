' Shows a small text panel at the bottom right of the primary screen listing day counts between
' stored dates, followed by lines for the current date, public IP address, UTC offset, position
' and sun times. Load runs Init, which creates any missing tables from the shared CREATE TABLE
' builders, reads settings, asks for a language until one is set and starts the two address
' lookups. The timer calls Updater when the day, the latitude or blnDAT changes. Updater fills six
' parallel arrays through HeaderLine, DetailLine and CustomLine, pads them to column widths and
' writes the result into Lbl1. Escape saves settings, writes an SQL dump of every table and closes
' the form, while function keys switch to other forms.
Imports System.Data.SQLite
Imports System.IO
Imports System.Net.Http
Imports System.Text

Public Class FrmSDC

#Region " Declarations "

  ''' <summary>
  ''' Fields of the SDC_DAT row Updater is reading: 0 subject, 1 from date, 2 to date, 3 amount, 4
  ''' line type; bound 4 gives five elements.
  ''' </summary>
  Private ReadOnly arrFLD(4) As String
  ''' <summary>
  ''' Widest text seen per output column (0 description, 1 from date, 2 to date, 3 day count, 4
  ''' amount); Updater clears all five before each rebuild and pads every row to these widths plus
  ''' one.
  ''' </summary>
  Private ReadOnly intLEN(4) As Integer
  ''' <summary>
  ''' Created unstarted so Laden can start it once. Because DPA_IPV4 is an Async Sub, this task
  ''' counts as complete as soon as the method returns to its caller at its first pending Await, not
  ''' when the address arrives.
  ''' </summary>
  Private ReadOnly Task_IPV4 As New Task(AddressOf DPA_IPV4)
  Private ReadOnly Task_IPV6 As New Task(AddressOf DPA_IPV6)
  ''' <summary>
  ''' The six arr arrays are parallel, one index per output row: amount, day text, from date, to
  ''' date, description and line type. Updater resets them to a single unused element 0, so rows
  ''' start at 1, and every line builder ReDims all six to the same new bound.
  ''' </summary>
  Dim arrAMT() As String
  Dim arrDAY() As String
  Dim arrDFR() As String
  Dim arrDTO() As String
  Dim arrLIN() As String
  Dim arrTYP() As String
  ''' <summary>
  ''' True while Escape saves and dumps; FrmSDC_Closing cancels any close request in that time.
  ''' </summary>
  Dim blnBussy As Boolean
  ''' <summary>
  ''' Set by a divider row and by each timer-driven refresh; the next HeaderLine or CustomLine, when
  ''' blnF01 is off, moves intF01 to its own row and clears this flag, so the panel starts at the
  ''' first line after the last divider.
  ''' </summary>
  Dim blnDET As Boolean
  ''' <summary>
  ''' When true intF01 stays 1 and every row is shown; toggled by F1 and stored as a setting.
  ''' </summary>
  Dim blnF01 As Boolean
  ''' <summary>
  ''' When true the from, to and amount columns are filled and shown; toggled by F2.
  ''' </summary>
  Dim blnF02 As Boolean
  ''' <summary>
  ''' True only while Init runs, so Activated does not pump messages during start-up.
  ''' </summary>
  Dim blnINI As Boolean
  ''' <summary>
  ''' First array index Updater writes to the label; reset to 1 on each rebuild.
  ''' </summary>
  Dim intF01 As Integer
  ''' <summary>
  ''' Index of the row the line builders just added, shared between them.
  ''' </summary>
  Dim intX As Integer
  ''' <summary>
  ''' Day difference in DetailLine; HeaderLine reuses it as a step of 1 or 2 rows.
  ''' </summary>
  Dim intY As Long
  ''' <summary>
  ''' Last known public addresses, loaded from settings, replaced by the lookups and written back by
  ''' SaveReg.
  ''' </summary>
  Dim strIP4 As String
  Dim strIP6 As String
  ''' <summary>
  ''' Address shown in the panel and its version digit; Updater prefers IPv4 and keeps the previous
  ''' values when both are empty.
  ''' </summary>
  Dim strIPA As String
  ''' <summary>
  ''' Label text assembled by Updater and emptied again once assigned.
  ''' </summary>
  Dim strLBL As String
  Dim strVRS As String
#End Region

#Region " SDC Public Functions "

  ''' <summary>
  ''' Returns only the CREATE TABLE text, without running it; CreateDataBase and Export_Dump both
  ''' use these shared builders, so a replayed dump recreates each table with the same columns. The
  ''' text ends in a semicolon so statements can be appended to it.
  ''' </summary>
  Public Shared Function SDC_BMI() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_BMI`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`Date` DATETIME," & vbCrLf
    strSQL = strSQL & "`Weight` DOUBLE," & vbCrLf
    strSQL = strSQL & "`BMI` DOUBLE," & vbCrLf
    strSQL = strSQL & "`Description` VARCHAR(255)" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  ''' <summary>
  ''' Export_Dump keeps the time part of this table's Date, unlike the other dated tables.
  ''' </summary>
  Public Shared Function SDC_BPD() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_BPD`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`Date` DATETIME," & vbCrLf
    strSQL = strSQL & "`Systole` INTEGER," & vbCrLf
    strSQL = strSQL & "`Diastole` INTEGER," & vbCrLf
    strSQL = strSQL & "`Pulse` INTEGER," & vbCrLf
    strSQL = strSQL & "`Description` VARCHAR(255)" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  Public Shared Function SDC_CAL() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_CAL`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`Day` VARCHAR(255)," & vbCrLf
    strSQL = strSQL & "`Date` DATETIME," & vbCrLf
    strSQL = strSQL & "`Week` VARCHAR(255)," & vbCrLf
    strSQL = strSQL & "`Description` VARCHAR(255)" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  ''' <summary>
  ''' Source of the panel lines: ID gives display order and ID_LTP the line type (0 detail, 1
  ''' header, 2 divider, 3 remark), matching the seeded SDC_LTP rows and Updater's cases.
  ''' </summary>
  Public Shared Function SDC_DAT() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_DAT`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`ID_LTP` INTEGER," & vbCrLf
    strSQL = strSQL & "`Subject` VARCHAR(255)," & vbCrLf
    strSQL = strSQL & "`Date From` DATETIME," & vbCrLf
    strSQL = strSQL & "`Date To` DATETIME," & vbCrLf
    strSQL = strSQL & "`Amount` DOUBLE" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  ''' <summary>
  ''' Age ranges AGEFROM to AGETO, each with three integer thresholds; seeded by CreateDataBase.
  ''' </summary>
  Public Shared Function SDC_LFT() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_LFT`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`AGEFROM` INTEGER," & vbCrLf
    strSQL = strSQL & "`AGETO` INTEGER," & vbCrLf
    strSQL = strSQL & "`MINIMAL` INTEGER," & vbCrLf
    strSQL = strSQL & "`IDEALMIN` INTEGER," & vbCrLf
    strSQL = strSQL & "`IDEALMAX` INTEGER" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  ''' <summary>
  ''' ID is not a primary key here, so nothing stops duplicate line types.
  ''' </summary>
  Public Shared Function SDC_LTP() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_LTP`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER," & vbCrLf
    strSQL = strSQL & "`NL` VARCHAR(255)," & vbCrLf
    strSQL = strSQL & "`EN` VARCHAR(255)" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  ''' <summary>
  ''' KName is the primary key, so each setting name holds one value.
  ''' </summary>
  Public Shared Function SDC_SET() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_SET`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`KName` VARCHAR(255) PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`KValue` VARCHAR(255)" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  Public Shared Function SDC_STP() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_STP`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER PRIMARY KEY," & vbCrLf
    strSQL = strSQL & "`Date` DATETIME," & vbCrLf
    strSQL = strSQL & "`Steps` INTEGER," & vbCrLf
    strSQL = strSQL & "`MTR` INTEGER," & vbCrLf
    strSQL = strSQL & "`Description` VARCHAR(255)" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function
  ''' <summary>
  ''' Same columns as SDC_DAT plus ID_TMP, with no primary key; Export_Dump writes only its CREATE
  ''' text and no rows.
  ''' </summary>
  Public Shared Function SDC_TMP() As String

    Dim strSQL As String

    strSQL = "CREATE TABLE `SDC_TMP`" & vbCrLf
    strSQL = strSQL & "(" & vbCrLf
    strSQL = strSQL & "`ID` INTEGER," & vbCrLf
    strSQL = strSQL & "`ID_LTP` INTEGER," & vbCrLf
    strSQL = strSQL & "`Subject` VARCHAR(255)," & vbCrLf
    strSQL = strSQL & "`Date From` DATETIME," & vbCrLf
    strSQL = strSQL & "`Date To` DATETIME," & vbCrLf
    strSQL = strSQL & "`Amount` DOUBLE," & vbCrLf
    strSQL = strSQL & "`ID_TMP` INTEGER" & vbCrLf
    strSQL = strSQL & ");"

    Return strSQL

  End Function

#End Region

#Region " SDC Private Functions "

  ''' <summary>
  ''' Creates only tables that are missing and seeds a table only when it was just created, so
  ''' existing rows are never touched. Eight of the nine builders are used here; SDC_SET is not.
  ''' </summary>
  Private Sub CreateDataBase()

    Dim strSQL As String

    strSQL = ""

    If DataBase.IsTable("SDC_BMI") = False Then
      DataBase.DbSQLExecuteMulti(SDC_BMI())
    End If
    If DataBase.IsTable("SDC_BPD") = False Then
      DataBase.DbSQLExecuteMulti(SDC_BPD())
    End If
    If DataBase.IsTable("SDC_CAL") = False Then
      DataBase.DbSQLExecuteMulti(SDC_CAL())
    End If
    If DataBase.IsTable("SDC_DAT") = False Then
      ' The INSERTs are appended to the CREATE text and sent as one batch. Detail rows with a null
      ' Date To count up to today in Updater; quoted amounts such as '99' are stored as numbers
      ' through the DOUBLE column's affinity.
      strSQL = SDC_DAT()
      ' Default lines to fill SDC_DAT
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (1,1,'Special Day Counters',Null,Null,Null);"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (2,1,'Veel plezier / Have fun!',Null,Null,Null);"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (3,0,'Dit is voorbeeld regel nummer 2','2012-01-01 00:00:00',Null,'99');"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (4,0,'This is a sample line number 2','2012-01-01 00:00:00',Null,'99');"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (5,0,'Dit is voorbeeld regel nummer 3','2013-02-01 00:00:00',Null,'99');"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (6,0,'This is a sample line number 3','2013-02-01 00:00:00',Null,'99');"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (7,2,'SCHEIDINGSREGEL / DIVIDER LINEGEL',Null,Null,Null);"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (8,1,'Info',Null,Null,Null);"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (9,0,'Dit is voorbeeld regel nummer 1','2023-01-01 00:00:00',Null,'25');"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (10,0,'This is a sample line number 1','2023-01-01 00:00:00',Null,'25');"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (11,3,'Dit is een opmerkingsregel',Null,Null,Null);"
      strSQL = strSQL & "INSERT INTO `SDC_DAT` " & _
                        "(`ID`, " & _
                        "`ID_LTP`, " & _
                        "`Subject`, " & _
                        "`Date From`, " & _
                        "`Date To`, " & _
                        "`Amount`) VALUES (12,3,'This is a remark',Null,Null,Null);"
      DataBase.DbSQLExecuteMulti(strSQL)
    End If
    If DataBase.IsTable("SDC_LFT") = False Then
      ' No ID is given, so the INTEGER PRIMARY KEY assigns 1 to 4 in insert order; the four ranges
      ' run without gaps from 12 to 999.
      strSQL = SDC_LFT()
      ' Default lines to fill SDC_LFT
      strSQL = strSQL & "INSERT INTO `SDC_LFT` " & _
                        "(`AGEFROM`, " & _
                        "`AGETO`, " & _
                        "`MINIMAL`, " & _
                        "`IDEALMIN`, " & _
                        "`IDEALMAX`) VALUES('12', '19',  '6000', '10000', '12500');"

      strSQL = strSQL & "INSERT INTO `SDC_LFT` " & _
                        "(`AGEFROM`, " & _
                        "`AGETO`, " & _
                        "`MINIMAL`, " & _
                        "`IDEALMIN`, " & _
                        "`IDEALMAX`) VALUES('20', '65',  '3000',  '7000', '11500');"

      strSQL = strSQL & "INSERT INTO `SDC_LFT` " & _
                        "(`AGEFROM`, " & _
                        "`AGETO`, " & _
                        "`MINIMAL`, " & _
                        "`IDEALMIN`, " & _
                        "`IDEALMAX`) VALUES('66', '75',  '3000',  '7000', '10500');"

      strSQL = strSQL & "INSERT INTO `SDC_LFT` " & _
                        "(`AGEFROM`, " & _
                        "`AGETO`, " & _
                        "`MINIMAL`, " & _
                        "`IDEALMIN`, " & _
                        "`IDEALMAX`) VALUES('76', '999', '1500',  '4000',  '7500');"
      DataBase.DbSQLExecuteMulti(strSQL)
    End If

    If DataBase.IsTable("SDC_LTP") = False Then
      ' IDs 0 to 3 are the line types Updater's Select Case and its ID_LTP < 3 filter rely on.
      strSQL = SDC_LTP()
      ' Default lines to fill SDC_LTP
      strSQL = strSQL & "INSERT INTO `SDC_LTP` " & _
                        "(`ID`, " & _
                        "`NL`, " & _
                        "`EN`) VALUES('0', 'Normale regel', 'Normal line');"

      strSQL = strSQL & "INSERT INTO `SDC_LTP` " & _
                        "(`ID`, " & _
                        "`NL`, " & _
                        "`EN`) VALUES('1', 'Kopregel', 'Header line');"

      strSQL = strSQL & "INSERT INTO `SDC_LTP` " & _
                        "(`ID`, " & _
                        "`NL`, " & _
                        "`EN`) VALUES('2', 'Scheidingsregel', 'Divider line');"

      strSQL = strSQL & "INSERT INTO `SDC_LTP` " & _
                        "(`ID`, " & _
                        "`NL`, " & _
                        "`EN`) VALUES('3', 'Opmerkingsregel', 'Remark line');"
      DataBase.DbSQLExecuteMulti(strSQL)
    End If
    If DataBase.IsTable("SDC_STP") = False Then
      DataBase.DbSQLExecuteMulti(SDC_STP())
    End If

    If DataBase.IsTable("SDC_TMP") = False Then
      DataBase.DbSQLExecuteMulti(SDC_TMP())
    End If

  End Sub
  ''' <summary>
  ''' Writes a replayable SQL script to the Archive folder: DROP for all nine tables, then per table
  ''' its CREATE text followed by one INSERT per row, then VACUUM and a SELECT per table. Free text
  ''' passes through Escape; commas in numbers become dots, so 82,5 read under a comma culture is
  ''' written as '82.5'. Older identical or surplus dump files are pruned at the end.
  ''' </summary>
  Private Sub Export_Dump()

    Dim mySqLiteCMD As New SQLiteCommand
    Dim cnCalc As New SQLiteConnection
    Dim mySqlDR As SQLiteDataReader
    Dim strAMOUNT As String
    Dim strDATEFROM As String
    Dim strDATETO As String
    Dim intPTH As Integer = 10
    Dim intFLS As Integer = 10
    Dim strFDMP As String
    Dim strZIPP As String
    Dim wtrFILE As StreamWriter

    cnCalc.ConnectionString = DbPrdConnectionString
    cnCalc.Open()

    ' The yyyyMMdd_HHmmss stamp makes names unique per second and sort by time, which the pattern
    ' passed to the pruning calls matches.
    strFDMP = Archive & "\" & "SDC_DAT_DUMP_" & Format(Now, "yyyyMMdd_HHmmss") & ".sql64"
    strZIPP = Replace(strFDMP, ".sql64", ".zip")
    ' The DROPs come first so replaying the script rebuilds every table from its CREATE text
    ' instead of adding rows to old data.
    wtrFILE = New StreamWriter(strFDMP, False, Encoding.UTF8)
    ' Drop the tables
    wtrFILE.WriteLine("DROP TABLE `SDC_BMI`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_BPD`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_CAL`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_DAT`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_LFT`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_LTP`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_SET`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_STP`;")
    wtrFILE.WriteLine("DROP TABLE `SDC_TMP`;")
    wtrFILE.WriteLine("")
    ' Creator
    wtrFILE.WriteLine(SDC_BMI())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    ' BMI dates are written as date only, so any time of day is dropped in the dump.
    mySqLiteCMD.CommandText = "SELECT `Date`, `Weight`, `BMI`, `Description` FROM `SDC_BMI` ORDER BY `DATE`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        ' Every value is quoted, numbers included; on reload SQLite's column affinity turns
        ' numeric text back into numbers.
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_BMI` (`Date`, `Weight`, `BMI`, `Description`) VALUES('{0}', '{1}', '{2}', '{3}');",
                                        Format(mySqlDR.Item("Date"), "yyyy-MM-dd"),
                                        Replace(mySqlDR.Item("Weight").ToString, ",", "."),
                                        Replace(mySqlDR.Item("BMI").ToString, ",", "."),
                                        Escape(mySqlDR.Item("Description").ToString)))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine(SDC_BPD())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    mySqLiteCMD.CommandText = "SELECT `Date`, `Systole`, `Diastole`, `Pulse`, `Description` FROM `SDC_BPD` ORDER BY `Date`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_BPD` (`Date`, `Systole`, `Diastole`, `Pulse`, `Description`) VALUES('{0}', '{1}', '{2}', '{3}', '{4}');",
                                        Format(mySqlDR.Item("Date"), "yyyy-MM-dd HH:mm:ss"),
                                        mySqlDR.Item("Systole"),
                                        mySqlDR.Item("Diastole"),
                                        mySqlDR.Item("Pulse"),
                                        Escape(mySqlDR.Item("Description").ToString)))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine(SDC_CAL())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    mySqLiteCMD.CommandText = "SELECT `Day`, `Date`, `Week`, `Description` FROM `SDC_CAL` ORDER BY `Date`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_CAL` (`Day`, `Date`, `Week`, `Description`) VALUES('{0}', '{1}', '{2}', '{3}');",
                                        mySqlDR.Item("Day"),
                                        Format(mySqlDR.Item("Date"), "yyyy-MM-dd"),
                                        mySqlDR.Item("Week"),
                                        Escape(mySqlDR.Item("Description").ToString)))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine(SDC_DAT())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    ' IDs are written so the ORDER BY ID that Updater uses gives the same order after a reload.
    mySqLiteCMD.CommandText = "SELECT `ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount` FROM SDC_DAT ORDER BY `ID`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        ' Nulls are written as bare Null instead of quoted text, so Updater's DBNull checks still
        ' see open-ended rows after a replay.
        If mySqlDR.Item("Date From") Is DBNull.Value Then
          strDATEFROM = "Null"
        Else
          strDATEFROM = String.Format("'{0}'", Format(mySqlDR.Item("Date From"), "yyyy-MM-dd"))
        End If
        If mySqlDR.Item("Date To") Is DBNull.Value Then
          strDATETO = "Null"
        Else
          strDATETO = String.Format("'{0}'", Format(mySqlDR.Item("Date To"), "yyyy-MM-dd"))
        End If
        If mySqlDR.Item("AMOUNT") Is DBNull.Value Then
          strAMOUNT = "Null"
        Else
          ' Amount is quoted like the other numbers; a null amount stays Null, which Updater reads
          ' as 0.
          strAMOUNT = String.Format("'{0}'", Replace(mySqlDR.Item("AMOUNT").ToString, ",", "."))
        End If
        wtrFILE.WriteLine(String.Format("INSERT INTO SDC_DAT (`ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount`) VALUES ({0}, {1}, '{2}', {3}, {4}, {5});",
                                        mySqlDR.Item("ID"),
                                        mySqlDR.Item("ID_LTP"),
                                        Escape(mySqlDR.Item("SUBJECT").ToString),
                                        strDATEFROM,
                                        strDATETO,
                                        strAMOUNT))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    ' Lifetimes
    wtrFILE.WriteLine(SDC_LFT())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    ' IDs are left out, so a reload numbers the rows afresh in the written order, which is the
    ' current ID order.
    mySqLiteCMD.CommandText = "SELECT `AgeFrom`, `AgeTO`, `Minimal`, `IdealMin`, `IdealMax` FROM `SDC_LFT` ORDER BY `ID`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_LFT` (`AgeFrom`, `AgeTO`, `Minimal`, `IdealMin`, `IdealMax`) VALUES('{0}', '{1}', '{2}', '{3}', '{4}');",
                                        mySqlDR.Item("AgeFrom"),
                                        mySqlDR.Item("AgeTo"),
                                        mySqlDR.Item("Minimal"),
                                        mySqlDR.Item("IdealMin"),
                                        mySqlDR.Item("IdealMax")))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine(SDC_LTP())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    mySqLiteCMD.CommandText = "SELECT `ID`, `NL`, `EN` FROM `SDC_LTP` ORDER BY `ID`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_LTP` (`ID`, `NL`, `EN`) VALUES({0}, '{1}', '{2}');",
                                        mySqlDR.Item("ID"),
                                        mySqlDR.Item("NL"),
                                        mySqlDR.Item("EN")))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine(SDC_SET())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    ' Ordered by key name so dumps of unchanged settings come out identical.
    mySqLiteCMD.CommandText = "SELECT `KNAME`, `KVALUE` FROM `SDC_SET` ORDER BY `KNAME`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_SET` (`KNAME`, `KVALUE`) VALUES('{0}', '{1}');",
                                        Escape(mySqlDR.Item("KNAME").ToString),
                                        Escape(mySqlDR.Item("KVALUE").ToString)))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine(SDC_STP())
    ' We need to put all lines into the "DUMP" file
    mySqLiteCMD = cnCalc.CreateCommand
    mySqLiteCMD.CommandText = "SELECT `Date`, `Steps`, `MTR`, `Description` FROM `SDC_STP` ORDER BY `Date`;"
    mySqlDR = mySqLiteCMD.ExecuteReader()
    If mySqlDR.HasRows Then
      While mySqlDR.Read
        wtrFILE.WriteLine(String.Format("INSERT INTO `SDC_STP` (`Date`, `Steps`, `MTR`, `Description`) VALUES('{0}', '{1}', '{2}', '{3}');",
                                        Format(mySqlDR.Item("Date"), "yyyy-MM-dd"),
                                        mySqlDR.Item("Steps"),
                                        Replace(mySqlDR.Item("MTR").ToString, ",", "."),
                                        Escape(mySqlDR.Item("Description").ToString)))

      End While
    End If
    ' Creator
    wtrFILE.WriteLine("")
    ' The reads are done before SDC_TMP, which is why the dump has no rows for it.
    mySqLiteCMD.Dispose()
    cnCalc.Close()
    wtrFILE.WriteLine(SDC_TMP())
    wtrFILE.WriteLine("")
    ' VACUUM and the closing SELECTs run after all inserts when the script is replayed.
    wtrFILE.WriteLine("VACUUM;")
    wtrFILE.WriteLine("")
    wtrFILE.WriteLine("SELECT * FROM `SDC_BMI`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_BPD`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_CAL`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_DAT`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_LFT`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_LTP`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_SET`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_STP`;")
    wtrFILE.WriteLine("SELECT * FROM `SDC_TMP`;")
    wtrFILE.Close()

    ' Pruning runs only after the writer is closed, so the new file is complete when compared with
    ' older dumps.
    DeleteIdenticalFiles(Archive, "SDC_DAT_DUMP_*.sql64")
    DeleteFilesAfter(intPTH, intFLS, Archive, "SDC_DAT_DUMP_*.sql64")

  End Sub
  ''' <summary>
  ''' Appends one row with text in the description and day columns and blank dates. intAdd 2 leaves
  ''' an empty row before it; the skipped element stays Nothing and later pads to spaces. Amount is
  ''' blanked only when blnF02 is on, since Updater clears that column otherwise.
  ''' </summary>
  Private Sub CustomLine(ByVal strDES As String, ByVal strTIM As String, ByVal intAdd As Integer, ByVal strTYP As String)

    intX = UBound(arrLIN) + intAdd

    ReDim Preserve arrLIN(intX)
    ReDim Preserve arrDAY(intX)
    ReDim Preserve arrDFR(intX)
    ReDim Preserve arrDTO(intX)
    ReDim Preserve arrAMT(intX)
    ReDim Preserve arrTYP(intX)

    arrLIN(intX) = Trim(strDES)
    arrDAY(intX) = Trim(strTIM)
    arrDFR(intX) = ""
    arrDTO(intX) = ""
    arrTYP(intX) = strTYP
    If blnF02 = True Then
      arrAMT(intX) = ""
    End If
    ' Same start-row rule as HeaderLine: after a divider, with F01 off, display starts at this
    ' row.
    If blnDET = True And blnF01 = False Then
      intF01 = UBound(arrLIN)
      blnDET = False
    End If

  End Sub
  ''' <summary>
  ''' Adds one detail row from two date strings parsed with CDate in the current culture. DateDiff
  ''' counts day boundaries, so from the 1st to the 31st of a month gives 30, and a To date before
  ''' the From date gives a negative count. The amount is days times dblAMT, so 30 days at 99 shows
  ''' 2970 with regional grouping and decimals; a zero rate leaves it blank.
  ''' </summary>
  Private Sub DetailLine(ByVal strDES As String, ByVal strFRM As String, ByVal strTOT As String, ByVal dblAMT As Double, ByVal strTYP As String)

    intY = DateDiff(DateInterval.Day, CDate(strFRM), CDate(strTOT))

    intX = UBound(arrLIN) + 1

    ReDim Preserve arrLIN(intX)
    ReDim Preserve arrDAY(intX)
    ReDim Preserve arrDFR(intX)
    ReDim Preserve arrDTO(intX)
    ReDim Preserve arrAMT(intX)
    ReDim Preserve arrTYP(intX)

    arrLIN(intX) = Trim(strDES)
    arrDAY(intX) = Trim(FormatNumber(intY, 0))
    arrDFR(intX) = CDate(strFRM).ToString("yyyy-MM-dd")
    arrDTO(intX) = CDate(strTOT).ToString("yyyy-MM-dd")
    arrTYP(intX) = strTYP
    If dblAMT <> 0 Then
      arrAMT(intX) = Trim(FormatNumber(intY * dblAMT, -1))
    Else
      arrAMT(intX) = ""
    End If

  End Sub
  ''' <summary>
  ''' Adds a header row whose date, day and amount cells hold localized column titles. It steps 2 to
  ''' leave an empty row before each header except when the arrays are still empty, where it steps 1
  ''' so the first header is row 1.
  ''' </summary>
  Private Sub HeaderLine(ByVal strDES As String, ByVal strTYP As String)

    intY = 2
    If UBound(arrLIN) = 0 Then
      intY = 1
    End If

    intX = UBound(arrLIN) + intY

    ReDim Preserve arrLIN(intX)
    ReDim Preserve arrDAY(intX)
    ReDim Preserve arrDFR(intX)
    ReDim Preserve arrDTO(intX)
    ReDim Preserve arrAMT(intX)
    ReDim Preserve arrTYP(intX)

    arrLIN(intX) = Trim(strDES)
    arrDFR(intX) = LngStr("0086", strLNG)
    arrDTO(intX) = LngStr("0087", strLNG)
    arrDAY(intX) = LngStr("0088", strLNG)
    arrTYP(intX) = strTYP
    If blnF02 = True Then
      arrAMT(intX) = LngStr("0089", strLNG)
    End If
    If blnDET = True And blnF01 = False Then
      intF01 = UBound(arrLIN)
      blnDET = False
    End If

  End Sub
  ''' <summary>
  ''' Tables are created before settings are read, and FrmLOG is shown modally again and again until
  ''' a language is set, because Language and Laden need strLNG.
  ''' </summary>
  Private Sub Init()

    blnINI = True

    InitProgram("SDC", True, False, True)

    CreateDataBase()

    LoadReg()
    While strLNG = ""
      FrmLOG.ShowDialog()
    End While

    Language()
    Laden()

    blnINI = False

  End Sub
  ''' <summary>
  ''' Width and Height are set to 0 so nothing shows until Reposition sizes the form around Lbl1.
  ''' </summary>
  Private Sub Laden()

    Me.Icon = My.Resources.App
    Me.Width = 0
    Me.Height = 0

    Beginning()

    ' A Task can be started only once; the IsCompleted check skips tasks that have already
    ' finished.
    If Not Task_IPV4.IsCompleted Then
      Task_IPV4.Start()
    End If
    If Not Task_IPV6.IsCompleted Then
      Task_IPV6.Start()
    End If

    strBRT = GetSetting("Birth", "")
    ' The "0" default makes CBool give False when Male was never stored.
    blnMAL = CBool(GetSetting("Male", "0"))
    strHGT = GetSetting("Length", "")

  End Sub
  Private Sub Language()

    Me.Text = LngStr("0300", strLNG)

  End Sub
  ''' <summary>
  ''' CBool reads both the "0" defaults and the "True"/"False" text that SaveReg writes.
  ''' </summary>
  Private Sub LoadReg()

    blnF01 = CBool(GetSetting("F01", "0"))
    blnF02 = CBool(GetSetting("F02", "0"))
    strIP4 = GetSetting("IPv4", "")
    strIP6 = GetSetting("IPv6", "")
    strLNG = GetSetting("Language", "")

  End Sub
  ''' <summary>
  ''' Adds a 15-pixel margin and puts the form in the bottom-right corner of the working area, which
  ''' excludes the taskbar.
  ''' </summary>
  Private Sub Reposition()

    Me.Width = Lbl1.Width + 15
    Me.Height = Lbl1.Height + 15
    Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Right - Me.Width, Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height)

  End Sub
  Private Sub SaveReg()

    SetSetting("F01", blnF01.ToString)
    SetSetting("F02", blnF02.ToString)
    SetSetting("IPv4", strIP4)
    SetSetting("IPv6", strIP6)

  End Sub
  ''' <summary>
  ''' Returns the trimmed text after the first strSRH up to the next comma, or strSTD if no comma
  ''' follows. With strIN "a=5, b=7": "a=" gives start 3, comma at 4, length 1, so "5"; "b=" finds
  ''' no later comma, so strSTD. If strSRH is absent, InStr gives 0 and the scan starts at position
  ''' Len(strSRH).
  ''' </summary>
  Private Function URL_Split(ByVal strIN As String, ByVal strSRH As String, ByVal strSTD As String) As String

    Dim intBGN As Integer
    Dim intLEN As Integer
    Dim strOUT As String

    intBGN = InStr(strIN, strSRH) + Len(strSRH)
    intLEN = InStr(intBGN, strIN, ",") - intBGN
    If intLEN > 0 Then
      strOUT = Trim(Mid(strIN, intBGN, intLEN))
    Else
      strOUT = strSTD
    End If

    Return strOUT

  End Function

#End Region

#Region " SDC Private Functions "

  ''' <summary>
  ''' Rebuilds the whole panel. The static flag turns nested calls into no-ops, since MsgBox in the
  ''' read loop pumps messages and a timer tick can call Updater again.
  ''' </summary>
  Private Sub Updater()

    Static blnUPD As Boolean
    Dim cnCalc As New SQLiteConnection
    Dim intDay As Integer

    If blnUPD = False Then
      blnUPD = True
      ' Clear array
      Array.Clear(intLEN, 0, 5)

      ' Clear line array
      ReDim arrAMT(0)
      ReDim arrDAY(0)
      ReDim arrDFR(0)
      ReDim arrDTO(0)
      ReDim arrLIN(0)
      ReDim arrTYP(0)
      ' Reset before the lines are built; HeaderLine and CustomLine may move it forward through
      ' blnDET.
      intF01 = 1
      ' IPv4 wins when both are known; with both empty, the values from the last run stay.
      If strIP4 <> "" Then
        strIPA = strIP4
        strVRS = "4"
      ElseIf strIP6 <> "" Then
        strIPA = strIP6
        strVRS = "6"
      End If
      ' Detail lines
      cnCalc.ConnectionString = DbPrdConnectionString
      cnCalc.Open()
      Dim mySQLCmd1 As SQLiteCommand = cnCalc.CreateCommand
      ' Remark rows (type 3) are left out; ID order is display order.
      mySQLCmd1.CommandText = "SELECT `ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount` FROM `SDC_DAT` WHERE `ID_LTP` < 3 ORDER BY `ID`;"
      Dim rdr As SQLiteDataReader = mySQLCmd1.ExecuteReader()

      If rdr.HasRows Then
        While rdr.Read
          Select Case CInt(rdr.Item("ID_LTP"))
            Case 0
              arrFLD(0) = rdr.Item("SUBJECT").ToString
              ' An open date is replaced by today's date as text, which DetailLine parses back, so
              ' an open row counts up to today.
              If rdr.Item("Date From") Is DBNull.Value Then
                arrFLD(1) = Today.ToString
              Else
                arrFLD(1) = rdr.Item("Date From").ToString
              End If
              If rdr.Item("Date To") Is DBNull.Value Then
                arrFLD(2) = Today.ToString
              Else
                arrFLD(2) = rdr.Item("Date To").ToString
              End If
              If rdr.Item("AMOUNT") Is DBNull.Value Then
                arrFLD(3) = "0"
              Else
                arrFLD(3) = rdr.Item("AMOUNT").ToString
              End If
              ' This is "0" here, so detail rows are right-aligned in the output.
              arrFLD(4) = rdr.Item("ID_LTP").ToString
              If Not IsDate(arrFLD(1)) Then
                MsgBox(LngStr("0049", strLNG), vbOKOnly + vbCritical, LngStr("0053", strLNG))
              End If
              If Not IsDate(arrFLD(2)) Then
                MsgBox(LngStr("0050", strLNG), vbOKOnly + vbCritical, LngStr("0053", strLNG))
              End If
              ' arrFLD(3) is a string that implicit conversion turns into the Double parameter,
              ' using the current culture's decimal separator. A line with a date warned about
              ' above is left out.
              If IsDate(arrFLD(1)) And IsDate(arrFLD(2)) Then DetailLine(arrFLD(0), arrFLD(1), arrFLD(2), arrFLD(3), arrFLD(4))
            ' Header rows take only the subject; the other fields are cleared.
            Case 1
              arrFLD(0) = rdr.Item("SUBJECT").ToString
              arrFLD(1) = ""
              arrFLD(2) = ""
              arrFLD(3) = ""
              arrFLD(4) = rdr.Item("ID_LTP").ToString
              HeaderLine(arrFLD(0), arrFLD(4))
            ' A divider adds no row; it only marks that the next header or info line becomes the
            ' display start.
            Case 2
              arrFLD(0) = rdr.Item("SUBJECT").ToString
              arrFLD(1) = ""
              arrFLD(2) = ""
              arrFLD(3) = ""
              arrFLD(4) = rdr.Item("ID_LTP").ToString
              blnDET = True
          End Select
        End While
      End If
      mySQLCmd1.Dispose()
      cnCalc.Close()

      ' Info block: the first line is type "1" so it is left-aligned like a header and steps 2 for
      ' a blank row before it; the rest put their value in the day column.
      CustomLine(LngStr("0602", strLNG), "", 2, "1")
      CustomLine(LngStr("0600", strLNG), Format(Now, "ddd, MMM d yyyy"), 1, "0")
      CustomLine(LngStr("0603", strLNG) & String.Format("{0}", strVRS), strIPA, 1, "0")
      CustomLine(LngStr("0604", strLNG), UTCOffSet(Now), 1, "0")
      CustomLine(LngStr("0605", strLNG), Latitude.ToString("##0.00000"), 1, "0")
      CustomLine(LngStr("0606", strLNG), Longitude.ToString("##0.00000"), 1, "0")
      CustomLine(LngStr("0610", strLNG), SunRise(Now), 1, "0")
      CustomLine(LngStr("0611", strLNG), SunSet(Now), 1, "0")
      ' Change SUNRISE and SUNSET strings to dates and take the TIMESPAN between them
      Dim t1 As Date = CDate(SunRise(Now))
      Dim t2 As Date = CDate(SunSet(Now))
      Dim ts As TimeSpan = t2 - t1
      ' Sunrise 06:45 and sunset 20:10 give a 13:25 span, shown as "13:25".
      Dim day As String = String.Format("{0:D2}:{1:D2}", ts.Hours, ts.Minutes)
      CustomLine(LngStr("0614", strLNG), day, 1, "0")

      ' Widths come from every row from 1 on, including rows before intF01 that are not shown, so
      ' columns keep the same width when F1 is toggled.
      For intDay = 1 To UBound(arrLIN)
        ' Create LEN array
        If Len(arrLIN(intDay)) > intLEN(0) Then intLEN(0) = Len(arrLIN(intDay))
        If Len(arrDFR(intDay)) > intLEN(1) Then intLEN(1) = Len(arrDFR(intDay))
        If Len(arrDTO(intDay)) > intLEN(2) Then intLEN(2) = Len(arrDTO(intDay))
        If Len(arrDAY(intDay)) > intLEN(3) Then intLEN(3) = Len(arrDAY(intDay))
        If Len(arrAMT(intDay)) > intLEN(4) Then intLEN(4) = Len(arrAMT(intDay))
      Next
      ' Create message
      strLBL = ""
      ' Type "1" rows are left-aligned, all others right-aligned, each to width plus one. With
      ' intLEN(0) 10, header "Info" becomes "Info" and seven spaces, detail "Abc" eight spaces and
      ' "Abc". With the seeded rows and F01 off, output starts at the "Info" header after the
      ' divider.
      For intDay = intF01 To UBound(arrLIN)
        ' Oplijnen array background (lines, fromdate, todate, daycounter, amount) (MUST BE BEFORE UBOUND(intDay) PLEASE !)
        If arrTYP(intDay) = "1" Then
          arrLIN(intDay) = Strings.Left(arrLIN(intDay) & Space(intLEN(0)), intLEN(0) + 1)
        Else
          arrLIN(intDay) = Strings.Right(Space(intLEN(0)) & arrLIN(intDay), intLEN(0) + 1)
        End If
        arrDAY(intDay) = Strings.Right(Space(intLEN(3) + 1) & arrDAY(intDay), intLEN(3) + 1)
        ' With F02 off the date and amount columns are emptied so only descriptions and day counts
        ' show.
        If blnF02 = True Then
          arrDFR(intDay) = Strings.Right(Space(intLEN(1) + 1) & arrDFR(intDay), intLEN(1) + 1)
          arrDTO(intDay) = Strings.Right(Space(intLEN(2) + 1) & arrDTO(intDay), intLEN(2) + 1)
          arrAMT(intDay) = Strings.Right(Space(intLEN(4) + 1) & arrAMT(intDay), intLEN(4) + 1)
        Else
          arrDFR(intDay) = ""
          arrDTO(intDay) = ""
          arrAMT(intDay) = ""
        End If
        strLBL = strLBL & arrLIN(intDay) & arrDFR(intDay) & arrDTO(intDay) & arrDAY(intDay) & arrAMT(intDay)
        ' No line break after the last row, so the label has no trailing empty line.
        If intDay < UBound(arrLIN) Then
          strLBL = strLBL & vbCrLf
        End If
      Next
      Lbl1.Text = strLBL
      strLBL = ""

      ' Runs after the text changes so the form takes Lbl1's new size and stays in the corner.
      Reposition()
      blnUPD = False
    End If

  End Sub

#End Region

#Region " SDC Events "

  Private Sub FrmSDC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    ' Pumps pending messages when activated after start-up; skipped during Init.
    If blnINI = False Then Application.DoEvents()

  End Sub
  Private Sub FrmSDC_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    e.Cancel = blnBussy

  End Sub
  Private Sub FrmSDC_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    ' Modifier keys occupy the bits from &H10000 up in Keys (Shift, Control, Alt), so 0 means the
    ' key was pressed without any modifier.
    Dim Shift As Integer = eventArgs.KeyData \ &H10000

    If Shift = 0 Then
      Select Case eventArgs.KeyCode.ToString
        Case "Escape"
          ' {Esc}
          blnBussy = True
          Ending()
          SaveReg()
          DataBase.Reorganize()
          Export_Dump()
          blnBussy = False
          Me.Close()

        Case "F1"
          ' {F1}
          If blnF01 = True Then
            blnF01 = False
          Else
            blnF01 = True
          End If
          Updater()

        Case "F2"
          ' {F2}
          If blnF02 = True Then
            blnF02 = False
          Else
            blnF02 = True
          End If
          Updater()

        Case "F5"
          ' CAL
          FrmCAL.Show()
          Me.Hide()

        Case "F6"
          ' VEW
          FrmVEW.Show()
          Me.Hide()

        Case "F7"
          ' DAT
          FrmDAT.Show()
          Me.Hide()

        Case "F8"
          ' BPD
          FrmBPD.Show()
          Me.Hide()

        Case "F9"
          ' BMI
          FrmBMI.Show()
          Me.Hide()

        Case "F10"
          ' STP
          FrmSTP.Show()
          Me.Hide()

        Case "F11"
          ' EXP
          FrmEXP.Show()
          Me.Hide()

        Case "F12"
          ' LOG
          FrmLOG.Show()
          Me.Hide()

      End Select
    End If

  End Sub
  Private Sub FrmSDC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    Init()

  End Sub
  ''' <summary>
  ''' The timer runs only while the form is visible.
  ''' </summary>
  Private Sub FrmSDC_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged

    If Me.Visible = True Then
      Tim1.Enabled = True
    Else
      Tim1.Enabled = False
    End If

  End Sub
  ''' <summary>
  ''' The statics start empty and 0, so the first tick always rebuilds; afterwards a rebuild happens
  ''' on a new day of the month, a changed latitude or when blnDAT is set, which is cleared here.
  ''' Reposition runs on every tick.
  ''' </summary>
  Private Sub Tim1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tim1.Tick

    Static strDAY As String
    Static dblLAT As Double

    ' Change in time and/or location
    If strDAY <> Format(Now, "dd") Or dblLAT <> Latitude Or blnDAT = True Then
      strDAY = Format(Now, "dd")
      dblLAT = Latitude
      ' Makes the next header or info line after a divider the display start while F01 is off.
      blnDET = True
      blnDAT = False
      Updater()
    End If
    Reposition()

  End Sub

#End Region

#Region " SDC Asynchronous routines "

  ''' <summary>
  ''' Reads the public IPv4 address as plain text from the URL in SDC_IPV4_URL or the default
  ''' service. Any exception, an error status included, is swallowed and leaves the field as it was.
  ''' The local strIP4 shadows the field, so the result is stored through Me.strIP4 and is shown on
  ''' the next Updater run.
  ''' </summary>
  Public Async Sub DPA_IPV4()

    Dim itmJSN As String
    Dim strIP4 As String
    Dim strURL As String
    Dim wsoCAL As HttpClient

    Try

      ' If() returns the default URL when the environment variable is unset and
      ' GetEnvironmentVariable gives Nothing.
      strURL = If(Environment.GetEnvironmentVariable("SDC_IPV4_URL"), "https://api.ipify.org")
      wsoCAL = New HttpClient()

      Try

        Dim hrmRSP As HttpResponseMessage = Await wsoCAL.GetAsync(strURL)

        Try

          ' An error status leaves the stored address as it is, through the outer Catch.
          hrmRSP.EnsureSuccessStatusCode()
          Dim htcCON As HttpContent = hrmRSP.Content()

          Try

            itmJSN = Await htcCON.ReadAsStringAsync
            strIP4 = itmJSN
            ' In VB, comparing a string with Nothing treats Nothing as empty, so an empty body
            ' also stores "".
            If strIP4 = Nothing Then
              Me.strIP4 = ""
            Else
              Me.strIP4 = strIP4
            End If

          Finally

            ' The nested Finally blocks dispose the content, response and client in reverse order
            ' of creation, even when reading fails.
            If htcCON IsNot Nothing Then
              htcCON.Dispose()
            End If

          End Try

        Finally

          If hrmRSP IsNot Nothing Then
            hrmRSP.Dispose()
          End If

        End Try

      Finally

        If wsoCAL IsNot Nothing Then
          wsoCAL.Dispose()
        End If

      End Try

    Catch

    End Try

  End Sub
  ''' <summary>
  ''' Same steps as DPA_IPV4, reading SDC_IPV6_URL and storing into Me.strIP6; the local strIP6
  ''' shadows that field.
  ''' </summary>
  Public Async Sub DPA_IPV6()

    Dim itmJSN As String
    Dim strIP6 As String
    Dim strURL As String
    Dim wsoCAL As HttpClient

    Try

      strURL = If(Environment.GetEnvironmentVariable("SDC_IPV6_URL"), "https://api64.ipify.org")
      wsoCAL = New HttpClient()

      Try

        Dim hrmRSP As HttpResponseMessage = Await wsoCAL.GetAsync(strURL)

        Try

          ' An error status leaves the stored address as it is, through the outer Catch.
          hrmRSP.EnsureSuccessStatusCode()
          Dim htcCON As HttpContent = hrmRSP.Content()

          Try

            itmJSN = Await htcCON.ReadAsStringAsync
            strIP6 = itmJSN
            ' An empty or Nothing body stores "" so Updater falls back to the IPv4 address or the
            ' earlier value.
            If strIP6 = Nothing Then
              Me.strIP6 = ""
            Else
              Me.strIP6 = strIP6
            End If

          Finally

            If htcCON IsNot Nothing Then
              htcCON.Dispose()
            End If

          End Try

        Finally

          If hrmRSP IsNot Nothing Then
            hrmRSP.Dispose()
          End If

        End Try

      Finally

        If wsoCAL IsNot Nothing Then
          wsoCAL.Dispose()
        End If

      End Try

    Catch

    End Try

  End Sub

#End Region

End Class
