' Edits the rows of the SQLite table SDC_DAT in a grid form, where each row is an ID, a line type
' (ID_LTP), a subject, two optional dates and an optional amount. Init runs Language and Laden.
' Laden fills the grid, proposes the next free ID and clears the inputs. A grid click copies the
' chosen row into the text boxes. Btn1 validates the inputs through IsValid, then updates or
' inserts the row and reloads. Btn4 renumbers every ID in steps of 10 through the SDC_TMP table.
' Btn3 checks the divider and header rules before it closes the form.
Imports System.ComponentModel

Public Class FrmDAT

    ' Declarations -------------------------------------------------------------------------------------------------------
    Dim blnERR As Boolean                                                                                                 ' Error
    ''' <summary>
    ''' True only while Init runs. While it is set, Laden also loads the icon and the line-type
    ''' combo, and Cmb1_SelectedIndexChanged does nothing.
    ''' </summary>
    Dim blnINI As Boolean                                                                                                 ' Bool field Init
    ''' <summary>
    ''' Grid row index passed to FillGridAndChart on every reload. It holds the current row after an
    ''' update, and -1 after an insert or delete.
    ''' </summary>
    Dim intROW As Int32 = -1                                                                                              ' Int field row
    ''' <summary>
    ''' Scratch integer shared by several methods: the renumbering counter in Btn4, the divider ID
    ''' and then a line type in CheckForHeaderLine, and the MsgBox result in Btn3. Any call can
    ''' overwrite it, so it must not carry a value across another method.
    ''' </summary>
    Dim intX As Int32                                                                                                     ' Field for temporary int values

    ' User clicks OK -----------------------------------------------------------------------------------------------------
    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click

        Dim strAmount As String                                                                                           ' Field Amount
        Dim strDate1 As String                                                                                            ' Field Datum von
        Dim strDate2 As String                                                                                            ' Field Datum bis
        ' IsValid also normalises the text boxes in place: it trims them, upper-cases the dates
        ' and turns a comma in the amount into a period. Everything below reads those normalised
        ' values.
        If IsValid() Then                                                                                                 ' Prüfung ob alle benötigten Daten vorhanden sind

            ' An empty date becomes the unquoted SQL literal Null. Any other value is parsed with
            ' CDate and written as a quoted yyyy-MM-dd string, so the stored format does not
            ' depend on how the user typed the date.
            If Txt3.Text = "" Then                                                                                        ' Datum von ist leer
                strDate1 = "Null"                                                                                         ' Also auf "Null" setzen
            Else                                                                                                          ' Datum ist vorhanden
                strDate1 = "'" & Format(CDate(Txt3.Text), "yyyy-MM-dd") & "'"                                             ' Wert übernehmen
            End If

            If Txt4.Text = "" Then                                                                                        ' Datum bis ist leer
                strDate2 = "Null"                                                                                         ' Also auf "Null" setzen
            Else                                                                                                          ' Datum ist vorhanden
                strDate2 = "'" & Format(CDate(Txt4.Text), "yyyy-MM-dd") & "'"                                             ' Wert übernehmen
            End If

            ' The amount is inserted without quotes as a numeric literal. This relies on IsValid
            ' having turned a value such as "2,5" into "2.5".
            If Txt5.Text = "" Then                                                                                        ' Anzahl ist leer
                strAmount = "Null"                                                                                        ' Also auf "Null" setzen
            Else                                                                                                          ' Anzahl ist vorhanden
                strAmount = Txt5.Text                                                                                     ' Wert übernehmen
            End If


            ' The existence check on the typed ID picks between UPDATE and INSERT. Typing the ID
            ' of an existing row therefore overwrites that row. The line type is stored as the
            ' combo's SelectedIndex, so index and ID_LTP must match.
            If IsRecord(String.Format("SELECT `ID` FROM `SDC_DAT` WHERE `ID` = {0}", Txt1.Text)) Then                    ' Überprüfen ob schon ein Datensatz vorhanden ist
                ' Vorhanden, dann Satz modifizieren
                DbSQLExecuteSingle(String.Format(
                    "UPDATE `SDC_DAT` SET `ID_LTP` = {0}, `Subject` = '{1}', `Date From` = {2}, `Date To` = {3}, `Amount` = {4} WHERE `ID` = {5};", {
                    Cmb1.SelectedIndex, Escape(Txt2.Text), strDate1, strDate2, strAmount, Txt1.Text
                }))
                ' Keeps the row that was just edited so that the reload in Laden hands its index
                ' to the grid fill.
                intROW = Dgv1.CurrentCell.RowIndex                                                                        ' Currentrow ermitteln
            Else
                ' Nein, dann Satz schreiben
                DbSQLExecuteSingle(String.Format(
                    "INSERT INTO `SDC_DAT` (`ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount`) VALUES ({0}, {1}, '{2}', {3}, {4}, {5});", {
                    Txt1.Text, Cmb1.SelectedIndex, Escape(Txt2.Text), strDate1, strDate2, strAmount
                }))
                ' A new row has no grid position yet, so the saved index is cleared before the
                ' reload.
                intROW = -1                                                                                               ' Currentrow rücksetzen
            End If

            Laden()                                                                                                       ' Laden aller Daten
        End If

    End Sub

    ' User clicks delete -------------------------------------------------------------------------------------------------
    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click

        ' Stops when the ID field is not numeric, because the ID is pasted straight into the
        ' DELETE statement. An ID with no matching row deletes nothing.
        If Not IsNumeric(Txt1.Text) Then Exit Sub                                                                         ' Nur numerische ID zulassen

        DbSQLExecuteSingle(String.Format(
            "DELETE FROM SDC_DAT WHERE ID = {0};", Txt1.Text
        ))                                                                                                                ' Gewählten Datensatz löschen

        ' The deleted row's position no longer exists, so the saved grid index is cleared before
        ' Laden runs.
        intROW = -1                                                                                                       ' Currentrow rücksetzen
        Laden()                                                                                                           ' Laden der Daten

    End Sub

    ' User clicks Cancel -------------------------------------------------------------------------------------------------
    Private Sub Btn3_Click(sender As Object, e As EventArgs) Handles Btn3.Click

        ' Überprüfen ob Trennzeichen und Begrenzungszeichen gesetzt sind
        blnERR = False                                                                                                    ' Errorflag rücksetzen
        ' Before the form closes, both structure checks run and each failure adds its own message.
        ' The user is then asked once for all failures together.
        If Not CheckForDividerLine() Then                                                                                 ' Gibt es mindestens eine Trennzeile?
            AddMessage(LngStr("0510", strLNG), Txt6, False, 50)                                                           ' Nein --> Meldung ausgeben
            blnERR = True                                                                                                 ' Errorflag hochsetzen
        End If

        If Not CheckForHeaderLine() Then                                                                                  ' Gibt es mindestens eine Begrenzungslinie am Anfang der Aufzählung?
            AddMessage(LngStr("0511", strLNG), Txt6, False, 50)                                                           ' Nein --> Meldung ausgeben
            blnERR = True                                                                                                 ' Errorflag hochsetzen
        End If

        If blnERR = True Then                                                                                             ' Errorflag aktiv?
            ' DefaultButton2 makes No the default button. Answering Yes keeps the form open so the
            ' rows can be corrected. Answering No, or pressing Enter, falls through and closes the
            ' form even though the checks failed.
            intX = MsgBox(LngStr("0512", strLNG), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LngStr("0053", strLNG))
            If intX = MsgBoxResult.Yes Then Exit Sub                                                                      ' Ja --> Rausspringen
        End If

        ' The module-level flag is set on every path that reaches Close, whether or not the checks
        ' passed.
        blnDAT = True                                                                                                     ' Datenbestand geändert
        Me.Close()                                                                                                        ' Formular schließen

    End Sub

    ' User clicks correction ---------------------------------------------------------------------------------------------
    Private Sub Btn4_Click(sender As Object, e As EventArgs) Handles Btn4.Click

        ' Renumbers every SDC_DAT row to 1000, 1010, 1020 and so on, keeping their order by ID.
        ' All rows are copied into SDC_TMP with ID_TMP set to 0. Each new ID is written into
        ' ID_TMP, then ID_TMP is copied over ID, and SDC_DAT is rebuilt from SDC_TMP. The form
        ' stays disabled for the whole run.
        Dim _DbConnection = New SQLite.SQLiteConnection
        _DbConnection.ConnectionString = DbPrdConnectionString

        _DbConnection.Open()
        Dim DbDR As SQLite.SQLiteDataReader
        Dim DbSQLCommand As SQLite.SQLiteCommand
        Dim strSqlQuery As String

        AddMessage(LngStr("0083", strLNG), Txt6, False, 50)                                                               ' Meldung ausgeben
        Enabled = False                                                                                                   ' Formular deaktivieren

        strSqlQuery = "DELETE FROM `SDC_TMP`;"                                                                            ' Temporäre Tabelle leeren  
        ' This first batch runs on its own before the reader opens. The SELECT on SDC_TMP below
        ' therefore sees the freshly copied rows.
        strSqlQuery &= "INSERT INTO `SDC_TMP` SELECT `ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount`, 0 AS ID_TMP FROM `SDC_DAT` ORDER BY `ID`;" ' Temporäre Tabelle füllen

        DbSQLExecuteMulti(strSqlQuery)                                                                                    ' Alle Updates in Datenbank ausführen
        ' The counter is raised before each use, so the first row gets 1000. For example, old IDs
        ' 5, 37 and 40 become 1000, 1010 and 1020.
        intX = 990                                                                                                        ' Counter für Sortierung festlegen

        DbSQLCommand = _DbConnection.CreateCommand                                                                        ' SQL-Abfragen
        DbSQLCommand.CommandText = "SELECT `ID` FROM `SDC_TMP` ORDER BY `ID`;"                                            ' Query erstellen
        DbDR = DbSQLCommand.ExecuteReader()                                                                               ' Abfrage ausführen

        ' Reading in ID order is what keeps the relative order of the rows. If the table is empty,
        ' no UPDATE is added and the batch below just rebuilds an empty SDC_DAT.
        If DbDR.HasRows Then                                                                                              ' Sind Daten vorhanden?
            While DbDR.Read()                                                                                             ' Ja --> alle ID's durchlaufen
                intX += 10                                                                                                ' Neue ID berechnen
                ' DbSQLExecuteMulti emptied strSqlQuery through its ByRef argument, so this second
                ' batch holds only the statements added from here on.
                strSqlQuery &= "UPDATE `SDC_TMP` SET `ID_TMP` = " & intX & " WHERE `ID` = " & DbDR("ID").ToString & ";"   ' Neue ID in den Datensatz eintragen
            End While
        End If

        ' The per-row UPDATEs are only collected here. They run later with the copy-back
        ' statements, after this connection is closed.
        DbSQLCommand.Dispose()                                                                                            ' Dispose
        _DbConnection.Close()                                                                                             ' Datenbank wieder schließen

        ' All IDs are replaced in one statement, once every row already holds its new ID_TMP.
        strSqlQuery &= "UPDATE `SDC_TMP` SET `ID` = `ID_TMP`;"                                                            ' Neue ID kopieren
        strSqlQuery &= "DELETE FROM `SDC_DAT`;"                                                                           ' Leeren der Haupttabelle
        strSqlQuery &= "INSERT INTO `SDC_DAT` SELECT `ID`, `ID_LTP`, `Subject`, `Date From`, `Date To`, `Amount` FROM `SDC_TMP` ORDER BY `ID`;" ' Haupttabelle neu füllen
        strSqlQuery &= "DELETE FROM `SDC_TMP`"                                                                            ' Aufräumen

        ' Runs the collected per-row UPDATEs, the ID copy, the rebuild of SDC_DAT and the emptying
        ' of SDC_TMP as one batch, in that order.
        DbSQLExecuteMulti(strSqlQuery)                                                                                    ' Alle Updates in Datenbank ausführen
        Txt6.Text &= LngStr("0084", strLNG) & vbCrLf                                                                      ' Datenbank ist aufgeräumt
        Laden()                                                                                                           ' Laden der Daten der Datenbank
        ' The progress text is removed after the reload, and only the final message is left in
        ' Txt6.
        Txt6.Text = ""                                                                                                    ' Meldungen löschen
        AddMessage(LngStr("0055", strLNG), Txt6, False, 50)                                                               ' Meldung ausgeben
        Enabled = True                                                                                                    ' Formular aktivieren

    End Sub

    ' Gibt es mindestens eine Trennzeile? --------------------------------------------------------------------------------
    Private Function CheckForDividerLine() As Boolean

        ' Returns True when at least one SDC_DAT row has line type 2. Only whether rows exist is
        ' checked; the rows themselves are not read.
        Dim _DbConnection = New SQLite.SQLiteConnection
        _DbConnection.ConnectionString = DbPrdConnectionString

        _DbConnection.Open()
        Dim DbSQLCommand As SQLite.SQLiteCommand
        Dim DbDR As SQLite.SQLiteDataReader
        CheckForDividerLine = False

        DbSQLCommand = _DbConnection.CreateCommand                                                                        ' SQL-Abfragen
        DbSQLCommand.CommandText = "SELECT `ID_LTP`  FROM `SDC_DAT` WHERE `ID_LTP` = 2;"                                  ' Query erstellen
        DbDR = DbSQLCommand.ExecuteReader()                                                                               ' Abfrage ausführen
        If DbDR.HasRows Then CheckForDividerLine = True                                                                   ' Gibt es mindestens eine Trennzeile?
        DbSQLCommand.Dispose()                                                                                            ' Dispose
        _DbConnection.Close()                                                                                             ' Datenbank wieder schließen

    End Function

    ''' <summary>
    ''' Returns True only if the row that directly follows a type-2 row, by ascending ID, has line
    ''' type 1. For example, a divider at 1050 followed by row 1060 of type 1 gives True. If the
    ''' divider has the highest ID, the second query returns nothing and the result stays False.
    ''' </summary>
    Private Function CheckForHeaderLine() As Boolean

        Dim _DbConnection = New SQLite.SQLiteConnection
        _DbConnection.ConnectionString = DbPrdConnectionString

        _DbConnection.Open()
        Dim DbSQLCommand As SQLite.SQLiteCommand
        Dim DbDR As SQLite.SQLiteDataReader
        CheckForHeaderLine = False

        DbSQLCommand = _DbConnection.CreateCommand                                                                        ' SQL-Abfragen
        ' Without ORDER BY, the first type-2 row returned is the one that is checked.
        DbSQLCommand.CommandText = "SELECT ID FROM SDC_DAT WHERE ID_LTP = 2;"                                             ' Query erstellen
        DbDR = DbSQLCommand.ExecuteReader()                                                                               ' Abfrage ausführen
        If DbDR.HasRows Then                                                                                              ' Gibt es mindestens eine Trennzeile?
            DbDR.Read()                                                                                                   ' Ja --> Rekord lesen
            ' The divider's ID is kept in the shared field intX and used as the lower bound of the
            ' next query.
            intX = CInt(DbDR("ID"))                                                                                       ' ID der Trennzeile merken
            DbSQLCommand.Dispose()                                                                                        ' Dispose
            _DbConnection.Close()                                                                                         ' Datenbank wieder schließen
            _DbConnection.Open()                                                                                          ' Datenbank wieder öffnen
            DbSQLCommand = _DbConnection.CreateCommand                                                                    ' SQL-Abfragen
            ' LIMIT 1 with ORDER BY ID selects only the nearest row above the divider, so the loop
            ' below runs at most once.
            DbSQLCommand.CommandText = String.Format("SELECT `ID_LTP` FROM `SDC_DAT` WHERE `ID` > {0} ORDER BY `ID` LIMIT 1;", intX) ' In intX steht die momentane ID
            DbDR = DbSQLCommand.ExecuteReader()                                                                           ' Abfrage starten
            ' The ID_LTP value is stored in intX, which overwrites the divider ID that is no
            ' longer needed.
            While DbDR.Read()                                                                                             ' Alle Rekords lesen 
                intX = DbDR("ID_LTP")                                                                                     ' Aktuellen Satz holen
                If intX = 1 Then CheckForHeaderLine = True                                                                ' Gibt es mindestens eine Begrenzungslinie am Anfang der Aufzählung?
            End While
        End If

        DbSQLCommand.Dispose()                                                                                            ' Dispose
        _DbConnection.Close()                                                                                             ' Datenbank wieder schließen

    End Function

    ' SelectedIndexChanged -----------------------------------------------------------------------------------------------
    Private Sub Cmb1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb1.SelectedIndexChanged

        ' Setting the combo during Init would otherwise clear the input fields. This handler also
        ' clears Txt2 to Txt5 whenever the selection changes, so callers must set the combo before
        ' they fill those boxes.
        If blnINI Then Exit Sub                                                                                           ' Ausstieg bei 'Init'
        Txt2.Text = ""                                                                                                    ' Textbox2 löschen
        Txt3.Text = ""                                                                                                    ' Textbox3 löschen
        Txt4.Text = ""                                                                                                    ' Textbox4 löschen
        Txt5.Text = ""                                                                                                    ' Textbox5 löschen

        ' The selection decides which inputs are editable. Only index 0 allows dates and an
        ' amount. Index 2 allows only the ID, which matches IsValid not requiring a subject for
        ' that type.
        Select Case Cmb1.SelectedIndex                                                                                    ' In Abhängigkeit von der Selektion
            Case 0                                                                                                        ' Eintrag
                Txt1.Enabled = True                                                                                       ' Textbox1-5 aktivieren
                Txt2.Enabled = True                                                                                       ' Textbox1-5 aktivieren
                Txt3.Enabled = True                                                                                       ' Textbox1-5 aktivieren
                Txt4.Enabled = True                                                                                       ' Textbox1-5 aktivieren
                Txt5.Enabled = True                                                                                       ' Textbox1-5 aktivieren

            Case 1                                                                                                        ' Kopfzeile
                Txt1.Enabled = True                                                                                       ' Textbox1 und 2 aktivieren
                Txt2.Enabled = True                                                                                       ' Textbox1 und 2 aktivieren
                Txt3.Enabled = False                                                                                      ' Textbox3-5 deaktivieren
                Txt4.Enabled = False                                                                                      ' Textbox3-5 deaktivieren
                Txt5.Enabled = False                                                                                      ' Textbox3-5 deaktivieren

            Case 2                                                                                                        ' Trennzeile
                Txt1.Enabled = True                                                                                       ' Textbox1 aktivieren
                Txt2.Enabled = False                                                                                      ' Textbox2-5 deaktivieren
                Txt3.Enabled = False                                                                                      ' Textbox2-5 deaktivieren
                Txt4.Enabled = False                                                                                      ' Textbox2-5 deaktivieren
                Txt5.Enabled = False                                                                                      ' Textbox2-5 deaktivieren

            Case 3                                                                                                        ' Aufzählungszeile
                Txt1.Enabled = True                                                                                       ' Textbox1 und 2 aktivieren
                Txt2.Enabled = True                                                                                       ' Textbox1 und 2 aktivieren
                Txt3.Enabled = False                                                                                      ' Textbox3-5 deaktivieren
                Txt4.Enabled = False                                                                                      ' Textbox3-5 deaktivieren
                Txt5.Enabled = False                                                                                      ' Textbox3-5 deaktivieren

        End Select

    End Sub

    ' User clicks Grid ---------------------------------------------------------------------------------------------------
    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellClick

        ' Nothing is selected after a click on the header of an empty grid.
        If Dgv1.CurrentRow Is Nothing Then Exit Sub                                                                       ' Kopfzeile einer leeren Tabelle
        ' Grid columns are found by the localized aliases that Laden used in its SELECT, with the
        ' backticks removed because the alias strings may carry SQL quoting.
        Txt1.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0411", strLNG), "`", "")).Value.ToString()                      ' Textbox1 befüllen
        Btn2.Enabled = True                                                                                               ' Button2 (löschen) freigeben
        Btn1.Text = LngStr("0067", strLNG)                                                                                ' Button1 Speichern
        ' The type column shows "ID_LTP = name", and its first character becomes the combo index.
        ' For example, "2 = …" selects index 2, so this mapping works for single-digit type IDs.
        ' The combo is set here, before Txt2 to Txt5 are filled, because its change handler
        ' empties those boxes.
        Cmb1.SelectedIndex = CInt(Strings.Left(Dgv1.CurrentRow.Cells(Replace(LngStr("0409", strLNG), "`", "")).Value.ToString(), 1)) ' ComboBox1 befüllen
        Txt2.Text = Dgv1.CurrentRow.Cells(Replace(LngStr("0415", strLNG), "`", "")).Value.ToString()                      ' Textbox2 befüllen
        Txt2.Select()                                                                                                     ' Cursor in Textbox2 setzen
        ' A NULL date gives an empty box. Other dates are shown as yyyy-MM-dd, the same form Btn1
        ' writes back.
        If Dgv1.CurrentRow.Cells(Replace(LngStr("0402", strLNG), "`", "")).Value Is DBNull.Value Then                     ' Datum von gesetzt
            Txt3.Text = ""                                                                                                ' Nein
        Else
            Txt3.Text = Format(Dgv1.CurrentRow.Cells(Replace(LngStr("0402", strLNG), "`", "")).Value, "yyyy-MM-dd")       ' Ja
        End If

        If Dgv1.CurrentRow.Cells(Replace(LngStr("0403", strLNG), "`", "")).Value Is DBNull.Value Then                     ' Datum bis gesetzt
            Txt4.Text = ""                                                                                                ' Nein
        Else
            Txt4.Text = Format(Dgv1.CurrentRow.Cells(Replace(LngStr("0403", strLNG), "`", "")).Value, "yyyy-MM-dd")       ' Ja
        End If

        ' Any comma in the shown amount is replaced with a period, matching what IsValid produces
        ' and what the SQL literal in Btn1 needs.
        Txt5.Text = Replace(Dgv1.CurrentRow.Cells(Replace(LngStr("0400", strLNG), "`", "")).Value.ToString(), ",", ".")   ' Textbox5 befüllen

    End Sub

    ' Activated ----------------------------------------------------------------------------------------------------------
    Private Sub FrmDAT_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Application.DoEvents()                                                                                            ' Bildschirmrefresh

    End Sub

    ' Closing ------------------------------------------------------------------------------------------------------------
    Private Sub FrmDAT_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Makes the main form visible again however this form is closed.
        FrmSDC.Visible = True                                                                                             ' Hauptfenster aufrufen

    End Sub

    ' Load ---------------------------------------------------------------------------------------------------------------
    Private Sub FrmDAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Init()

    End Sub

    ' Initialisierung ----------------------------------------------------------------------------------------------------
    Private Sub Init()

        ' The flag brackets Language and Laden, so the first Laden also loads the icon and combo,
        ' and combo events raised meanwhile are ignored.
        blnINI = True                                                                                                     ' Initialisierung läuft
        Language()                                                                                                        ' Sprache setzen
        Laden()                                                                                                           ' Daten laden
        blnINI = False                                                                                                    ' Initialisierung beendet

    End Sub

    ' Ist schon eine Trennzeile angelegt? --------------------------------------------------------------------------------
    Private Function IsDivider() As Boolean

        Dim _DbConnection = New SQLite.SQLiteConnection With {.ConnectionString = DbPrdConnectionString}
        Dim DbSQLCommand As SQLite.SQLiteCommand
        Dim DbDR As SQLite.SQLiteDataReader

        _DbConnection.Open()
        DbSQLCommand = _DbConnection.CreateCommand                                                                        ' SQL-Abfragen
        ' This query is the same as the one in CheckForDividerLine. IsValid uses it to refuse a
        ' second divider row.
        DbSQLCommand.CommandText = "SELECT `ID_LTP` FROM `SDC_DAT` WHERE `ID_LTP` = 2;"                                   ' Query erstellen
        DbDR = DbSQLCommand.ExecuteReader()                                                                               ' Abfrage ausführen
        IsDivider = If(DbDR.HasRows, True, False)                                                                         ' Gibt es eine Trennzeile?
        DbSQLCommand.Dispose()                                                                                            ' DbSQLCommand wieder auflösen
        _DbConnection.Close()                                                                                             ' DB schließen

    End Function

    ' Sind alle benötigten Daten vorhanden? ------------------------------------------------------------------------------
    Private Function IsValid() As Boolean

        ' Starts as invalid. Each failed check shows a localized message, selects the offending
        ' box and leaves with False. The checks run in order and stop at the first failure.
        IsValid = False                                                                                                   ' Standardmäßig ungültig
        Txt1.Text = Trim(Txt1.Text)                                                                                       ' Führende und/oder abschließende spaces entfernen
        Txt2.Text = Trim(Txt2.Text)                                                                                       ' Führende und/oder abschließende spaces entfernen
        ' Upper-casing the date text leaves digits and separators as they are before IsDate and
        ' CDate read them.
        Txt3.Text = UCase(Trim(Txt3.Text))                                                                                ' Führende und/oder abschließende spaces entfernen
        Txt4.Text = UCase(Trim(Txt4.Text))                                                                                ' Führende und/oder abschließende spaces entfernen
        ' Turning a comma into a period makes "2,5" into "2.5", the form that Btn1 inserts as a
        ' numeric literal.
        Txt5.Text = Replace(Trim(Txt5.Text), ",", ".")                                                                    ' Führende und/oder abschließende spaces entfernen

        ' Saving any type-2 row is refused while a type-2 row exists. That includes re-saving the
        ' existing divider, because the query does not exclude the current ID. Since And does not
        ' short-circuit, IsDivider queries the database on every call.
        If Cmb1.SelectedIndex = 2 And IsDivider() Then                                                                    ' Soll eine Trennzeile gespeichert werden, obwohl schon eine existiert?
            AddMessage(LngStr("0078", strLNG), Txt6, False, 50)                                                           ' Ja --> Rausspringen und Meldung ausgeben
            Txt1.Select()
            Exit Function
        End If

        If Txt1.Text = "" Then                                                                                            ' ID-Feld leer?
            AddMessage(LngStr("0040", strLNG), Txt6, False, 50)                                                           ' Ja --> Rausspringen und Meldung ausgeben
            Txt1.Select()
            Exit Function

        ElseIf Not IsNumeric(Txt1.Text) Then                                                                              ' ID-Feld numerisch?
            AddMessage(LngStr("0041", strLNG), Txt6, False, 50)                                                           ' Nein --> Rausspringen und Meldung ausgeben
            Txt1.Select()
            Exit Function

        ElseIf Txt2.Text = "" And Not (Cmb1.SelectedIndex = 2) Then                                                       ' Beschreibung leer?
            AddMessage(LngStr("0040", strLNG), Txt6, False, 50)                                                           ' Ja --> Rausspringen und Meldung ausgeben
            Txt2.Select()
            Exit Function

        End If

        ' Dates and amount are checked only for type 0. Each of them may be empty, but if filled
        ' it must parse.
        If Cmb1.SelectedIndex = 0 Then                                                                                    ' Sollten Datum bis, Datum von u.a. geprüft werden?

            If Not IsDate(Txt3.Text) And Txt3.Text <> "" Then                                                             ' Ist das Datum von ein Datum?
                AddMessage(LngStr("0073", strLNG), Txt6, False, 50)                                                       ' Nein --> Rausspringen und Meldung ausgeben
                Txt3.Select()
                Exit Function
            End If

            If Not IsDate(Txt4.Text) And Txt4.Text <> "" Then                                                             ' Ist das Datum bis ein Datum?
                AddMessage(LngStr("0073", strLNG), Txt6, False, 50)                                                       ' Nein --> Rausspringen und Meldung ausgeben
                Txt4.Select()
                Exit Function
            End If

            If Not IsNumeric(Txt5.Text) And Txt5.Text <> "" Then                                                          ' Ist die Anzahl numerisch?
                AddMessage(LngStr("0146", strLNG), Txt6, False, 50)                                                       ' Nein --> Rausspringen und Meldung ausgeben
                Txt5.Select()
                Exit Function
            End If

        End If

        IsValid = True                                                                                                    ' Alle Prüfungen erfolgreich, Daten sind gültig

    End Function

    ' Datawork -----------------------------------------------------------------------------------------------------------
    Private Sub Laden()

        ' Rebuilds the grid from SDC_DAT joined to SDC_LTP and then prepares the inputs for a new
        ' row. It proposes the next ID as the highest ID plus 10 and disables Delete until a grid
        ' row is clicked again.
        Dim _DbConnection = New SQLite.SQLiteConnection With {.ConnectionString = DbPrdConnectionString}
        Dim DbSQLCommand As SQLite.SQLiteCommand
        Dim DbDR As SQLite.SQLiteDataReader
        Dim strSQLQuery As String

        ' The combo is filled only during Init. It lists the SDC_LTP name column chosen by strLNG
        ' in ID order, which keeps the combo index equal to ID_LTP.
        If blnINI Then                                                                                                    ' Aufzählung der Zeilenarten laden
            Icon = My.Resources.App                                                                                       ' Formular mit Iconbild versehen
            strSQLQuery = String.Format("SELECT {0} FROM `SDC_LTP` ORDER BY `ID`", strLNG)                                ' Query
            FillCombo(strSQLQuery, strLNG, Cmb1)                                                                          ' Laden der Aufzählung der Zeilenarten 
        End If

        ' Column aliases come from LngStr, so grid column names follow the language. The inner
        ' join hides any SDC_DAT row whose ID_LTP has no SDC_LTP entry.
        strSQLQuery = String.Format(
            "SELECT A.ID AS {0}, A.ID_LTP || ' = ' || B.{1} AS {2}, A.`Subject` AS {3}, A.`Date From` AS {4}, A.`Date To` AS {5}, A.`Amount` AS {6} FROM `SDC_DAT` A INNER JOIN `SDC_LTP` B ON B.ID = A.ID_LTP ORDER BY A.ID;", {
           LngStr("0411", strLNG), strLNG, LngStr("0409", strLNG), LngStr("0415", strLNG), LngStr("0402", strLNG), LngStr("0403", strLNG), LngStr("0400", strLNG)
       })

        ' intROW is passed here, -1 or the edited row index.
        FillGridAndChart(strSQLQuery, "SDC_DAT", Dgv1, intROW, Me, Nothing)                                               ' Grid abfüllen

        ' Re-sorting on the ID column keeps the grid in ID order after the fill.
        Dgv1.Columns(0).Visible = True                                                                                    ' ID-Spalte anzeigen
        Dgv1.Sort(Dgv1.Columns(0), ComponentModel.ListSortDirection.Ascending)                                            ' Sortierung einstellen
        Dgv1.Columns(Replace(LngStr("0400", strLNG), "`", "")).DefaultCellStyle.Format = "F2"                             ' Anzahl als Fließkomma formatieren

        _DbConnection.Open()                                                                                              ' Datenbank öffnen
        DbSQLCommand = _DbConnection.CreateCommand                                                                        ' SQL-Abfragen
        ' For example, a highest ID of 1020 proposes 1030. On an empty table MAX yields NULL, so
        ' MaxID is NULL and the ID box becomes empty.
        DbSQLCommand.CommandText = "SELECT (MAX(`ID`) + 10) AS `MaxID` FROM `SDC_DAT`;"                                   ' Query erstellen
        DbDR = DbSQLCommand.ExecuteReader()                                                                               ' Abfrage ausführen

        ' An aggregate without GROUP BY returns one row even on an empty table, so this branch is
        ' taken whenever the query succeeds.
        If DbDR.HasRows Then                                                                                              ' Daten für Label7 vorhanden?
            DbDR.Read()                                                                                                   ' Ja --> Satz lesen
            Lbl7.Text = LngStr("0706", strLNG) & " " & DbDR("MAXID").ToString()                                           ' Label7 füllen
            Txt1.Text = DbDR("MAXID").ToString()                                                                          ' Textbox1 füllen
            Btn2.Enabled = False                                                                                          ' Neuanlage, Löschbutton deaktivieren
        Else
            Txt1.Text = ""                                                                                                ' Nein --> Textbox1 leer füllen
        End If

        DbSQLCommand.Dispose()                                                                                            ' DbSQLCommand wieder auflösen
        _DbConnection.Close()                                                                                             ' DB schließen
        Txt2.Text = ""                                                                                                    ' Textbox2 leeren
        Txt3.Text = ""                                                                                                    ' Textbox3 leeren
        Txt4.Text = ""                                                                                                    ' Textbox4 leeren
        Txt5.Text = ""                                                                                                    ' Textbox5 leeren

    End Sub

    ' Language -----------------------------------------------------------------------------------------------------------  
    Private Sub Language()

        ' The True argument is passed to AddMessage here, while every other call in this form
        ' passes False.
        AddMessage(LngStr("0055", strLNG), Txt6, True, 50)        ' Meldung formatieren und ausgeben
        Btn1.Text = LngStr("0066", strLNG)                        ' Button1 beschriften
        ' This assignment replaces the text set on the line above, so Btn1 starts with the "0067"
        ' text that the grid click also sets.
        Btn1.Text = LngStr("0067", strLNG)                        ' Button1 beschriften
        Btn2.Text = LngStr("0068", strLNG)                        ' Button2 beschriften
        Btn3.Text = LngStr("0027", strLNG)                        ' Button3 beschriften
        Btn4.Text = LngStr("0082", strLNG)                        ' Button4 beschriften
        Lbl1.Text = LngStr("0061", strLNG)                        ' Label1 beschriften
        Lbl10.Text = LngStr("0092", strLNG)                       ' Label10 beschriften
        Lbl2.Text = LngStr("0062", strLNG)                        ' Label2 beschriften
        Lbl3.Text = LngStr("0063", strLNG)                        ' Label3 beschriften
        Lbl4.Text = LngStr("0064", strLNG)                        ' Label4 beschriften
        Lbl5.Text = LngStr("0065", strLNG)                        ' Label5 beschriften
        Lbl7.Text = LngStr("0706", strLNG)                        ' Label7 beschriften
        Lbl8.Text = LngStr("0077", strLNG)                        ' Label8 beschriften
        Lbl9.Text = LngStr("0092", strLNG)                        ' Label9 beschriften
        Text = LngStr("0302", strLNG)                             ' Fensterbezeichnung

    End Sub

End Class
