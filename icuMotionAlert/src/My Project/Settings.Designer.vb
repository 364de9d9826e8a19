Namespace My

    ''' <summary>The user's settings, saved by frmOptions and frmCameraConfig.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings), MySettings)

        ''' <summary>
        ''' Saves each loaded setting with its value, those of the other dialog too: under Mono, a
        ''' String setting still at its default and not assigned in this run is otherwise saved empty.
        ''' </summary>
        Public Overrides Sub Save()
            For Each value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property UseCameraSoftware() As Boolean
            Get
                Return CType(Me("UseCameraSoftware"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseCameraSoftware") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FolderToWatch() As String
            Get
                Return CType(Me("FolderToWatch"), String)
            End Get
            Set(ByVal value As String)
                Me("FolderToWatch") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StartDelay() As Decimal
            Get
                Return CType(Me("StartDelay"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("StartDelay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property EmailDelay() As Decimal
            Get
                Return CType(Me("EmailDelay"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("EmailDelay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("avi")>
        Public Property VideoFormat() As String
            Get
                Return CType(Me("VideoFormat"), String)
            End Get
            Set(ByVal value As String)
                Me("VideoFormat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CaptureDevice() As String
            Get
                Return CType(Me("CaptureDevice"), String)
            End Get
            Set(ByVal value As String)
                Me("CaptureDevice") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SMTPServer() As String
            Get
                Return CType(Me("SMTPServer"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SMTPUsername() As String
            Get
                Return CType(Me("SMTPUsername"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPUsername") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SMTPPassword() As String
            Get
                Return CType(Me("SMTPPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SMTPPort() As String
            Get
                Return CType(Me("SMTPPort"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SMTPSSL() As Boolean
            Get
                Return CType(Me("SMTPSSL"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SMTPSSL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SMTPSender() As String
            Get
                Return CType(Me("SMTPSender"), String)
            End Get
            Set(ByVal value As String)
                Me("SMTPSender") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property EmailTo() As String
            Get
                Return CType(Me("EmailTo"), String)
            End Get
            Set(ByVal value As String)
                Me("EmailTo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AttachPicture() As Boolean
            Get
                Return CType(Me("AttachPicture"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AttachPicture") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPAddress() As String
            Get
                Return CType(Me("FTPAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPUsername() As String
            Get
                Return CType(Me("FTPUsername"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPUsername") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPPassword() As String
            Get
                Return CType(Me("FTPPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPPort() As String
            Get
                Return CType(Me("FTPPort"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPFolder() As String
            Get
                Return CType(Me("FTPFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FTPUpload() As Boolean
            Get
                Return CType(Me("FTPUpload"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTPUpload") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FTPDeleteFile() As Boolean
            Get
                Return CType(Me("FTPDeleteFile"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTPDeleteFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FTPPassive() As Boolean
            Get
                Return CType(Me("FTPPassive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTPPassive") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FTPSSL() As Boolean
            Get
                Return CType(Me("FTPSSL"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTPSSL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EnableStreaming() As Boolean
            Get
                Return CType(Me("EnableStreaming"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("EnableStreaming") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property StreamPort() As String
            Get
                Return CType(Me("StreamPort"), String)
            End Get
            Set(ByVal value As String)
                Me("StreamPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("15 fps")>
        Public Property FramesPerSecond() As String
            Get
                Return CType(Me("FramesPerSecond"), String)
            End Get
            Set(ByVal value As String)
                Me("FramesPerSecond") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("320x240")>
        Public Property ImageSize() As String
            Get
                Return CType(Me("ImageSize"), String)
            End Get
            Set(ByVal value As String)
                Me("ImageSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Without Compression")>
        Public Property Compression() As String
            Get
                Return CType(Me("Compression"), String)
            End Get
            Set(ByVal value As String)
                Me("Compression") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.icuMotionAlert.My.MySettings
            Get
                Return Global.icuMotionAlert.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
