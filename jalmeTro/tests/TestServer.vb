Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>Test helpers: a free local port and a listener that answers one POST.</summary>
Module TestServer
    Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Answers the next request on port with reply; the task gives the posted body.</summary>
    Function ServeOnce(ByVal port As Integer, ByVal reply As String) As Task(Of String)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Return Task.Run(Function()
                            Dim ctx As HttpListenerContext = listener.GetContext()
                            Dim body As String = New StreamReader(ctx.Request.InputStream).ReadToEnd()
                            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(reply)
                            ctx.Response.ContentLength64 = bytes.Length
                            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                            ctx.Response.Close()
                            Return body
                        End Function)
    End Function
End Module
