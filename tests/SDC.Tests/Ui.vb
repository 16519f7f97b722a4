Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread for the whole run, since the program's default form
''' instances and Program's shared fields live for the process. Each test class gets its own
''' localappdata folder.
''' </summary>
Public Class Ui
    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared ReadOnly Worker As Thread = StartWorker()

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
    Public Shared Function NewDataFolder(ParamArray settings() As String) As String
        Dim root = Path.Combine(Path.GetTempPath(), "sdc-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("localappdata", root)
        SDC.Program.InitProgram("SDC", True, False, True)
        For i = 0 To settings.Length - 2 Step 2
            SDC.Program.SetSetting(settings(i), settings(i + 1))
        Next
        Return SDC.Program.Path
    End Function
End Class
