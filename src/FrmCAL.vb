' Builds a table with one row per day in the SQLite database for a range of years chosen on this
' form, and can export that table as an iCalendar file. The build button validates the years and
' optionally drops and recreates the table. It then calls CalendarFill once per year, which
' inserts one row per day and adds holiday, clock-change and weekend labels to each row's
' Description through repeated UPDATEs. CalculateIslamicHolidays adds the dates based on the Hijri
' calendar. When an export option other than "no file" is chosen, ICS and ICSBuild read the table
' back year by year and write the events between the begin and end markers of a single file. The
' form's options are loaded from the program settings during Init and saved again whenever the
' form closes, which also shows FrmSDC again.
Imports System.IO
Imports System.Text

Public Class FrmCAL
    ''' <summary>
    ''' Set to True only while Init runs; Laden checks it, so the icon is assigned only during
    ''' initialisation.
    ''' </summary>
    Private blnINI As Boolean = False                                                                  'Controle op uitvoering
    ''' <summary>
    ''' Runs the whole build: validation, optional table rebuild, one CalendarFill per year, then an
    ''' optional export. It always ends by closing the form, even when nothing was built.
    ''' </summary>
    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click                        'Build database (Calendar)
        ' IsValid accepts empty year fields, so passing here does not ensure a range; the check
        ' below for two filled fields decides whether anything is built.
        If Not IsValid() Then Exit Sub                                                                 'Validate year
        Dim iX As Integer                                                                              'Loop
        Dim intFromYear As Integer                                                                     'From year
        Dim intToYear As Integer                                                                       'To year
        ' The form stays disabled while the years are built and written, so the user cannot start
        ' a second run in between; it is enabled again just before it closes.
        Enabled = False                                                                                'Disable form
        ' The DROP and the statements returned by FrmSDC.SDC_CAL are sent together as one
        ' multi-statement call, so the rows of every year are removed before any new rows are
        ' inserted. When this box is unchecked, only the selected years are replaced, by
        ' CalendarFill.
        If Cbx1.Checked Then DbSQLExecuteMulti("DROP TABLE `SDC_CAL`;" + FrmSDC.SDC_CAL())             'Drop table
        ' Both years are needed; if either field is empty, no rows are built and no file is
        ' written, but the form still closes.
        If Not Txt1.Text = "" And Not Txt2.Text = "" Then                                              'Controls
            ' IsValid has already converted both fields with CInt during its range checks, so
            ' these conversions succeed here.
            intFromYear = CInt(Txt1.Text)                                                              'From Year
            intToYear = CInt(Txt2.Text)                                                                'To year
            ' The range is inclusive: from 2023 to 2025 fills three years. Each year replaces its
            ' own rows, so building the same year twice does not duplicate days.
            For iX = intFromYear To intToYear                                                          'Loop
                CalendarFill(iX)                                                                       'Calendar data
            Next                                                                                       'Loop
            ' The export starts only after every year is in the table, because ICSBuild reads the
            ' rows back from the database.
            If Not Rbt1.Checked Then                                                                   'No ics file
                Dim wtrFile As StreamWriter
                ' SDC.ics in the program folder is overwritten on each run (append is False), so
                ' one export holds only the chosen years.
                wtrFile = New StreamWriter(Program.Path + "\SDC.ics", False, Encoding.UTF8)            'File
                ' All yearly events go between this single begin marker and the end marker written
                ' after the loop, so the output is one calendar rather than one per year.
                wtrFile.WriteLine(VCalendar.BeginVCalendar(Initials))                                  'Begin file
                For iX = intFromYear To intToYear                                                      'Loop
                    ICS(wtrFile, iX)                                                                   'Write ics file
                Next                                                                                   'Loop
                wtrFile.WriteLine(VCalendar.EndVCalendar)                                              'End file
                wtrFile.Close()                                                                        'Close file
                ' After the file is closed, its folder is opened for the user and focus returns to
                ' this form.
                OpenFolder()                                                                           'Open folder
                MyBase.Select()                                                                        'Focus
            End If                                                                                     'No ics file
        End If                                                                                         'Controls
        Enabled = True                                                                                 'Enable form
        Close()                                                                                        'Close form
    End Sub
    ''' <summary>
    ''' Closes without building; the Closing handler still saves the current options.
    ''' </summary>
    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click                        'Close form
        Close()                                                                                        'Close form
    End Sub
    ''' <summary>
    ''' Rebuilds one year in a fixed order. It deletes the year's rows, inserts one row per day with
    ''' an empty Description, appends labels by date with UPDATE statements, and finally strips the
    ''' leading separator. Each UPDATE can only find rows that the insert loop has already created.
    ''' </summary>
    Private Sub CalendarFill(intYear As Integer)                                                       'Build Calendar database
        Dim dtmFirstDay As Date                                                                        'Date
        ' Easter is computed once, and every movable date below is an offset in days from it.
        Dim dtmEaster As Date = Easter(intYear)                                                        'Easter
        ' Dates are stored as yyyy-MM-dd text, so their first four characters are the year; this
        ' delete makes a rebuild of a year replace its rows instead of duplicating them.
        DbSQLExecuteSingle(String.Format("DELETE FROM SDC_CAL WHERE SUBSTR(Date, 1, 4) = '{0}';", intYear)) 'Delete year
        dtmFirstDay = CDate(intYear & "-01-01")                                                        'Start
        ' Walks day by day from 1 January until the year changes, giving 365 rows, or 366 in a
        ' leap year.
        Do While Year(dtmFirstDay) = intYear                                                           'Loop
            ' The progress message is repeated for every day inserted, not once per year.
            If strLNG = "NL" Then                                                                      'Language Dutch
                AddMessage($"Opbouwen Calendar database voor jaar {intYear}.", Txt3, True, 50)         'Message
            Else                                                                                       'Language English
                AddMessage($"Building Calendar database for year {intYear}.", Txt3, True, 50)          'Message
            End If                                                                                     'Language
            ' Day holds a localized weekday text. Weekday with Sunday first gives 1 to 7; adding
            ' 200 and formatting as four digits gives the LngStr codes 0201 to 0207. Example: 1
            ' January 2024 is a Monday, so 2 + 200 gives "0202". Week comes from WeekWithYear, and
            ' Description starts empty so the appends below can chain.
            DbSQLExecuteSingle("INSERT INTO `SDC_CAL` (`Day`, `Date`, `Week`, `Description`) VALUES('" + $"{LngStr(Format(Weekday(dtmFirstDay, FirstDayOfWeek.Sunday) + 200, "0000"), strLNG)}'," + $"'{Format(dtmFirstDay, "yyyy-MM-dd")}'," + $"'{WeekWithYear(dtmFirstDay)}'," + $"'');") 'Database
            dtmFirstDay = DateAdd("d", 1, dtmFirstDay)                                                 'Next day
        Loop                                                                                           'Loop
        ' Every label is appended as ', ' plus its text, so one day can collect several labels;
        ' this first label goes 46 days before Easter. Example: an empty Description becomes ',
        ' X', a later append makes it ', X, Y', and the final UPDATE removes the leading comma.
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0080", strLNG)}' WHERE `Date` = '{DateAdd("d", -46, dtmEaster):yyyy-MM-dd}';") 'Database
        ' The following movable dates use offsets of -3, -2, 0, +1, +39, +40, +49 and +50 days
        ' from Easter. Each one matches a full date, so it only touches the row of this year.
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0022", strLNG)}' WHERE `Date` = '{DateAdd("d", -3, dtmEaster):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0008", strLNG)}' WHERE `Date` = '{DateAdd("d", -2, dtmEaster):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0006", strLNG)}' WHERE `Date` = '{dtmEaster:yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0019", strLNG)}' WHERE `Date` = '{DateAdd("d", 1, dtmEaster):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0009", strLNG)}' WHERE `Date` = '{DateAdd("d", 39, dtmEaster):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0002", strLNG)}' WHERE `Date` = '{DateAdd("d", 40, dtmEaster):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0007", strLNG)}' WHERE `Date` = '{DateAdd("d", 49, dtmEaster):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0020", strLNG)}' WHERE `Date` = '{DateAdd("d", 50, dtmEaster):yyyy-MM-dd}';") 'Database
        ' Fixed dates are built from the year and a month-day text; the first of these is 1
        ' January.
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0013", strLNG)}' WHERE `Date` = '{CDate(intYear & "-01-01"):yyyy-MM-dd}';") 'Database
        ' Both ends of the year test are strict, so only 1948 to 2013 get the 30 April label.
        If intYear > 1947 And intYear < 2014 Then                                                      'Queen's Day
            DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0011", strLNG)}' WHERE `Date` = '{CDate(intYear & "-04-30"):yyyy-MM-dd}';") 'Database
        End If                                                                                         'Queen's Day
        ' From 2014 on, the label goes to 27 April instead; the two year ranges do not overlap, so
        ' no year gets both.
        If intYear > 2013 Then                                                                         'King's Day
            DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0010", strLNG)}' WHERE `Date` = '{CDate(intYear & "-04-27"):yyyy-MM-dd}';") 'Database
        End If                                                                                         'King's Day
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0003", strLNG)}' WHERE `Date` = '{CDate(intYear & "-05-01"):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0004", strLNG)}' WHERE `Date` = '{CDate(intYear & "-05-04"):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0001", strLNG)}' WHERE `Date` = '{CDate(intYear & "-05-05"):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0023", strLNG)}' WHERE `Date` = '{CDate(intYear & "-12-05"):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0005", strLNG)}' WHERE `Date` = '{CDate(intYear & "-12-25"):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0018", strLNG)}' WHERE `Date` = '{CDate(intYear & "-12-26"):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0014", strLNG)}' WHERE `Date` = '{CDate(intYear & "-12-31"):yyyy-MM-dd}';") 'Database
        ' These dates come from FindDayInMonth, which is given a weekday, two numbers and the
        ' year; the third call passes Tuesday instead of Sunday.
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0012", strLNG)}' WHERE `Date` = '{FindDayInMonth(DayOfWeek.Sunday, 2, 5, intYear):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0021", strLNG)}' WHERE `Date` = '{FindDayInMonth(DayOfWeek.Sunday, 3, 6, intYear):yyyy-MM-dd}';") 'Database
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0015", strLNG)}' WHERE `Date` = '{FindDayInMonth(DayOfWeek.Tuesday, 3, 9, intYear):yyyy-MM-dd}';") 'Database
        ' Clock-change days are marked only for 1977 and later; CalculateSummerTime and
        ' CalculateWinterTime supply the two dates.
        If intYear > 1976 Then                                                                         'Summertime
            DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0017", strLNG)}' WHERE `Date` = '{CalculateSummerTime(intYear):yyyy-MM-dd}';") 'Database
            DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', ' || '{LngStr("0016", strLNG)}' WHERE `Date` = '{CalculateWinterTime(intYear):yyyy-MM-dd}';") 'Database
        End If                                                                                         'Summertime
        ' Runs before the weekend and cleanup steps, so its labels get the same leading-comma
        ' treatment as the others.
        CalculateIslamicHolidays(intYear)                                                              'Islamic holidays
        ' Saturday and Sunday are found by their localized day texts, codes 0207 and 0201 from the
        ' Weekday-plus-200 mapping, so this step must use the same language as the insert loop.
        ' The word Weekend is not localized, and ICSBuild compares against it literally.
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', Weekend' WHERE `Day` in ('{LngStr("0207", strLNG)}', '{LngStr("0201", strLNG)}') And SUBSTR(`Date`, 1, 4) = '{intYear}';") 'Database
        ' Drops the first character only when it is a comma, then trims the rest: ', X, Weekend'
        ' becomes 'X, Weekend', and a day without labels stays empty. It must run last, after
        ' every append.
        DbSQLExecuteSingle($"UPDATE `SDC_CAL` Set `Description` = TRIM(SUBSTR(`Description`, 2)) WHERE SUBSTR(`Description`, 1, 1) = ',' AND SUBSTR(`Date`, 1, 4) = '{intYear}';") 'Database
    End Sub                                                                                            'Build Calendar database
    Private Sub FrmCAL_Activated(sender As Object, e As EventArgs) Handles Me.Activated                 'Activate
        ' Processes pending window messages each time the form is activated.
        Application.DoEvents()                                                                         'Wait
    End Sub                                                                                            'Activate
    ''' <summary>
    ''' Every way of closing the form, including the build button, saves the current options and
    ''' shows FrmSDC again.
    ''' </summary>
    Private Sub FrmCAL_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing 'Close form
        SaveReg()                                                                                      'Save
        FrmSDC.Visible = True                                                                          'Show SDC
    End Sub                                                                                            'Close form
    Private Sub FrmCAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load                      'Load form
        Init()                                                                                         'Initialize
    End Sub                                                                                            'Load form
    ''' <summary>
    ''' Maps the selected option to the mode ICSBuild expects: 1 for holidays, 2 for sunrise and
    ''' sunset, 3 for both. If none of the three options were checked, the mode would stay 0 and
    ''' ICSBuild would write no events.
    ''' </summary>
    Private Sub ICS(wtrFile As StreamWriter, intYear As Integer)                                       'Write ics file
        Dim intiCalendar As Integer                                                                    'Format
        If Rbt2.Checked Then intiCalendar = 1                                                          'Only holidays
        If Rbt3.Checked Then intiCalendar = 2                                                          'Only Sunrise and Sunset
        If Rbt4.Checked Then intiCalendar = 3                                                          'All
        ' ICSBuild uses only the year of this text, which it parses with CDate to select that
        ' year's rows.
        ICSBuild(wtrFile, "01/01/" + intYear.ToString + " 01:  00 PM", intiCalendar)                   'Write file
        ' The message is written after the year's events, so it reports the year that has just
        ' been exported.
        If strLNG = "EN" Then                                                                          'Language EN
            AddMessage($"Building vCalendar file (*.ics) for year {intYear}.", Txt3, True, 50)         'Message
        Else                                                                                           'Language NL
            AddMessage($"Opbouwen vCalendar bestand (*.ics) voor jaar {intYear}.", Txt3, True, 50)     'Message
        End If                                                                                         'Language
    End Sub                                                                                            'Write ics file
    ''' <summary>
    ''' Reads one year's rows in date order through its own SQLite connection and writes events for
    ''' them according to intSRT. The rows must already exist, which is why the export runs after
    ''' every CalendarFill call.
    ''' </summary>
    Private Sub ICSBuild(wtrFile As StreamWriter, strBegin As String, intSRT As Integer)               'Build ics file
        Dim dtmStart As Date                                                                           'Start
        Dim dtmSun As Date                                                                             'Sunrise/sunset
        Dim dtmSunD As Date                                                                            'Sunduration
        Dim objConn As New SQLite.SQLiteConnection                                                     'Database
        Dim objCmd1 As SQLite.SQLiteCommand                                                            'Command
        Dim objReader As SQLite.SQLiteDataReader                                                       'Reader
        ' Opens a separate connection for reading, using DbPrdConnectionString.
        objConn.ConnectionString = DbPrdConnectionString                                               'Database
        objConn.Open()                                                                                 'Open
        objCmd1 = objConn.CreateCommand                                                                'Command
        ' Because dates are yyyy-MM-dd text, ORDER BY Date sorts the rows by date.
        objCmd1.CommandText = $"SELECT `Date`, `Description` FROM `SDC_CAL` WHERE SUBSTR(`Date`, 1, 4) = '{DateAndTime.Year(CDate(strBegin))}' ORDER BY `Date`;" 'Select
        objReader = objCmd1.ExecuteReader()                                                            'Reader
        ' When the year has no rows, nothing is written and the objects are simply closed.
        If objReader.HasRows Then                                                                      'Records
            ' An exception while reading or writing shows a message and ends this year's output at
            ' that point; the reader, command and connection are still closed after the Try.
            Try                                                                                        'Try
                Do While objReader.Read = True                                                         'Loop
                    ' The plain date is kept for the sunrise and sunset lookups below.
                    dtmSun = CDate(objReader("Date"))                                                  'Sun
                    If intSRT = 1 Or intSRT = 3 Then                                                   'Event
                        ' Days with no label, or with only the Weekend label, are skipped; a
                        ' weekend day that also has a holiday is exported with its full text, such
                        ' as 'X, Weekend'.
                        If Not objReader("DESCRIPTION").ToString = "" And Not objReader("DESCRIPTION").ToString = "Weekend" Then 'Control
                            dtmStart = CDate(objReader("Date"))                                        'Event
                            ' Start and end are the same date, and the Description is used both as
                            ' the event's summary and as its text.
                            wtrFile.WriteLine(VCalendar.VEVENT(dtmStart, dtmStart, Initials, objReader("DESCRIPTION").ToString, objReader("DESCRIPTION").ToString, "", 0, False, VCalendar.Free)) 'Address file
                        End If                                                                         'Control
                    End If                                                                             'Event
                    If intSRT = 2 Or intSRT = 3 Then                                                   'Type
                        ' The time text from SunRise is joined to the date text and parsed back
                        ' into a Date, giving the sunrise moment on that day.
                        dtmStart = CDate(Format(objReader("Date"), "yyyy-MM-dd") & " " & SunRise(dtmSun))          'Start
                        wtrFile.WriteLine(VCalendar.VEVENT(dtmStart, dtmStart, Initials, LngStr("0610", strLNG), LngStr("0610", strLNG), "", 0, False, VCalendar.Free)) 'Sunrise
                        ' The sunrise moment is kept so that the daylight length can be computed
                        ' once the sunset is known.
                        dtmSunD = dtmStart                                                             'Sunrise
                        dtmStart = CDate(Format(objReader("Date"), "yyyy-MM-dd") & " " & SunSet(dtmSun))          'Start
                        wtrFile.WriteLine(VCalendar.VEVENT(dtmStart, dtmStart, Initials, LngStr("0611", strLNG), LngStr("0611", strLNG), "", 0, False, VCalendar.Free)) 'Sunset
                        ' The daylight length is sunset minus sunrise, formatted as hours and
                        ' minutes with two digits each. Example: sunrise at 08:45 and sunset at
                        ' 16:30 give 7 hours 45 minutes, written as 07:45. That event is placed at
                        ' the sunset time.
                        Dim tspDuration As TimeSpan = dtmStart - dtmSunD                               'Duration
                        Dim strDiff As String = String.Format("{0:D2}:{1:D2}", tspDuration.Hours, tspDuration.Minutes) 'Duration
                        wtrFile.WriteLine(VCalendar.VEVENT(dtmStart, dtmStart, Initials, LngStr("0614", strLNG) + " " + strDiff, LngStr("0614", strLNG) + " " + strDiff, "", 0, False, VCalendar.Free)) 'Sun duration
                    End If                                                                             'Type
                Loop                                                                                   'Loop
            Catch ex As Exception                                                                      'Catch
                MsgBox(ex.Message, vbOKOnly Or vbCritical, LngStr("0053", strLNG))                     'Message
            End Try                                                                                    'Try
        End If                                                                                         'Records
        ' This cleanup runs after the Try, whether or not the loop failed.
        objReader.Close()                                                                              'Close reader
        objCmd1.Dispose()                                                                              'Close command
        objConn.Close()                                                                                'Close database
    End Sub                                                                                            'Build ics file
    ''' <summary>
    ''' blnINI is raised around the setup so that Laden assigns the icon; the settings load before
    ''' the language texts are applied.
    ''' </summary>
    Private Sub Init()                                                                                 'Initialize
        blnINI = True                                                                                  'Initialize
        Laden()                                                                                        'Icon
        LoadReg()                                                                                      'Settings
        Language()                                                                                     'Language
        blnINI = False                                                                                 'Initialize
    End Sub                                                                                            'Initialize
    ''' <summary>
    ''' Returns False at the first problem, after showing its message and focusing the box at fault;
    ''' both boxes are trimmed in place first. An empty field is allowed and skips its own checks.
    ''' </summary>
    Private Function IsValid() As Boolean                                                              'Validate user input
        IsValid = False                                                                                'Set IsValid
        Txt1.Text = Trim(Txt1.Text)                                                                    'Trim
        Txt2.Text = Trim(Txt2.Text)                                                                    'Trim
        If Not Txt1.Text = "" Then                                                                     'Fill
            If Not IsNumeric(Txt1.Text) Then                                                           'Should be a number
                AddMessage(LngStr("0041", strLNG), Txt3, False, 50)                                    'Message
                ' Focus moves to the field so the user can correct it; each failure below follows
                ' the same pattern.
                Txt1.Select()                                                                          'Focus
                Exit Function                                                                          'Exit function
            End If                                                                                     'Should be a number
            ' The allowed range is 1900 to 2100 inclusive; for example, 1899 or 2101 is rejected.
            If CInt(Txt1.Text) < 1900 Or CInt(Txt1.Text) > 2100 Then                                   'Should be within range
                AddMessage(LngStr("0043", strLNG), Txt3, False, 50)                                    'Message
                Txt1.Select()                                                                          'Focus
                Exit Function                                                                          'Exit
            End If                                                                                     'Should be within range
        End If                                                                                         'Fill
        If Not Txt2.Text = "" Then                                                                     'Fill
            If Not IsNumeric(Txt2.Text) Then                                                           'Should be a number
                AddMessage(LngStr("0041", strLNG), Txt3, False, 50)                                    'Message
                Txt2.Select()                                                                          'Focus
                Exit Function                                                                          'Exit function
            End If                                                                                     'Should be a number
            If CInt(Txt2.Text) < 1900 Or CInt(Txt2.Text) > 2100 Then                                   'Should be within range
                AddMessage(LngStr("0043", strLNG), Txt3, False, 50)                                    'Message
                Txt2.Select()                                                                          'Focus
                Exit Function                                                                          'Exit
            End If                                                                                     'Should be within range
        End If                                                                                         'Fill
        ' The order is only checked when both fields are filled; equal years are allowed, so 2024
        ' to 2024 builds one year.
        If Not Txt1.Text = "" And Not Txt2.Text = "" Then                                              'Fill
            If CInt(Txt2.Text) < CInt(Txt1.Text) Then                                                  'Year from should be less than year to
                AddMessage(LngStr("0042", strLNG), Txt3, False, 50)                                    'Message
                Txt1.Select()                                                                          'Focus
                Exit Function                                                                          'Exit
            End If                                                                                     'Year from should be less than year to
        End If                                                                                         'Fill
        IsValid = True                                                                                 'Set IsValid
    End Function                                                                                       'Validate user input
    Private Sub Laden()                                                                                'Load Icon
        If blnINI Then                                                                                 'Initialize
            Icon = My.Resources.App                                                                    'Set icon
        End If                                                                                         'Initialize
    End Sub                                                                                            'Load Icon
    ''' <summary>
    ''' Applies the current language through LngStr codes to the status box, the form title and
    ''' every control's text.
    ''' </summary>
    Private Sub Language()                                                                             'Language
        AddMessage(LngStr("0055", strLNG), Txt3, True, 50)                                             'Initialize message
        Btn1.Text = LngStr("0026", strLNG)                                                             'Focus
        Btn2.Text = LngStr("0027", strLNG)                                                             'Cancel
        Cbx1.Text = LngStr("0038", strLNG)                                                             'Rebuild
        Lbl1.Text = LngStr("0032", strLNG)                                                             'From Year
        Lbl2.Text = LngStr("0033", strLNG)                                                             'To Year
        Lbl3.Text = LngStr("0148", strLNG)                                                             'Help
        Text = LngStr("0306", strLNG)                                                                  'Ics file
        Rbt1.Text = LngStr("0034", strLNG)                                                             'No file
        Rbt2.Text = LngStr("0035", strLNG)                                                             'Only holidays
        Rbt3.Text = LngStr("0036", strLNG)                                                             'Only Sunrise and Sunset
        Rbt4.Text = LngStr("0037", strLNG)                                                             'All
    End Sub                                                                                            'Language
    ''' <summary>
    ''' Stored flags are parsed with CBool: SaveReg writes True or False, and the default "0" gives
    ''' False. Both years default to the current year.
    ''' </summary>
    Private Sub LoadReg()                                                                              'Load settings
        Cbx1.Checked = CBool(Program.GetSetting("RebuildDatabase", "0"))                               'Rebuild
        Rbt1.Checked = CBool(Program.GetSetting("Nothing", "0"))                                       'No file
        Rbt2.Checked = CBool(Program.GetSetting("OnlyHolidays", "0"))                                  'Only holidays
        Rbt3.Checked = CBool(Program.GetSetting("OnlySunRiseAndSunset", "0"))                          'Only SunRise and SunSet
        Rbt4.Checked = CBool(Program.GetSetting("All", "0"))                                           'All
        Txt1.Text = Program.GetSetting("FromYear", Year(Now).ToString)                                 'From Year
        Txt2.Text = Program.GetSetting("ToYear", Year(Now).ToString)                                   'To Year
        ' If no export option was stored, the no-file option is selected, so the form never starts
        ' without a choice.
        If Not Rbt1.Checked And Not Rbt2.Checked And Not Rbt3.Checked And Not Rbt4.Checked Then        'Nothing selected
            Rbt1.Checked = True                                                                        'No file
        End If                                                                                         'Nothing selected
    End Sub                                                                                            'Load settings
    ''' <summary>
    ''' Writes each option as True or False text, the form that LoadReg reads back with CBool; the
    ''' year boxes are stored exactly as typed.
    ''' </summary>
    Private Sub SaveReg()                                                                              'Save settings
        Program.SetSetting("All", Rbt4.Checked.ToString)                                               'All
        Program.SetSetting("FromYear", Txt1.Text)                                                      'From year
        Program.SetSetting("Nothing", Rbt1.Checked.ToString)                                           'No file
        Program.SetSetting("OnlyHolidays", Rbt2.Checked.ToString)                                      'Holidays only
        Program.SetSetting("OnlySunRiseAndSunset", Rbt3.Checked.ToString)                              'Only Sunrise and Sunset
        Program.SetSetting("RebuildDatabase", Cbx1.Checked.ToString)                                   'Rebuild database
        Program.SetSetting("ToYear", Txt2.Text)                                                        'To year
    End Sub                                                                                            'Save settings
    ''' <summary>
    ''' A Gregorian year covers parts of two Hijri years, so the Hijri year at 1 January and the
    ''' following one are both converted; each date is marked only if it falls in intYear.
    ''' </summary>
    Sub CalculateIslamicHolidays(ByVal intYear As Integer)                                             'Calculate islamic holidays
        ' Create a HijriCalendar object
        Dim objHijriCalendar As New System.Globalization.HijriCalendar()

        ' Calculate the Hijri year for the Gregorian year
        Dim dtmNewYear As DateTime = New DateTime(intYear, 1, 1)
        ' GetYear gives the Hijri year in which 1 January of intYear lies.
        Dim hijriYear As Integer = objHijriCalendar.GetYear(dtmNewYear)

        For intHijriYear As Integer = hijriYear To hijriYear + 1
            ' Calculate the dates of each Islamic holiday in the Hijri year
            Dim startIslamicNewYear As DateTime = New DateTime(intHijriYear, 1, 1, objHijriCalendar)
            ' Each DateTime is built from a Hijri year, month and day through the HijriCalendar,
            ' and holds the matching Gregorian date.
            Dim startRamadan As DateTime = New DateTime(intHijriYear, 9, 1, objHijriCalendar)
            ' The end date is day 1 of month 10, the day after month 9 ends.
            Dim endRamadan As DateTime = New DateTime(intHijriYear, 10, 1, objHijriCalendar)
            Dim startHajj As DateTime = New DateTime(intHijriYear, 12, 10, objHijriCalendar)
            Dim israAndMiraj As DateTime = New DateTime(intHijriYear, 7, 27, objHijriCalendar)
            Dim birthdayProphet As DateTime = New DateTime(intHijriYear, 3, 12, objHijriCalendar)

            ' Mark the holidays that fall in the Gregorian year
            If Year(startIslamicNewYear) = intYear Then DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', {LngStr("0801", strLNG)}' || '' WHERE `Date` = '{startIslamicNewYear:yyyy-MM-dd}';") 'Islamic new year
            If Year(israAndMiraj) = intYear Then DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', {LngStr("0802", strLNG)}' || '' WHERE `Date` = '{israAndMiraj:yyyy-MM-dd}';") 'Isra and Mi'raj
            If Year(birthdayProphet) = intYear Then DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', {LngStr("0803", strLNG)}' || '' WHERE `Date` = '{birthdayProphet:yyyy-MM-dd}';") 'Birthday Prophets
            If Year(startRamadan) = intYear Then DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', {LngStr("0804", strLNG)}' || '' WHERE `Date` = '{startRamadan:yyyy-MM-dd}';") 'Ramadan
            If Year(endRamadan) = intYear Then DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', {LngStr("0805", strLNG)}' || '' WHERE `Date` = '{endRamadan:yyyy-MM-dd}';") 'End of Ramadan
            If Year(startHajj) = intYear Then DbSQLExecuteSingle($"UPDATE `SDC_CAL` SET `Description` = `Description` || ', {LngStr("0806", strLNG)}' || '' WHERE `Date` = '{startHajj:yyyy-MM-dd}';") 'Hajj
        Next
    End Sub                                                                                            'Calculate islamic holidays
End Class
