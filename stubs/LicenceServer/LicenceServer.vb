' Stand-in for the vendor's licence server, for running the program on this machine.
' It listens on 127.0.0.1 (port 555, or the port given as the first argument) and refuses
' every request: each reply is code -2, "registration not found", encoded as jalmeTro expects.
' It never grants a licence.
Imports System.Net
Imports System.Text

Module LicenceServer
    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), "555")
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Licence server stand-in on 127.0.0.1:" & port & "; it refuses every request.")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath & ": refused")
            Dim reply As Byte() = Encoding.UTF8.GetBytes(jalmeTro.clsUtility.SimpleEncrypt(
                "-2:Registration not found.|This licence server grants no licences.", "SHARED_KEY_PLACEHOLDER"))
            ctx.Response.ContentLength64 = reply.Length
            ctx.Response.OutputStream.Write(reply, 0, reply.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
