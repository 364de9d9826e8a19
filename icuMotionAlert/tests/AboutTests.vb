Imports Microsoft.Win32
Imports icuMotionAlert

Public Class AboutTests
    Inherits FormTest

    <Fact>
    Public Sub AboutButton_ShowsProductVersionAndRegistration()
        ' A registration is written only where the machine has none, and removed afterwards.
        Const company As String = "SOFTWARE\DorbeNix"
        ' Seeds only when neither hive has the company key, so a real registration is never
        ' overwritten or deleted afterwards.
        Dim seeded As Boolean = Registry.LocalMachine.OpenSubKey(company) Is Nothing AndAlso Registry.CurrentUser.OpenSubKey(company) Is Nothing
        If seeded Then
            For Each value In {({"FirstName", "Ann"}), ({"CustID", "C42"}), ({"RegCode", "R99"})}
                ' clsRegister reads CustID from these values, as the C42 check inside the dialog
                ' shows.
                Registry.SetValue("HKEY_CURRENT_USER\" & company & "\icuMotionAlert\Setting", value(0), value(1))
            Next
        End If
        Try
            ' Built with the same arguments as Main, so the expected text comes from the
            ' registration that the About box reads.
            Dim reg As New jalmeTro.clsRegister("icuMotionAlert", "REGISTRATION_KEY", "DorbeNix", "http://www.motionalert.example", 15)
            Using main As New frmMain
                main.Show()
                WithDialog(Of frmAbout)(AddressOf main.btnAbout.PerformClick,
                    Sub(frm)
                        Assert.Equal("icuMotionAlert", frm.LabelProductName.Text)
                        Assert.Equal("Version " & GetType(frmAbout).Assembly.GetName().Version.ToString(), frm.LabelVersion.Text)
                        Assert.Equal("DorbeNix", frm.LabelCompanyName.Text)
                        Assert.Contains("Registration Info:" & vbCrLf & "CustID=" & reg.CustID & vbCrLf & "RegCode=" & reg.RegCode, frm.TextBoxDescription.Text)
                        If seeded Then Assert.Equal("C42", reg.CustID)
                    End Sub)
            End Using
        Finally
            ' Removes the whole company key, which this test itself created only when seeded.
            If seeded Then Registry.CurrentUser.DeleteSubKeyTree(company)
        End Try
    End Sub
End Class
