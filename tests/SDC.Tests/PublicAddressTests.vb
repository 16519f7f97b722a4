Imports System.Net
Imports System.Net.Sockets
Imports SDC.My

Public Class PublicAddressTests
    <Fact>
    Public Sub Job14_PanelShowsTheAnsweredAddressAndEscStoresIt()
        ' Binding port 0 lets the system pick a free loopback port. The probe is stopped right
        ' away so that HttpListener can take that port for its prefix.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url = $"http://127.0.0.1:{CType(probe.LocalEndpoint, IPEndPoint).Port}/"
        probe.Stop()
        Using service As New HttpListener()
            service.Prefixes.Add(url)
            service.Start()
            ' BeginGetContext is called once, so the listener answers exactly one request, with
            ' the plain ASCII text the label is later expected to show. A second request would get
            ' no answer.
            service.BeginGetContext(Sub(result)
                                        Dim context = service.EndGetContext(result)
                                        Dim body = Text.Encoding.ASCII.GetBytes("192.0.2.44")
                                        context.Response.OutputStream.Write(body, 0, body.Length)
                                        context.Response.Close()
                                    End Sub, Nothing)
            ' The panel is expected to ask this address. Finally clears the variable so later
            ' tests in the same process don't reach the stopped listener.
            Environment.SetEnvironmentVariable("SDC_IPV4_URL", url)
            Try
                Ui.Run(Sub()
                           Dim panel = Ui.StartPanel("Language", "EN")
                           ' PumpUntil keeps the UI thread's messages flowing so the asynchronous
                           ' answer can reach the label. The label text doubles as the failure
                           ' message.
                           Assert.True(Ui.PumpUntil(Function() panel.Lbl1.Text.Contains("192.0.2.44")), panel.Lbl1.Text)
                           Assert.Matches("IPv4 +192\.0\.2\.44", panel.Lbl1.Text)
                           ' Escape is expected to write the shown value to SDC_SET under the key
                           ' IPv4.
                           Ui.Press(panel, Keys.Escape)
                           Assert.Equal({"192.0.2.44"}, Ui.Query("SELECT `KValue` FROM `SDC_SET` WHERE `KName` = 'IPv4'"))
                       End Sub)
            Finally
                Environment.SetEnvironmentVariable("SDC_IPV4_URL", Nothing)
            End Try
        End Using
    End Sub
End Class
