Imports System.IO

Public Class RegistrationTests
    Private Const SharedKey As String = "SHARED_KEY_PLACEHOLDER"

    Private Function NewForm(ByVal ipAddress As String) As frmRegistration
        ' TrialDays is posted first in the body. "A&B" checks that the ampersand is escaped rather
        ' than splitting the form body.
        Dim frm As New frmRegistration With {.IPAddress = ipAddress, .TrialDays = "15"}
        frm.txtFirstName.Text = "Ann" : frm.txtCompany.Text = "A&B"
        ' PerformClick only clicks a button that can be selected, which needs the form shown.
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub Send_AgainstTheStandIn_IsRefused()
        Dim port As Integer = FreePort()
        ' Runs LicenceServer.exe from the test assembly's folder under mono on the chosen port.
        ' Standard output is redirected so the test can wait for the server's first line.
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Path.GetDirectoryName(GetType(RegistrationTests).Assembly.Location), "LicenceServer.exe") & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' The server prints this line only after its listener has started, so reading it keeps
            ' the click from racing the server start.
            server.StandardOutput.ReadLine()   'the stand-in says it listens
            Dim frm As frmRegistration = NewForm("127.0.0.1:" & port)
            frm.btnSendRegistration.PerformClick()
            Assert.Equal("", frm.CustID)
            ' The server always replies "-2:...|...", so the form shows the text after the colon,
            ' with | turned into a line break.
            Assert.Contains("grants no licences", frm.txtMessage.Text)
            Assert.NotEqual(DialogResult.OK, frm.DialogResult)
            frm.Dispose()
        Finally
            ' Killing the process in Finally ends the server's endless loop even when an assertion
            ' fails.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Send_GrantedReply_SetsIDsAndClosesWithOK()
        Dim port As Integer = FreePort()
        ' The reply is encrypted with the shared key, as the form expects, so the form decrypts it
        ' to 0:C42:R99, a grant.
        Dim body As Task(Of String) = ServeOnce(port, jalmeTro.clsUtility.SimpleEncrypt("0:C42:R99", SharedKey))
        Dim frm As frmRegistration = NewForm("127.0.0.1:" & port)
        frm.btnSendRegistration.PerformClick()
        Assert.Equal("C42", frm.CustID)
        Assert.Equal("R99", frm.RegCode)
        Assert.Equal("R99", frm.txtRegNo.Text)
        Assert.Equal(DialogResult.OK, frm.DialogResult)
        Dim posted As String = jalmeTro.clsUtility.SimpleDecrypt(body.Result, SharedKey)
        Assert.Contains("TrialDays=15", posted)
        Assert.Contains("FirstName=Ann", posted)
        ' A&B arrives as A%26B because Uri.EscapeDataString escapes the ampersand.
        Assert.Contains("Company=A%26B", posted)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub Send_WithNoServer_SaysItCouldNotBeReached()
        ' Nothing listens on the free port, so the response comes back empty and the form takes
        ' its could-not-be-reached branch.
        Dim frm As frmRegistration = NewForm("127.0.0.1:" & FreePort())
        frm.btnSendRegistration.PerformClick()
        Assert.Contains("could not be reached", frm.txtMessage.Text)
        Assert.NotEqual(DialogResult.OK, frm.DialogResult)
        frm.Dispose()
    End Sub
End Class
