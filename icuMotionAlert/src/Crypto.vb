Namespace Global.dorbenix.Framework.Windows.Forms

    Public Enum eCryptType
        Encrypt
        Decrypt
    End Enum

    ''' <summary>Reversible encryption of saved settings, such as passwords, through jalmeTro.clsCrypto.</summary>
    Public Module modCrypto
        Private Const SETTINGS_KEY As String = "SETTINGS_KEY_PLACEHOLDER"

        ''' <summary>Text that cannot be decrypted, such as "" on a first run, gives "".</summary>
        Public Function Crypto(ByVal sText As String, ByVal eType As eCryptType) As String
            Dim oc As New jalmeTro.clsCrypto With {.Key = SETTINGS_KEY, .Content = sText}
            If eType = eCryptType.Encrypt Then
                If oc.EncryptString(sText) Then Return oc.Content
            ElseIf oc.DecryptString() Then
                Return oc.Content
            End If
            Return String.Empty
        End Function
    End Module
End Namespace
