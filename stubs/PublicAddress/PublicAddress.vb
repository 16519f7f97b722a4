' Stand-in for the public-address web service that SDC asks for its IPv4 and IPv6 address
' (FrmSDC.DPA_IPV4/DPA_IPV6, pointed here by SDC_IPV4_URL and SDC_IPV6_URL). It listens on the
' addresses given as arguments, for example http://127.0.0.1:8085/ http://[::1]:8085/, and answers
' each GET with the caller's address as plain text. A plain socket serves the requests, because
' Mono's HttpListener refuses a request to a bracketed IPv6 address.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Imports System.Threading

Module PublicAddress
    Sub Main(prefixes As String())
        For Each prefix In prefixes
            Dim address As New Uri(prefix)
            Dim listener As New TcpListener(IPAddress.Parse(address.Host.Trim("["c, "]"c)), address.Port)
            listener.Start()
            Dim serve As New Thread(Sub() Answer(listener))
            serve.Start()
        Next
        Console.WriteLine("Answering on " & String.Join(" ", prefixes))
    End Sub

    Private Sub Answer(listener As TcpListener)
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Do While reader.ReadLine() <> ""
                Loop
                Dim body = CType(client.Client.RemoteEndPoint, IPEndPoint).Address.ToString()
                Dim response = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf &
                                                      "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                stream.Write(response, 0, response.Length)
            End Using
        Loop
    End Sub
End Module
