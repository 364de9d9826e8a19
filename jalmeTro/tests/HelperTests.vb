Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions

Public Class HelperTests
    <Fact>
    Public Sub Crypto_RoundTrip_AndRejectsWhatIsNotCipherText()
        Dim enc As New clsCrypto With {.Key = "k1"}
        Assert.True(enc.EncryptString("CustID 42"))
        Assert.NotEqual("CustID 42", enc.Content)

        Dim dec As New clsCrypto With {.Key = "k1", .Content = enc.Content}
        Assert.True(dec.DecryptString())
        Assert.Equal("CustID 42", dec.Content)

        ' Both an empty Content and text that is not cipher text must make DecryptString return
        ' False rather than throw.
        Assert.False(New clsCrypto With {.Key = "k1", .Content = ""}.DecryptString())
        Assert.False(New clsCrypto With {.Key = "k1", .Content = "not cipher text!"}.DecryptString())
    End Sub

    <Fact>
    Public Sub SimpleEncrypt_IsFormSafe_AndNeedsTheSameKey()
        Dim s As String = clsUtility.SimpleEncrypt("regID=R1&prodID=motionalert", "SHARED_KEY_PLACEHOLDER")
        ' The pattern allows only uppercase hex digits, which is what the X2 format in
        ' SimpleEncrypt produces.
        Assert.Matches(New Regex("^[0-9A-F]+$"), s)
        Assert.Equal("regID=R1&prodID=motionalert", clsUtility.SimpleDecrypt(s, "SHARED_KEY_PLACEHOLDER"))
        ' A different key XORs different bytes back in, so the original text does not come out.
        Assert.NotEqual("regID=R1&prodID=motionalert", clsUtility.SimpleDecrypt(s, "another key"))
    End Sub

    <Fact>
    Public Sub Ping_LocalhostAnswers_UnknownNameFailsWithoutThrowing()
        Dim ok As New clsPingServer
        ok.Main(New String() {"localhost"}, clsPingServer.syncType.synchronously)
        Assert.Equal(IPStatus.Success, ok.Status)
        Assert.Equal("127.0.0.1", ok.IPAddress)
        Assert.Equal("", ok.ErrorDesc)

        Dim bad As New clsPingServer
        ' The .invalid domain never resolves, so this run takes the failure path. Status must not
        ' be Success and ErrorDesc must carry a message, with no exception reaching the test.
        bad.Main(New String() {"no-such-host.invalid"}, clsPingServer.syncType.synchronously)
        Assert.NotEqual(IPStatus.Success, bad.Status)
        Assert.NotEmpty(bad.ErrorDesc)
    End Sub

    <Fact>
    Public Sub WebRequest_PostReturnsTheReply_OrWhyItFailed_AndNothingToPostLeavesResponseEmpty()
        ' FreePort hands back a port with nothing listening on it, so Post cannot connect.
        ' Response must stay empty, and ErrorDesc must say why.
        Dim req As New clsWebRequest("http://127.0.0.1:" & FreePort() & "/X.VAL", "ping=1")
        req.Post()    'no server
        Assert.Equal("", req.Response)
        Assert.NotEmpty(req.ErrorDesc)

        Dim port As Integer = FreePort()
        ' ServeOnce starts listening before it returns, so the Post below finds the listener.
        ' body.Result blocks until the posted body has been read.
        Dim body As Task(Of String) = ServeOnce(port, "pong")
        req.URL = "http://127.0.0.1:" & port & "/X.VAL"
        req.Post()
        Assert.Equal("pong", req.Response)
        Assert.Equal("", req.ErrorDesc)
        Assert.Equal("ping=1", body.Result)

        ' With DataToPost set to Nothing, Post must leave Response empty, even though the previous
        ' call had set it to pong.
        req.DataToPost = Nothing
        req.Post()
        Assert.Equal("", req.Response)
    End Sub
End Class
