' Loads SQLite query results into WinForms controls: a ComboBox list, or a DataGridView that can
' also drive a line chart. Both methods build a SQLiteDataAdapter on a connection made from
' SDC.Program.DbPrdConnectionString and let Fill pull the rows into a DataTable or DataSet, which
' becomes the control's data source. FillGridAndChart then sets the grid's column visibility,
' alignment, date format, sort order and current row from the loaded data. When a chart is passed,
' each numeric column after the second becomes one line plotted against the second column read as
' a date.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Fill

#Region " Methods "

    Public Shared Sub FillCombo(ByRef SQL As String,
                                ByRef Database As String,
                                ByRef CMB As ComboBox)

        ' Takes SQL, the datafield Database and the ComboBox CMB as input.
        ' Fills the combobox woth all values from the SQL.
        '
        ' Parameters:
        ' Sql : The sql command used to read data from the table.
        ' Database : The column name of the field that needs to be displayed.
        ' CMB : The ComboBox that needs the be filled.

        Dim CmbDataTable As New DataTable
        Dim SQLiteConnect1 As New SQLiteConnection
        Dim sda As SQLiteDataAdapter

        SQLiteConnect1.ConnectionString = SDC.Program.DbPrdConnectionString

        CMB.Items.Clear()
        SQLiteConnect1.Open()
        sda = New SQLiteDataAdapter(SQL, SQLiteConnect1)
        ' A data adapter opens and closes the connection itself during Fill when it finds it
        ' closed, so closing it here does not stop the load.
        SQLiteConnect1.Close()
        sda.Fill(CmbDataTable)
        CMB.DataSource = CmbDataTable
        ' DisplayMember names the column whose value each item shows.
        CMB.DisplayMember = Database

    End Sub

    Public Shared Sub FillGridAndChart(SQL As String,
                                       Database As String,
                                       ByRef DGV As DataGridView,
                                       intROW As Integer,
                                       Frm As Form,
                                       ByRef Chart As DataVisualization.Charting.Chart)

        '
        ' Calls the database based on sql and displays into a datagridview and optionally puts in in a chart.
        '
        ' Parameters:
        '   SQL: Sql Statement
        '   Database : Database
        '   DGV : Datagridview
        '   intROW : Current row
        '   Frm : Current Form
        '   Chart : Chart

        Dim SQLiteConnect1 As New SQLiteConnection
        Dim SQLiteDadapter As SQLiteDataAdapter
        Dim i As Integer
        Dim Row As Integer

        SQLiteConnect1.ConnectionString = SDC.Program.DbPrdConnectionString
        ' The form stays disabled while the grid and chart load, so the user cannot act on
        ' half-filled data, and is enabled again when loading fails.
        Frm.Enabled = False
        Try

            '   Fill the datagridview
            Dim DBdata As New DataSet
            SQLiteConnect1.Open()
            SQLiteDadapter = New SQLiteDataAdapter(SQL, SQLiteConnect1)
            SQLiteConnect1.Close()

            ' The rows go into a table named after Database, the same name later used as
            ' DataMember.
            SQLiteDadapter.Fill(DBdata, Database)
            ' Unbinding first lets Mono's grid drop the old columns before it binds the new data.
            DGV.DataSource = Nothing
            DGV.DataSource = DBdata
            DGV.DataMember = Database

            ' Columns whose names start with "Avg ", "Gem " or "IDNR" are hidden; every column
            ' then gets an alignment by value type, text-like types left and numbers and dates
            ' right.
            For Each dgvc As DataGridViewColumn In DGV.Columns
                If Microsoft.VisualBasic.Left(dgvc.Name, 4) = "Avg " Or
                   Microsoft.VisualBasic.Left(dgvc.Name, 4) = "Gem " Or
                   Microsoft.VisualBasic.Left(dgvc.Name, 4) = "IDNR" Then
                    dgvc.Visible = False
                End If

                Dim ColumnType As String = dgvc.ValueType.Name
                Select Case ColumnType
                    Case "String"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "Int32"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "Double"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "DateTime"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' The format comes from the cell values: each date-only value sets
                        ' yyyy-MM-dd, and the first value with a time of day switches to the full
                        ' timestamp and ends the scan, so one timed value anywhere gives the whole
                        ' column seconds.
                        For Each dgvr As DataGridViewRow In DGV.Rows
                            If IsDate(DGV(dgvc.Index, dgvr.Index).Value) Then
                                If CType(DGV(dgvc.Index, dgvr.Index).Value, Date).TimeOfDay = TimeSpan.Zero Then
                                    dgvc.DefaultCellStyle.Format = "yyyy-MM-dd"
                                Else
                                    dgvc.DefaultCellStyle.Format = "yyyy-MM-dd HH:mm:ss"
                                    Exit For
                                End If
                            End If
                        Next dgvr
                    Case "Boolean"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "Color"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "Decimal"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "Int16"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "Int64"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "Object"
                        dgvc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
            Next dgvc

            ' Sorts ascending on the first column, whatever it holds.
            DGV.Sort(DGV.Columns(0), ListSortDirection.Ascending)

            ' Sums the widths of the visible columns; when at least 25 pixels of the grid's width
            ' are left over, the last column is set to fill them. Example: a 600-pixel grid with
            ' 500 pixels of visible columns lets the last column stretch.
            Dim intTot As Integer = 0
            For i = 0 To DGV.Columns.Count - 1
                If DGV.Columns(i).Visible = True Then
                    intTot = intTot + DGV.Columns(i).Width
                End If
            Next i

            If DGV.Columns.Count - 1 > -1 Then
                If DGV.Width - intTot >= 25 Then
                    DGV.Columns(DGV.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End If
            End If

            ' An intROW of -1 means the last row, and larger values are clamped to it, with the
            ' current cell placed in column 1. Example: intROW 40 with 12 rows selects row 11;
            ' with no rows intROW ends at -1 and no cell is set.
            If intROW = -1 Then
                intROW = DGV.Rows.Count - 1
            End If
            If intROW > DGV.Rows.Count - 1 Then
                intROW = DGV.Rows.Count - 1
            End If
            If intROW > -1 Then
                DGV.CurrentCell = DGV(1, intROW)
            End If
            DGV.Refresh()

            '   Fill the chart
            If Not Chart Is Nothing Then
                ' Index 0 of Clr and Line is left unused so that series number N takes color N and
                ' the name "SeriesN"; colors exist for ten series.
                Dim Clr(10) As Color
                Dim Line(0) As String
                Dim strDate As String
                Dim intVal As Integer

                Clr(1) = Color.Red
                Clr(2) = Color.Green
                Clr(3) = Color.Blue
                Clr(4) = Color.Purple
                Clr(5) = Color.Maroon
                Clr(6) = Color.Black
                Clr(7) = Color.Olive
                Clr(8) = Color.Fuchsia
                Clr(9) = Color.Yellow
                Clr(10) = Color.White

                Chart.Series.Clear()

                Row = 0
                ' Columns from index 2 onward with a Boolean or numeric type each become one line
                ' series labeled with the column name; string and object columns are skipped. An
                ' eleventh such column throws, and Finally still re-enables the form.
                For i = 2 To DBdata.Tables(0).Columns.Count - 1
                    Select Case DBdata.Tables(0).Columns(i).DataType.ToString
                        Case "System.Boolean",
                             "System.Byte",
                             "System.Decimal",
                             "System.Double",
                             "System.Int16",
                             "System.Int32",
                             "System.Int64"
                            Row = Row + 1
                            If Row > 10 Then
                                Throw New Exception ("Maximum number of lines reached")
                            End If
                            ReDim Preserve Line(Row)
                            Line(Row) = "Series" & Convert.ToString(Row)
                            Chart.Series.Add(Line(Row))
                            Chart.Series(Line(Row)).BorderWidth = 2
                            Chart.Series(Line(Row)).ChartType = DataVisualization.Charting.SeriesChartType.Line
                            Chart.Series(Line(Row)).Color = Clr(Row)
                            Chart.Series(Line(Row)).LegendText = DBdata.Tables(0).Columns(i).ColumnName
                        Case "System.String"
                        Case "System.Object"

                    End Select
                Next i

                ' Column 1 of every row must convert to a date, which becomes the X label in
                ' yyyy-MM-dd form. Row restarts for each data row and advances under the same type
                ' test as above, so each value lands in the series made for its column.
                For Each dr As DataRow In DBdata.Tables(0).Rows
                    strDate = (CDate(dr.Item(1))).ToString("yyyy-MM-dd")
                    Row = 0
                    For i = 2 To DBdata.Tables(0).Columns.Count - 1
                        Select Case DBdata.Tables(0).Columns(i).DataType.ToString
                            Case "System.Boolean",
                                 "System.Byte",
                                 "System.Decimal",
                                 "System.Double",
                                 "System.Int16",
                                 "System.Int32",
                                 "System.Int64"
                                Row = Row + 1
                                ' Values are rounded to a whole number before plotting, so 12.4
                                ' plots as 12.
                                intVal = Convert.ToInt32(Math.Round(Val(dr.Item(i)), 0))
                                Chart.Series(Line(Row)).Points.AddXY(strDate, intVal)
                            Case "System.String"
                            Case "System.Object"

                        End Select
                    Next
                Next

            End If
        Finally
            Frm.Enabled = True
        End Try

    End Sub

#End Region

End Class
