''' <summary>
''' Sends the registration details to the server at IPAddress and takes back a customer ID and
''' registration code. The caller sets IPAddress and TrialDays first. The click URL-encodes the
''' fields, scrambles the body with clsUtility.SimpleEncrypt, posts it through clsWebRequest and
''' unscrambles the reply with the same key. A grant fills CustID and RegCode and sets DialogResult
''' to OK.
''' </summary>
Public Class frmRegistration

    Public Property IPAddress As String = String.Empty
    Public Property TrialDays As String = String.Empty
    Public Property CustID As String = String.Empty
    Public Property RegCode As String = String.Empty

    ''' <summary>
    ''' Posts the filled fields to the registration server. A reply of "0:CustID:RegCode" grants
    ''' and closes the form with OK; any other reply is "code:text" and its text is shown.
    ''' </summary>
    Private Sub btnSendRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendRegistration.Click
        Dim sData As String = "TrialDays=" & Uri.EscapeDataString(TrialDays)
        For Each t As TextBox In New TextBox() {txtFirstName, txtLastName, txtCompany, txtAddress1, txtAddress2, txtCity, txtState, txtZip, txtPhone, txtEmail}
            ' The field name is the control name minus its three-letter prefix (txtCity posts
            ' City), so renaming a box renames the posted field.
            sData &= "&" & t.Name.Substring(3) & "=" & Uri.EscapeDataString(t.Text)
        Next

        Dim objWebRequest As New clsWebRequest("http://" & IPAddress & "/REGISTER.VAL", clsUtility.SimpleEncrypt(sData, "SHARED_KEY_PLACEHOLDER"))
        objWebRequest.Post()
        If objWebRequest.Response.Length = 0 Then
            txtMessage.Text = "The registration server could not be reached. Please try again later."
            Exit Sub
        End If

        Dim sRet As String = clsUtility.SimpleDecrypt(objWebRequest.Response, "SHARED_KEY_PLACEHOLDER")
        Dim sRetArr() As String = sRet.Split(":"c)
        If sRetArr(0) = "0" AndAlso sRetArr.Length > 2 Then
            CustID = sRetArr(1) : RegCode = sRetArr(2)
            txtCustID.Text = CustID : txtRegNo.Text = RegCode
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            ' Shows the text after the first colon, or the whole reply if it has no colon, because
            ' IndexOf gives -1. Each | becomes a line break.
            txtMessage.Text = sRet.Substring(sRet.IndexOf(":"c) + 1).Replace("|", vbCrLf)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(CStr(e.Link.LinkData))
    End Sub
End Class
