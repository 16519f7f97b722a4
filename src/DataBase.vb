' Static helpers run SQL against the SQLite database named by SDC.Program.DbPrdConnectionString,
' each opening its own connection and closing it when done. Statement execution flows from
' DbSQLExecuteMulti, which splits a script, into DbSQLExecuteSingle, which Reorganize also uses.
' The other helpers check whether a file exists, a query returns rows or a table exists, or export
' a query's result as semicolon-separated text. No connection is shared between calls.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text

Public Class DataBase

#Region " Declarations "

#End Region

#Region " Constants "

    ''' <summary>
    ''' Compared against a connection's State in IsRecord, where 0 matches ConnectionState.Closed.
    ''' </summary>
    Public Shared ReadOnly Closed As Integer = 0
    Public Shared ReadOnly Open As Integer = 1
#End Region

#Region " Variables "

#End Region

#Region " Commands "

    ''' <summary>
    ''' Splits on every semicolon and runs each non-empty piece, with a semicolon put back, on its
    ''' own connection, so pieces already run stay applied if a later one throws. Because the string
    ''' is ByRef, the caller's variable is emptied. Example: "DELETE FROM a;DELETE FROM b;" runs two
    ''' statements and skips the empty trailing piece.
    ''' </summary>
    Public Shared Sub DbSQLExecuteMulti(ByRef SQLCommand As String)

        Dim SQLArray() As String = Split(SQLCommand, ";")

        SQLCommand = ""

        For i As Integer = 0 To UBound(SQLArray)
            If SQLArray(i) <> "" Then
                DbSQLExecuteSingle(SQLArray(i) & ";")
                SQLArray(i) = ""
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Opens a fresh connection, runs one non-query statement and closes it; with no Values the
    ''' command runs without parameters.
    ''' </summary>
    Public Shared Sub DbSQLExecuteSingle(ByVal SQLCommand As String, ByVal ParamArray Values() As Object)

        Dim SQLiteConnect1 As New SQLiteConnection()
        SQLiteConnect1.ConnectionString = SDC.Program.DbPrdConnectionString
        SQLiteConnect1.Open()
        Dim SQLiteCmd1 As New SQLiteCommand(SQLCommand, SQLiteConnect1)
        ' Each value is bound, in order, to a ? in the command.
        For Each Value As Object In Values
            SQLiteCmd1.Parameters.Add(New SQLiteParameter With {.Value = Value})
        Next
        SQLiteCmd1.ExecuteNonQuery()
        SQLiteConnect1.Close()

    End Sub

    ''' <summary>
    ''' Writes the query result to FilePath, replacing any existing file: a header line of column
    ''' names, then one line per row with fields joined by semicolons via ToString, so NULL becomes
    ''' an empty field. Example: a row (1, "abc", NULL) becomes "1;abc;".
    ''' </summary>
    Public Shared Sub DumpTableToCSV(
            ByVal TableName As String,
            ByVal SQLCommand As String,
            ByVal FilePath As String)

        Dim strData As New StringBuilder()
        Dim CSVTable As New DataTable("TableName")

        If My.Computer.FileSystem.FileExists(FilePath) Then
            My.Computer.FileSystem.DeleteFile(FilePath)
        End If

        Dim SQLiteConnect1 As New SQLiteConnection
        Dim SQLiteCmd1 As New SQLiteCommand
        Dim SQLiteDadapter As New SQLiteDataAdapter

        SQLiteConnect1.ConnectionString = SDC.Program.DbPrdConnectionString

        SQLiteCmd1 = New SQLiteCommand(SQLCommand, SQLiteConnect1)
        SQLiteDadapter = New SQLiteDataAdapter(SQLiteCmd1)

        SQLiteConnect1.Open()
        SQLiteDadapter.Fill(CSVTable)
        SQLiteConnect1.Close()

        Dim columnNames = CSVTable.Columns.Cast(Of DataColumn)().Select(
            Function(column) column.ColumnName
        )
        strData.AppendLine(String.Join(";", columnNames))
        For Each row As DataRow In CSVTable.Rows
            Dim fields = row.ItemArray().Select(
                Function([field]) [field].ToString()
            )
            strData.AppendLine(String.Join(";", fields))
        Next

        File.WriteAllText(FilePath, strData.ToString)

        If SQLiteConnect1.State = ConnectionState.Open Then
            SQLiteConnect1.Close()
        End If

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Public Shared Function Escape(ByVal strIn As String) As String
        Dim strOut As String

        strOut = Replace(strIn, "'", "''")
        Return strOut

    End Function

    ''' <summary>
    ''' Only checks that a file exists at the path; its contents are not inspected.
    ''' </summary>
    Public Shared Function IsDataBase(ByVal DataBase As String) As Boolean

        If My.Computer.FileSystem.FileExists(DataBase) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True when the query yields at least one row; any exception while opening or reading leaves
    ''' the result False.
    ''' </summary>
    Public Shared Function IsRecord(ByVal SQLCommand As String) As Boolean

        Dim SQLiteConnect1 As New SQLiteConnection
        Dim SQLiteCmd1 As New SQLiteCommand
        Dim SQLiteReader1 As SQLiteDataReader
        IsRecord = False


        Try
            SQLiteConnect1.ConnectionString = SDC.Program.DbPrdConnectionString
            If SQLiteConnect1.State = Closed Then
                SQLiteConnect1.Open()
            End If

            SQLiteCmd1.Connection = SQLiteConnect1
            SQLiteCmd1.CommandText = SQLCommand
            SQLiteReader1 = SQLiteCmd1.ExecuteReader()

            If SQLiteReader1.HasRows Then
                IsRecord = True
            End If

            SQLiteReader1.Close()
        Catch

        End Try

        SQLiteConnect1.Close()

    End Function

    ''' <summary>
    ''' The name is bound as a parameter, and only sqlite_master entries of type 'table' count, so a
    ''' view or index of that name returns False.
    ''' </summary>
    Public Shared Function IsTable(ByVal TableName As String) As Boolean

        Dim SQLiteConnect1 As New SQLiteConnection()
        Dim SQLiteCmd1 As SQLiteCommand
        Dim SQLiteReader1 As SQLiteDataReader

        SQLiteConnect1.ConnectionString = SDC.Program.DbPrdConnectionString
        SQLiteConnect1.Open()
        SQLiteCmd1 = SQLiteConnect1.CreateCommand
        SQLiteCmd1.CommandText = "SELECT name FROM sqlite_master WHERE type='table' AND name=@name;"
        SQLiteCmd1.Parameters.AddWithValue("@name", TableName)
        SQLiteReader1 = SQLiteCmd1.ExecuteReader()
        If SQLiteReader1.HasRows Then
            IsTable = True
        Else
            IsTable = False
        End If

        SQLiteReader1.Close()
        SQLiteCmd1.Dispose()
        SQLiteConnect1.Close()

    End Function

    ''' <summary>
    ''' VACUUM rebuilds the database file, running on its own connection through DbSQLExecuteSingle.
    ''' </summary>
    Public Shared Sub Reorganize()

        DbSQLExecuteSingle("VACUUM;")

    End Sub


#End Region

End Class
