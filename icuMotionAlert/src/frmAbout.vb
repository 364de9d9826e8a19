' Fills the About dialog when it loads: the window title, labels and description come from the
' assembly's application info, and the description is then extended with the customer ID and
' registration code read from a clsRegister object. The OK button just closes the form.
Imports jalmeTro

Public NotInheritable Class frmAbout

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' When the assembly has no Title attribute, the assembly name is used instead, with any
        ' trailing extension stripped.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
        'add registration info
        Dim oReg As New clsRegister("icuMotionAlert", "REGISTRATION_KEY", "DorbeNix", "http://www.motionalert.example", 15)
        ' The registration lines are appended after the description with a blank line between, so
        ' the description must already be set here.
        Me.TextBoxDescription.Text += vbCrLf & vbCrLf
        Me.TextBoxDescription.Text += "Registration Info:"
        Me.TextBoxDescription.Text += vbCrLf
        Me.TextBoxDescription.Text += "CustID=" & oReg.CustID
        Me.TextBoxDescription.Text += vbCrLf
        Me.TextBoxDescription.Text += "RegCode=" & oReg.RegCode
        oReg = Nothing
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
