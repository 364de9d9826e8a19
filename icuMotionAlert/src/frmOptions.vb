' Options dialog that loads the saved application settings into controls on several pages
' (general, email, FTP, streaming), lets the user edit them, and writes them back. On load it
' fills the camera list from clsDirectShow before restoring the saved device, since the selection
' is looked up among those items. Nothing is stored until OK is pressed; OK copies every control
' into My.Settings and saves, while Cancel discards edits. Both passwords go through Crypto with
' Encrypt when saved and Decrypt when loaded, so the stored form and the displayed form differ.
Imports dorbenix.Framework.Windows.Forms

Public Class frmOptions

    Private Sub btnWatchFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim objFolderBrowse As New FolderBrowserDialog
        Dim ans As DialogResult

        With objFolderBrowse
            .Description = "Select Folder"
            .RootFolder = Environment.SpecialFolder.MyComputer
            ans = objFolderBrowse.ShowDialog

            If ans = Windows.Forms.DialogResult.OK Then
                txtWatchFolder.Text = objFolderBrowse.SelectedPath
            End If
        End With

    End Sub


    ''' <summary>
    ''' Only this handler persists anything, and it returns DialogResult.OK so a caller using
    ''' ShowDialog can tell that settings changed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        My.Settings.UseCameraSoftware = chkUseCameraSoftware.Checked
        My.Settings.FolderToWatch = txtWatchFolder.Text
        My.Settings.StartDelay = NumUpDownDelay.Value
        My.Settings.EmailDelay = NumUpDownDelayEmail.Value
        My.Settings.VideoFormat = cboVideoFormat.Text
        My.Settings.CaptureDevice = cboVideoDevice.Text
        My.Settings.SMTPServer = txtSMTPServer.Text
        My.Settings.SMTPUsername = txtSMTPUsername.Text
        ' Stored through Crypto with Encrypt. Load reverses it with Decrypt, so both calls must
        ' keep using the same eCryptType pairing or saved passwords will not round-trip.
        My.Settings.SMTPPassword = Crypto(txtSMTPPassword.Text, eCryptType.Encrypt)
        My.Settings.SMTPPort = txtSMTPPort.Text
        My.Settings.SMTPSSL = chkSMTPSSL.Checked
        My.Settings.SMTPSender = txtSMTPSender.Text
        My.Settings.EmailTo = txtEmailTo.Text
        My.Settings.AttachPicture = chkAttachPicture.Checked
        My.Settings.FTPAddress = txtFTPAddress.Text
        My.Settings.FTPUsername = txtFTPUsername.Text
        My.Settings.FTPPassword = Crypto(txtFTPPassword.Text, eCryptType.Encrypt)
        My.Settings.FTPPort = txtFTPPort.Text
        My.Settings.FTPFolder = txtFTPFolder.Text
        My.Settings.FTPUpload = chkFTPUpload.Checked
        My.Settings.FTPDeleteFile = chkFTPDeleteFile.Checked
        My.Settings.FTPPassive = chkFTPPassive.Checked
        My.Settings.FTPSSL = chkFTPSSL.Checked
        My.Settings.EnableStreaming = chkEnableStreaming.Checked
        My.Settings.StreamPort = txtStreamPort.Text
        ' Without Save the assignments above last only for the running session and are lost on
        ' restart.
        My.Settings.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    ''' <summary>
    ''' Cancel writes no settings, so any edits made in the dialog are simply dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmOptions_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Camera names must be in the combo before FindString below runs, or the saved device can
    ''' never be matched.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'GET VIDEO SOURCES FOR COMBO BOX
        ListVideoSources()

        '------------------------------
        'GENERAL PAGE
        '------------------------------
        'SET THE VALUES IN THE CONTROLS
        chkUseCameraSoftware.Checked = My.Settings.UseCameraSoftware
        txtWatchFolder.Text = My.Settings.FolderToWatch
        ' NumericUpDown.Value throws if the stored number is outside the control's Minimum and
        ' Maximum range.
        NumUpDownDelay.Value = My.Settings.StartDelay
        NumUpDownDelayEmail.Value = My.Settings.EmailDelay
        cboVideoFormat.SelectedText = My.Settings.VideoFormat
        ' FindString does a case-insensitive prefix match, so a saved "USB" selects an item "USB
        ' Camera". If nothing matches it returns -1, which clears the selection and leaves Text
        ' empty, triggering the fallback below.
        cboVideoDevice.SelectedIndex = cboVideoDevice.FindString(My.Settings.CaptureDevice)
        If cboVideoDevice.Text = "" Then
            ' Falls back to the first camera only when at least one was found. With no cameras the
            ' combo stays empty and OK saves an empty device name.
            If cboVideoDevice.Items.Count > 0 Then
                cboVideoDevice.SelectedIndex = 0
            End If
        End If

        '------------------------------
        'EMAIL PAGE
        '------------------------------
        txtSMTPServer.Text = My.Settings.SMTPServer
        txtSMTPUsername.Text = My.Settings.SMTPUsername
        txtSMTPPassword.Text = Crypto(My.Settings.SMTPPassword, eCryptType.Decrypt)
        txtSMTPPort.Text = My.Settings.SMTPPort
        ' An empty stored port is shown as 25. The LostFocus handler applies the same default
        ' after editing.
        If String.IsNullOrEmpty(txtSMTPPort.Text) Then
            txtSMTPPort.Text = "25"
        End If
        chkSMTPSSL.Checked = My.Settings.SMTPSSL
        txtSMTPSender.Text = My.Settings.SMTPSender
        txtEmailTo.Text = My.Settings.EmailTo
        chkAttachPicture.Checked = My.Settings.AttachPicture

        '------------------------------
        'FTP PAGE
        '------------------------------
        txtFTPAddress.Text = My.Settings.FTPAddress
        txtFTPUsername.Text = My.Settings.FTPUsername
        txtFTPPassword.Text = Crypto(My.Settings.FTPPassword, eCryptType.Decrypt)
        txtFTPPort.Text = My.Settings.FTPPort
        txtFTPFolder.Text = My.Settings.FTPFolder
        chkFTPUpload.Checked = My.Settings.FTPUpload
        chkFTPDeleteFile.Checked = My.Settings.FTPDeleteFile
        chkFTPPassive.Checked = My.Settings.FTPPassive
        chkFTPSSL.Checked = My.Settings.FTPSSL

        '------------------------------
        'STREAM PAGE
        '------------------------------
        chkEnableStreaming.Checked = My.Settings.EnableStreaming
        txtStreamPort.Text = My.Settings.StreamPort

    End Sub


    ''' <summary>
    ''' Refills 25 whenever the user leaves the field blank, so OK does not store an empty SMTP
    ''' port.
    ''' </summary>
    Private Sub txtSMTPPort_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMTPPort.LostFocus
        If String.IsNullOrEmpty(txtSMTPPort.Text) Then
            txtSMTPPort.Text = "25"
        End If
    End Sub

    Private Sub txtSMTPPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMTPPort.TextChanged

    End Sub

    ''' <summary>
    ''' With camera software in use, the video format choice is turned off. The event fires only
    ''' when Checked actually changes, including the assignment in Load.
    ''' </summary>
    Private Sub chkUseCameraSoftware_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCameraSoftware.CheckedChanged
        If chkUseCameraSoftware.Checked = True Then
            lblVideoFormat.Enabled = False
            cboVideoFormat.Enabled = False
        Else
            lblVideoFormat.Enabled = True
            cboVideoFormat.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Appends the items returned by ListCameras without clearing the combo first, so it relies on
    ''' being called once per dialog. Each item is displayed through its ToString.
    ''' </summary>
    Private Sub ListVideoSources()
        Dim devices As ArrayList
        Dim cam As New clsDirectShow
        Dim i As Integer

        'GET CAMERAS ATTACHED TO WORKSTATION
        devices = cam.ListCameras

        'LOOP THROUGH THE LIST AND ADD EACH CAMERA TO COMBO
        For i = 0 To devices.Count - 1
            cboVideoDevice.Items.Add(devices(i))
        Next i
    End Sub

    Private Sub btnVideoSrcSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideoSrcSettings.Click
        Dim cConfig As New frmCameraConfig
        ' Passes the selected index as text rather than the device name; this is "-1" when no
        ' camera is selected.
        cConfig.CaptureDevice = cboVideoDevice.SelectedIndex.ToString
        ' InitScreen runs before ShowDialog so the config form is set up for that device before it
        ' appears.
        cConfig.InitScreen()
        If cConfig.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'FORM IS CLOSED
        End If
        ' Forms shown with ShowDialog are not disposed on close, so this is done here explicitly.
        cConfig.Dispose()
        cConfig = Nothing
    End Sub

    ''' <summary>
    ''' This is the handler actually bound to the watch-folder button. Cancelling the dialog leaves
    ''' the current path unchanged.
    ''' </summary>
    Private Sub btnWatchFolder_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWatchFolder.Click
        Dim fDia As New FolderBrowserDialog
        With fDia
            .ShowNewFolderButton = True
            If fDia.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWatchFolder.Text = fDia.SelectedPath
            End If
        End With
        fDia.Dispose()
    End Sub


    ''' <summary>
    ''' Opens the download page in the default browser through the shell.
    ''' </summary>
    Private Sub lnkDownload_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDownload.LinkClicked
        Process.Start("http://www.vendor-site.example/Download.aspx")

    End Sub
End Class
