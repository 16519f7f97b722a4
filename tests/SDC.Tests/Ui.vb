Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread for the whole run, since the program's default form
''' instances and Program's shared fields live for the process. Each test starts on its own
''' localappdata folder.
''' </summary>
Public Class Ui
    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared ReadOnly Worker As Thread = StartWorker()

    Shared Sub New()
        ' The Explorer stand-in, as the README's start command finds it.
        Dim stubs = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs"))
        Environment.SetEnvironmentVariable("PATH", stubs & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Private Shared Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Shared Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         ' A failed test leaves no screen open for the next one.
                         For Each leftOver In Application.OpenForms.Cast(Of Form)().ToList()
                             leftOver.Dispose()
                         Next
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Pumps the UI thread's messages until the condition holds or time runs out.</summary>
    Public Shared Function PumpUntil(condition As Func(Of Boolean), Optional milliSeconds As Integer = 5000) As Boolean
        Dim stopAt = Now.AddMilliseconds(milliSeconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While Now < stopAt
        Return False
    End Function

    ''' <summary>
    ''' Points localappdata at a new folder, creates SDC's database there through Program and
    ''' stores the given settings, so that FrmSDC starts without asking for a language.
    ''' </summary>
    Public Shared Sub NewDataFolder(ParamArray settings() As String)
        Dim root = Path.Combine(Path.GetTempPath(), "sdc-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("localappdata", root)
        SDC.Program.InitProgram("SDC", True, False, True)
        For i = 0 To settings.Length - 2 Step 2
            SDC.Program.SetSetting(settings(i), settings(i + 1))
        Next
    End Sub

    ''' <summary>
    ''' A new data folder with the given settings, and the panel started on it as the program
    ''' starts it: FrmSDC creates the tables and fills its label on the first timer tick.
    ''' </summary>
    Public Shared Function StartPanel(ParamArray settings() As String) As SDC.FrmSDC
        NewDataFolder(settings)
        Dim panel = SDC.My.MyProject.Forms.FrmSDC
        panel.Show()
        Assert.True(PumpUntil(Function() panel.Lbl1.Text <> "Lbl1"), "panel filled")
        Return panel
    End Function

    ''' <summary>A key pressed on the given form, as the form's KeyDown sees it.</summary>
    Public Shared Sub Press(form As Form, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>A click on a grid cell, as the grid's CellClick sees it.</summary>
    Public Shared Sub ClickCell(grid As DataGridView, column As Integer, row As Integer)
        grid.CurrentCell = grid(column, row)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>
    ''' A click on the grid's header row, which Windows hands to the form's CellClick handler as row
    ''' -1. Mono's grid raises no CellClick for it, so the handler is called here as Windows does.
    ''' </summary>
    Public Shared Sub ClickHeader(form As Form)
        Dim handler = form.GetType().GetMethods(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Single(Function(m) m.Name.EndsWith("_CellClick"))
        handler.Invoke(form, {Nothing, New DataGridViewCellEventArgs(1, -1)})
    End Sub

    ''' <summary>Runs body with the regional settings of the given culture, as a user with them has it.</summary>
    Public Shared Sub InCulture(name As String, body As Action)
        Dim before = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            body()
        Finally
            Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub

    ''' <summary>Runs body, closing each message box it opens; returns how many there were.</summary>
    Public Shared Function Dismissing(body As Action) As Integer
        Dim boxes = 0
        Using closer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                            boxes += 1
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            body()
        End Using
        Return boxes
    End Function

    ''' <summary>The first column of each row the query returns, as text.</summary>
    Public Shared Function Query(sql As String) As List(Of String)
        Dim rows As New List(Of String)
        Using connection As New System.Data.SQLite.SQLiteConnection(SDC.Program.DbPrdConnectionString)
            connection.Open()
            Using command As New System.Data.SQLite.SQLiteCommand(sql, connection), reader = command.ExecuteReader()
                While reader.Read()
                    rows.Add(reader(0).ToString())
                End While
            End Using
        End Using
        Return rows
    End Function
End Class
