Imports Microsoft.Win32

''' <summary>clsRegister against the registry, each test under names of its own.</summary>
Public Class RegisterTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets fresh random names, and xUnit builds a new instance per test. So
    ''' tests never share registry keys, and Dispose removes exactly what one test wrote.
    ''' </summary>
    Private ReadOnly App As String = "App" & Guid.NewGuid.ToString("N")
    Private ReadOnly Secret As String = "Sec" & Guid.NewGuid.ToString("N")
    Private ReadOnly Company As String = "Co" & Guid.NewGuid.ToString("N")

    Private ReadOnly Property SettingPath As String
        Get
            Return "HKEY_CURRENT_USER\SOFTWARE\" & Company & "\" & App & "\Setting"
        End Get
    End Property

    Private ReadOnly Property SecretPath As String
        Get
            ' The encrypted copies live directly under the Secret name, not under Company\App like
            ' the plain settings.
            Return "HKEY_CURRENT_USER\SOFTWARE\" & Secret & "\Setting"
        End Get
    End Property

    Private Function Enc(ByVal s As String) As String
        ' The tests that expect these copies to read back as valid rely on this key matching the
        ' one clsRegister decrypts with.
        Dim oc As New clsCrypto With {.Key = "ENCRYPTION_KEY_PLACEHOLDER"}
        oc.EncryptString(s)
        Return oc.Content
    End Function

    Private Sub SaveRegistered(ByVal lastActiveCheck As Date)
        Registry.SetValue(SettingPath, "FirstName", "Ann")
        Registry.SetValue(SettingPath, "CustID", "C42")
        Registry.SetValue(SettingPath, "RegCode", "R99")
        Registry.SetValue(SecretPath, "cid", Enc("C42"))
        Registry.SetValue(SecretPath, "rno", Enc("R99"))
        ' Reg holds the encrypted concatenation of the two IDs: C42 and R99 give C42R99.
        Registry.SetValue(SecretPath, "Reg", Enc("C42R99"))
        ' The last active check is stored as the date's text in the current culture's format, then
        ' encrypted.
        Registry.SetValue(SecretPath, "lac", Enc(lastActiveCheck.ToString))
    End Sub

    Private Function NewRegister() As clsRegister
        ' The vendor URL is on an .example domain, which never resolves, so any attempt to reach
        ' the vendor fails.
        Return New clsRegister(App, Secret, Company, "http://www.motionalert.example", 15)
    End Function

    <Fact>
    Public Sub SavedRegistration_IsReadBack()
        Registry.SetValue(SettingPath, "FirstName", "Ann")
        Registry.SetValue(SettingPath, "City", "Springfield")
        Registry.SetValue(SettingPath, "CustID", "C42")
        Registry.SetValue(SettingPath, "RegCode", "R99")
        Dim reg As clsRegister = NewRegister()
        Assert.Equal("Ann", reg.FirstName)
        Assert.Equal("Springfield", reg.City)
        Assert.Equal("C42", reg.CustID)
        Assert.Equal("R99", reg.RegCode)
    End Sub

    <Fact>
    Public Sub Start_CustIDWithoutItsEncryptedCopy_Fails1000()
        Registry.SetValue(SettingPath, "FirstName", "Ann")
        ' CustID is present, but its encrypted copies under the Secret key are not, and Start must
        ' report that as error 1000.
        Registry.SetValue(SettingPath, "CustID", "C42")
        Dim reg As clsRegister = NewRegister()
        reg.Start()
        Assert.False(reg.IsOkToUse)
        Assert.Equal(1000, reg.ErrorCode)
    End Sub

    <Fact>
    Public Sub Start_NotRegisteredAndVendorUnreachable_Fails1002()
        ' Nothing is written, so the program counts as unregistered. Start then has to reach the
        ' vendor, which fails with 1002.
        Dim reg As clsRegister = NewRegister()
        reg.Start()
        Assert.False(reg.IsOkToUse)
        Assert.Equal(1002, reg.ErrorCode)
    End Sub

    <Fact>
    Public Sub Start_RegisteredAndCheckedRecently_RunsWithoutTheServer()
        ' A last check one day ago is recent enough that Start must not need the server, leaving
        ' ErrorCode 0.
        SaveRegistered(Date.Now.AddDays(-1))
        Dim reg As clsRegister = NewRegister()
        reg.Start()
        Assert.True(reg.IsRegistered)
        Assert.True(reg.IsOkToUse)
        Assert.Equal(0, reg.ErrorCode)
    End Sub

    <Fact>
    Public Sub Start_RegisteredCheckDueAndVendorUnreachable_StillRuns()
        ' Six days since the last check makes Start contact the vendor (1002 when unreachable),
        ' yet a registered copy must still be usable. So the check falls due somewhere between one
        ' and six days.
        SaveRegistered(Date.Now.AddDays(-6))
        Dim reg As clsRegister = NewRegister()
        reg.Start()
        Assert.True(reg.IsOkToUse)
        Assert.Equal(1002, reg.ErrorCode)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Both hives are cleared. Passing False lets DeleteSubKeyTree skip keys this test never
        ' created instead of throwing.
        For Each root As RegistryKey In {Registry.CurrentUser, Registry.LocalMachine}
            For Each name As String In {Company, Secret}
                root.DeleteSubKeyTree("SOFTWARE\" & name, False)
            Next
        Next
    End Sub
End Class
