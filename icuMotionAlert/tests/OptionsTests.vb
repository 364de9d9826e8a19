Imports System.Configuration
Imports icuMotionAlert

Public Class OptionsTests
    Inherits FormTest

    Private Function ShowOptions() As frmOptions
        Dim frm As New frmOptions
        ' Show runs the form's Load, which fills the controls from Settings.
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub OptionsButton_LoadThenOK_KeepsEveryTabsValues()
        ' Every value differs from its default, so any tab that drops or resets a value shows up.
        With Settings
            .UseCameraSoftware = True : .FolderToWatch = "/tmp/videos" : .StartDelay = 5 : .EmailDelay = 10
            .VideoFormat = "wmv" : .CaptureDevice = "Garage"
            .SMTPServer = "smtp.local" : .SMTPUsername = "ann" : .SMTPPort = "587" : .SMTPSSL = True
            .SMTPSender = "cam@local" : .EmailTo = "ann@local" : .AttachPicture = True
            .FTPAddress = "ftp.local" : .FTPUsername = "bob" : .FTPPort = "2121" : .FTPFolder = "up"
            .FTPUpload = True : .FTPDeleteFile = True : .FTPPassive = True : .FTPSSL = True
            .EnableStreaming = True : .StreamPort = "8080"
        End With
        Dim before As New Dictionary(Of String, Object)
        ' A snapshot of all settings, taken through the Properties collection, so settings added
        ' later are checked too.
        For Each p As SettingsProperty In Settings.Properties
            before(p.Name) = Settings(p.Name)
        Next

        Using main As New frmMain
            main.Show()
            ' Pressing OK with no edits must save back what Load showed.
            WithDialog(Of frmOptions)(AddressOf main.btnOptions.PerformClick, Sub(frm) frm.btnOK.PerformClick())
        End Using

        ' Passwords are left out because clsCrypto encrypts with a new random IV each time, so the
        ' saved text can differ even for the same password.
        For Each name As String In before.Keys.Except({"SMTPPassword", "FTPPassword"})
            ' The message names the setting that changed and shows its new value.
            Assert.True(Equals(before(name), Settings(name)), name & ": " & CStr(Settings(name)))
        Next
    End Sub

    <Fact>
    Public Sub Passwords_AreSavedEncrypted_AndLoadBackAsTyped()
        Using frm As frmOptions = ShowOptions()
            frm.txtSMTPPassword.Text = "s3cret"
            frm.txtFTPPassword.Text = "ftp-pass"
            frm.btnOK.PerformClick()
        End Using
        ' The stored settings hold cipher text, not the typed passwords.
        Assert.DoesNotContain("s3cret", Settings.SMTPPassword)
        Assert.DoesNotContain("ftp-pass", Settings.FTPPassword)

        ' After Reload, Load must decrypt the saved values back to the typed text.
        Settings.Reload()
        Using frm As frmOptions = ShowOptions()
            Assert.Equal("s3cret", frm.txtSMTPPassword.Text)
            Assert.Equal("ftp-pass", frm.txtFTPPassword.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OK_KeepsTheCameraDefaultsThatItDoesNotOwn()
        ' A new user: no settings saved yet.
        For Each folder As String In IO.Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                                                                 AppDomain.CurrentDomain.FriendlyName & "_*", IO.SearchOption.AllDirectories)
            ' Deleting each user.config under this program's folders makes Reload give the
            ' defaults, as on a first run.
            IO.File.Delete(IO.Path.Combine(folder, "user.config"))
        Next
        Settings.Reload()

        Using frm As frmOptions = ShowOptions()
            ' OK must not overwrite the camera settings that frmCameraConfig owns.
            frm.btnOK.PerformClick()
        End Using

        Settings.Reload()
        Assert.Equal({"15 fps", "320x240", "Without Compression"},
                     {Settings.FramesPerSecond, Settings.ImageSize, Settings.Compression})
    End Sub

    <Fact>
    Public Sub EmptySmtpPort_LoadsAs25()
        ' An empty port shows as 25, the standard SMTP port.
        Settings.SMTPPort = ""
        Using frm As frmOptions = ShowOptions()
            Assert.Equal("25", frm.txtSMTPPort.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CameraSoftwareBox_GreysOutTheVideoFormat()
        Using frm As frmOptions = ShowOptions()
            ' Recording format means nothing when the camera software records, so the box is
            ' greyed out.
            frm.chkUseCameraSoftware.Checked = True
            Assert.False(frm.cboVideoFormat.Enabled)
            frm.chkUseCameraSoftware.Checked = False
            Assert.True(frm.cboVideoFormat.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceList_ShowsTheCameras_AndSelectsTheSavedOne()
        Settings.CaptureDevice = "Garage"
        Using frm As frmOptions = ShowOptions()
            ' The list comes from the folders under CAMERA_FRAMES, in name order.
            Assert.Equal({"Front Door", "Garage"}, frm.cboVideoDevice.Items.Cast(Of String)())
            Assert.Equal("Garage", frm.cboVideoDevice.Text)
        End Using

        ' A saved camera that is not in the list falls back to the first one.
        Settings.CaptureDevice = "Unplugged"
        Using frm As frmOptions = ShowOptions()
            Assert.Equal("Front Door", frm.cboVideoDevice.Text)
        End Using
    End Sub
End Class
