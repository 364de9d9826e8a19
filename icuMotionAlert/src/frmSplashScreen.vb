Public NotInheritable Class frmSplashScreen

    ' Create a delegate method to 
    ' call from diffrent threads 
    Public Delegate Sub UpdateStatusLabel(ByVal text As String)

    Dim bFirstActivated As Boolean = True

    Private Sub frmSplashScreen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the dialog text at runtime according to the application's assembly information.  

        'Application title
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name, without the extension
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Version.Text = System.String.Format("Version {0}", My.Application.Info.Version.ToString())

        Copyright.Text = My.Application.Info.Copyright

        ' Clear the designer placeholder until the first status update.
        lblStatus.Text = ""
    End Sub
    ''' <summary>
    ''' Update the Progress status into the status label
    ''' </summary>
    Public Sub UpdateLabelText1(ByVal text As String)
        lblStatus.Text = text
        ' Repaint at once so the new text appears even while the UI thread is busy with startup
        ' work.
        lblStatus.Refresh()
    End Sub

End Class
