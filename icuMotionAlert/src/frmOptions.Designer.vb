<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnVideoSrcSettings = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboVideoDevice = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnWatchFolder = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWatchFolder = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblVideoFormat = New System.Windows.Forms.Label()
        Me.cboVideoFormat = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NumUpDownDelayEmail = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkUseCameraSoftware = New System.Windows.Forms.CheckBox()
        Me.NumUpDownDelay = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkAttachPicture = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmailTo = New System.Windows.Forms.TextBox()
        Me.txtSMTPSender = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSMTPPort = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSMTPUsername = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSMTPServer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkFTPSSL = New System.Windows.Forms.CheckBox()
        Me.chkFTPPassive = New System.Windows.Forms.CheckBox()
        Me.chkFTPDeleteFile = New System.Windows.Forms.CheckBox()
        Me.chkFTPUpload = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFTPFolder = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtFTPPort = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFTPPassword = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFTPUsername = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFTPAddress = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lnkDownload = New System.Windows.Forms.LinkLabel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkEnableStreaming = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtStreamPort = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.hlpPrvOptions = New System.Windows.Forms.HelpProvider()
        Me.chkSMTPSSL = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumUpDownDelayEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(1, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(420, 433)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnVideoSrcSettings)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.cboVideoDevice)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.btnWatchFolder)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtWatchFolder)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.lblVideoFormat)
        Me.TabPage1.Controls.Add(Me.cboVideoFormat)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.NumUpDownDelayEmail)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.chkUseCameraSoftware)
        Me.TabPage1.Controls.Add(Me.NumUpDownDelay)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(412, 407)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnVideoSrcSettings
        '
        Me.btnVideoSrcSettings.Location = New System.Drawing.Point(280, 168)
        Me.btnVideoSrcSettings.Name = "btnVideoSrcSettings"
        Me.btnVideoSrcSettings.Size = New System.Drawing.Size(120, 24)
        Me.btnVideoSrcSettings.TabIndex = 34
        Me.btnVideoSrcSettings.Text = "Video Source Settings"
        Me.btnVideoSrcSettings.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(21, 144)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(84, 13)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "Capture Device:"
        '
        'cboVideoDevice
        '
        Me.cboVideoDevice.FormattingEnabled = True
        Me.hlpPrvOptions.SetHelpString(Me.cboVideoDevice, "Select your webcam device you want to use")
        Me.cboVideoDevice.Location = New System.Drawing.Point(106, 141)
        Me.cboVideoDevice.Name = "cboVideoDevice"
        Me.hlpPrvOptions.SetShowHelp(Me.cboVideoDevice, True)
        Me.cboVideoDevice.Size = New System.Drawing.Size(294, 21)
        Me.cboVideoDevice.TabIndex = 32
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 266)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 15)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Misc Settings"
        '
        'btnWatchFolder
        '
        Me.btnWatchFolder.Location = New System.Drawing.Point(374, 198)
        Me.btnWatchFolder.Name = "btnWatchFolder"
        Me.btnWatchFolder.Size = New System.Drawing.Size(26, 20)
        Me.btnWatchFolder.TabIndex = 30
        Me.btnWatchFolder.Text = "..."
        Me.btnWatchFolder.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Folder To Watch:"
        '
        'txtWatchFolder
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtWatchFolder, "Folder to watch for new activity")
        Me.txtWatchFolder.Location = New System.Drawing.Point(106, 199)
        Me.txtWatchFolder.Name = "txtWatchFolder"
        Me.hlpPrvOptions.SetShowHelp(Me.txtWatchFolder, True)
        Me.txtWatchFolder.Size = New System.Drawing.Size(266, 20)
        Me.txtWatchFolder.TabIndex = 28
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(48, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(320, 36)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "If you choose to use the software that came with your camera " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "then make sur" & _
            "e the <Folder To Watch> option here is the same" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "location as where your" & _
            " webcam saves the videos."
        '
        'lblVideoFormat
        '
        Me.lblVideoFormat.AutoSize = True
        Me.lblVideoFormat.Location = New System.Drawing.Point(33, 228)
        Me.lblVideoFormat.Name = "lblVideoFormat"
        Me.lblVideoFormat.Size = New System.Drawing.Size(72, 13)
        Me.lblVideoFormat.TabIndex = 26
        Me.lblVideoFormat.Text = "Video Format:"
        '
        'cboVideoFormat
        '
        Me.cboVideoFormat.FormattingEnabled = True
        Me.hlpPrvOptions.SetHelpString(Me.cboVideoFormat, "Here is where you can select in which format you want your video to be created in" & _
                ".")
        Me.cboVideoFormat.Items.AddRange(New Object() {"avi", "wmv", "mpg"})
        Me.cboVideoFormat.Location = New System.Drawing.Point(106, 225)
        Me.cboVideoFormat.Name = "cboVideoFormat"
        Me.hlpPrvOptions.SetShowHelp(Me.cboVideoFormat, True)
        Me.cboVideoFormat.Size = New System.Drawing.Size(63, 21)
        Me.cboVideoFormat.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(7, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 15)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Video Settings"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(293, 315)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "(Seconds)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(293, 289)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "(Minutes)"
        '
        'NumUpDownDelayEmail
        '
        Me.hlpPrvOptions.SetHelpString(Me.NumUpDownDelayEmail, "Once an alert is sent the next alert will not be sent until the time lapse expire" & _
                "s")
        Me.NumUpDownDelayEmail.Location = New System.Drawing.Point(251, 287)
        Me.NumUpDownDelayEmail.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumUpDownDelayEmail.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumUpDownDelayEmail.Name = "NumUpDownDelayEmail"
        Me.hlpPrvOptions.SetShowHelp(Me.NumUpDownDelayEmail, True)
        Me.NumUpDownDelayEmail.Size = New System.Drawing.Size(39, 20)
        Me.NumUpDownDelayEmail.TabIndex = 21
        Me.NumUpDownDelayEmail.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(40, 289)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(206, 13)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Minimum Amount of Time Between Emails:"
        '
        'chkUseCameraSoftware
        '
        Me.chkUseCameraSoftware.AutoSize = True
        Me.hlpPrvOptions.SetHelpString(Me.chkUseCameraSoftware, "Use this option if you want to use your webcams built in motion detection.")
        Me.chkUseCameraSoftware.Location = New System.Drawing.Point(27, 16)
        Me.chkUseCameraSoftware.Name = "chkUseCameraSoftware"
        Me.hlpPrvOptions.SetShowHelp(Me.chkUseCameraSoftware, True)
        Me.chkUseCameraSoftware.Size = New System.Drawing.Size(283, 17)
        Me.chkUseCameraSoftware.TabIndex = 16
        Me.chkUseCameraSoftware.Text = "Use Your Webcams built in Motion Detection Software"
        Me.chkUseCameraSoftware.UseVisualStyleBackColor = True
        '
        'NumUpDownDelay
        '
        Me.hlpPrvOptions.SetHelpString(Me.NumUpDownDelay, "Once you tell the application to Start Watching, you can delay the time until it b" & _
                "egins.  This will allow you enough time to get away from the camera.")
        Me.NumUpDownDelay.Location = New System.Drawing.Point(251, 313)
        Me.NumUpDownDelay.Name = "NumUpDownDelay"
        Me.hlpPrvOptions.SetShowHelp(Me.NumUpDownDelay, True)
        Me.NumUpDownDelay.Size = New System.Drawing.Size(39, 20)
        Me.NumUpDownDelay.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(190, 315)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Start Delay:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkSMTPSSL)
        Me.TabPage2.Controls.Add(Me.chkAttachPicture)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtEmailTo)
        Me.TabPage2.Controls.Add(Me.txtSMTPSender)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.txtSMTPPort)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtSMTPPassword)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtSMTPUsername)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtSMTPServer)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(412, 407)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "E-Mail"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkAttachPicture
        '
        Me.chkAttachPicture.AutoSize = True
        Me.hlpPrvOptions.SetHelpString(Me.chkAttachPicture, "If you want a picture sent with your alert then check this option.")
        Me.chkAttachPicture.Location = New System.Drawing.Point(56, 340)
        Me.chkAttachPicture.Name = "chkAttachPicture"
        Me.hlpPrvOptions.SetShowHelp(Me.chkAttachPicture, True)
        Me.chkAttachPicture.Size = New System.Drawing.Size(231, 17)
        Me.chkAttachPicture.TabIndex = 21
        Me.chkAttachPicture.Text = "Include a Picture Attachment with the Email"
        Me.chkAttachPicture.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(21, 315)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(134, 15)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Misc Email Settings"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(21, 216)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(242, 15)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Sender and Recipient Email Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(52, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Email Alert To:"
        '
        'txtEmailTo
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtEmailTo, "Send alert to this email address")
        Me.txtEmailTo.Location = New System.Drawing.Point(133, 269)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.hlpPrvOptions.SetShowHelp(Me.txtEmailTo, True)
        Me.txtEmailTo.Size = New System.Drawing.Size(169, 20)
        Me.txtEmailTo.TabIndex = 15
        '
        'txtSMTPSender
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtSMTPSender, "When sending an email, this field will show who the sender is.")
        Me.txtSMTPSender.Location = New System.Drawing.Point(133, 243)
        Me.txtSMTPSender.Name = "txtSMTPSender"
        Me.hlpPrvOptions.SetShowHelp(Me.txtSMTPSender, True)
        Me.txtSMTPSender.Size = New System.Drawing.Size(169, 20)
        Me.txtSMTPSender.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 246)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 13)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Sender Email Address:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(49, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(288, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Use Email to send Alerts to your device like phone or pager."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 15)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "SMTP Settings"
        '
        'txtSMTPPort
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtSMTPPort, "SMTP port to use.  Default is port 25.")
        Me.txtSMTPPort.Location = New System.Drawing.Point(84, 176)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.hlpPrvOptions.SetShowHelp(Me.txtSMTPPort, True)
        Me.txtSMTPPort.Size = New System.Drawing.Size(37, 20)
        Me.txtSMTPPort.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(49, 179)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Port:"
        '
        'txtSMTPPassword
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtSMTPPassword, "Enter password if authentication is needed to log into the SMTP Server")
        Me.txtSMTPPassword.Location = New System.Drawing.Point(84, 150)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.hlpPrvOptions.SetShowHelp(Me.txtSMTPPassword, True)
        Me.txtSMTPPassword.Size = New System.Drawing.Size(169, 20)
        Me.txtSMTPPassword.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Password:"
        '
        'txtSMTPUsername
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtSMTPUsername, "Enter username if authentication is needed to log into the SMTP Server")
        Me.txtSMTPUsername.Location = New System.Drawing.Point(84, 124)
        Me.txtSMTPUsername.Name = "txtSMTPUsername"
        Me.hlpPrvOptions.SetShowHelp(Me.txtSMTPUsername, True)
        Me.txtSMTPUsername.Size = New System.Drawing.Size(169, 20)
        Me.txtSMTPUsername.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "UserName:"
        '
        'txtSMTPServer
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtSMTPServer, "Enter your mail SMTP Server.")
        Me.txtSMTPServer.Location = New System.Drawing.Point(84, 98)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.hlpPrvOptions.SetShowHelp(Me.txtSMTPServer, True)
        Me.txtSMTPServer.Size = New System.Drawing.Size(169, 20)
        Me.txtSMTPServer.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "SMTP Server:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkFTPSSL)
        Me.TabPage3.Controls.Add(Me.chkFTPPassive)
        Me.TabPage3.Controls.Add(Me.chkFTPDeleteFile)
        Me.TabPage3.Controls.Add(Me.chkFTPUpload)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtFTPFolder)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.txtFTPPort)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtFTPPassword)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.txtFTPUsername)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.txtFTPAddress)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(412, 407)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "FTP"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkFTPSSL
        '
        Me.chkFTPSSL.AutoSize = True
        Me.chkFTPSSL.Location = New System.Drawing.Point(172, 173)
        Me.chkFTPSSL.Name = "chkFTPSSL"
        Me.chkFTPSSL.Size = New System.Drawing.Size(82, 17)
        Me.chkFTPSSL.TabIndex = 18
        Me.chkFTPSSL.Text = "Enable SSL"
        Me.chkFTPSSL.UseVisualStyleBackColor = True
        '
        'chkFTPPassive
        '
        Me.chkFTPPassive.AutoSize = True
        Me.hlpPrvOptions.SetHelpString(Me.chkFTPPassive, "Use Passive Transfer")
        Me.chkFTPPassive.Location = New System.Drawing.Point(172, 154)
        Me.chkFTPPassive.Name = "chkFTPPassive"
        Me.hlpPrvOptions.SetShowHelp(Me.chkFTPPassive, True)
        Me.chkFTPPassive.Size = New System.Drawing.Size(85, 17)
        Me.chkFTPPassive.TabIndex = 17
        Me.chkFTPPassive.Text = "Use Passive"
        Me.chkFTPPassive.UseVisualStyleBackColor = True
        '
        'chkFTPDeleteFile
        '
        Me.chkFTPDeleteFile.AutoSize = True
        Me.chkFTPDeleteFile.Location = New System.Drawing.Point(21, 307)
        Me.chkFTPDeleteFile.Name = "chkFTPDeleteFile"
        Me.chkFTPDeleteFile.Size = New System.Drawing.Size(188, 17)
        Me.chkFTPDeleteFile.TabIndex = 16
        Me.chkFTPDeleteFile.Text = "After uploading, delete file from PC"
        Me.chkFTPDeleteFile.UseVisualStyleBackColor = True
        '
        'chkFTPUpload
        '
        Me.chkFTPUpload.AutoSize = True
        Me.chkFTPUpload.Location = New System.Drawing.Point(21, 284)
        Me.chkFTPUpload.Name = "chkFTPUpload"
        Me.chkFTPUpload.Size = New System.Drawing.Size(253, 17)
        Me.chkFTPUpload.TabIndex = 15
        Me.chkFTPUpload.Text = "Enable Automatic Upload when Alert is triggered"
        Me.chkFTPUpload.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 257)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 15)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Upload Behavior"
        '
        'txtFTPFolder
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtFTPFolder, "Enter the location where you want the video to be uploaded to on the FTP Server.")
        Me.txtFTPFolder.Location = New System.Drawing.Point(95, 207)
        Me.txtFTPFolder.Name = "txtFTPFolder"
        Me.hlpPrvOptions.SetShowHelp(Me.txtFTPFolder, True)
        Me.txtFTPFolder.Size = New System.Drawing.Size(169, 20)
        Me.txtFTPFolder.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 210)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Upload Location:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 15)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "FTP Folder"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 15)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "FTP Server Settings"
        '
        'txtFTPPort
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtFTPPort, "FTP Port to use.  21 is the default.")
        Me.txtFTPPort.Location = New System.Drawing.Point(95, 152)
        Me.txtFTPPort.Name = "txtFTPPort"
        Me.hlpPrvOptions.SetShowHelp(Me.txtFTPPort, True)
        Me.txtFTPPort.Size = New System.Drawing.Size(42, 20)
        Me.txtFTPPort.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(60, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Port:"
        '
        'txtFTPPassword
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtFTPPassword, "FTP Password")
        Me.txtFTPPassword.Location = New System.Drawing.Point(95, 126)
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.hlpPrvOptions.SetShowHelp(Me.txtFTPPassword, True)
        Me.txtFTPPassword.Size = New System.Drawing.Size(169, 20)
        Me.txtFTPPassword.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(33, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Password:"
        '
        'txtFTPUsername
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtFTPUsername, "FTP Username")
        Me.txtFTPUsername.Location = New System.Drawing.Point(95, 100)
        Me.txtFTPUsername.Name = "txtFTPUsername"
        Me.hlpPrvOptions.SetShowHelp(Me.txtFTPUsername, True)
        Me.txtFTPUsername.Size = New System.Drawing.Size(169, 20)
        Me.txtFTPUsername.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(31, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Username:"
        '
        'txtFTPAddress
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtFTPAddress, "FTP Host Address")
        Me.txtFTPAddress.Location = New System.Drawing.Point(95, 74)
        Me.txtFTPAddress.Name = "txtFTPAddress"
        Me.hlpPrvOptions.SetShowHelp(Me.txtFTPAddress, True)
        Me.txtFTPAddress.Size = New System.Drawing.Size(169, 20)
        Me.txtFTPAddress.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "FTP Address:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(33, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(231, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Use FTP to transfer video or photos to a server."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.lnkDownload)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.chkEnableStreaming)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.txtStreamPort)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(412, 407)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Streaming"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(23, 148)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(353, 13)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "The remote client (icuStreamClient) can be downloaded via the link below"
        '
        'lnkDownload
        '
        Me.lnkDownload.AutoSize = True
        Me.lnkDownload.Location = New System.Drawing.Point(129, 175)
        Me.lnkDownload.Name = "lnkDownload"
        Me.lnkDownload.Size = New System.Drawing.Size(131, 13)
        Me.lnkDownload.TabIndex = 16
        Me.lnkDownload.TabStop = True
        Me.lnkDownload.Text = "Download icuStreamClient"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(23, 40)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 15)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "Streaming Options"
        '
        'chkEnableStreaming
        '
        Me.chkEnableStreaming.AutoSize = True
        Me.hlpPrvOptions.SetHelpString(Me.chkEnableStreaming, "Turn this option on if you would like to be able to view your webcam from a remot" & _
                "e location.")
        Me.chkEnableStreaming.Location = New System.Drawing.Point(47, 68)
        Me.chkEnableStreaming.Name = "chkEnableStreaming"
        Me.hlpPrvOptions.SetShowHelp(Me.chkEnableStreaming, True)
        Me.chkEnableStreaming.Size = New System.Drawing.Size(201, 17)
        Me.chkEnableStreaming.TabIndex = 2
        Me.chkEnableStreaming.Text = "Enable Streaming from Remote Client"
        Me.chkEnableStreaming.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(48, 94)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Listen Port:"
        '
        'txtStreamPort
        '
        Me.hlpPrvOptions.SetHelpString(Me.txtStreamPort, "tcp Listening port for incoming connections")
        Me.txtStreamPort.Location = New System.Drawing.Point(114, 91)
        Me.txtStreamPort.Name = "txtStreamPort"
        Me.hlpPrvOptions.SetShowHelp(Me.txtStreamPort, True)
        Me.txtStreamPort.Size = New System.Drawing.Size(100, 20)
        Me.txtStreamPort.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(267, 471)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(90, 471)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'hlpPrvOptions
        '
        Me.hlpPrvOptions.HelpNamespace = "http://www.vendor-site.example/Help/Help_Options.aspx"
        '
        'chkSMTPSSL
        '
        Me.chkSMTPSSL.AutoSize = True
        Me.hlpPrvOptions.SetHelpString(Me.chkSMTPSSL, "Uses Secure Socket Layer to encrypt the connection")
        Me.chkSMTPSSL.Location = New System.Drawing.Point(152, 179)
        Me.chkSMTPSSL.Name = "chkSMTPSSL"
        Me.hlpPrvOptions.SetShowHelp(Me.chkSMTPSSL, True)
        Me.chkSMTPSSL.Size = New System.Drawing.Size(82, 17)
        Me.chkSMTPSSL.TabIndex = 22
        Me.chkSMTPSSL.Text = "Enable SSL"
        Me.chkSMTPSSL.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 506)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.hlpPrvOptions.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumUpDownDelayEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumUpDownDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents hlpPrvOptions As System.Windows.Forms.HelpProvider
    Friend WithEvents NumUpDownDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtFTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFTPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFTPFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkFTPDeleteFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkFTPUpload As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkFTPPassive As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmailTo As System.Windows.Forms.TextBox
    Friend WithEvents txtSMTPSender As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkUseCameraSoftware As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttachPicture As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NumUpDownDelayEmail As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVideoFormat As System.Windows.Forms.Label
    Friend WithEvents cboVideoFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnWatchFolder As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWatchFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboVideoDevice As System.Windows.Forms.ComboBox
    Friend WithEvents btnVideoSrcSettings As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtStreamPort As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkEnableStreaming As System.Windows.Forms.CheckBox
    Friend WithEvents chkFTPSSL As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lnkDownload As System.Windows.Forms.LinkLabel
    Friend WithEvents chkSMTPSSL As System.Windows.Forms.CheckBox
End Class
