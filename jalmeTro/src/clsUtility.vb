Imports System.Text

Public Class clsUtility
    ''' <summary>
    ''' XORs the UTF-8 bytes of text with the key's bytes and writes them as hex digits, which
    ''' a form POST body carries as they are.
    ''' </summary>
    Public Shared Function SimpleEncrypt(ByVal text As String, ByVal key As String) As String
        Dim sb As New StringBuilder
        For Each b As Byte In KeyedXor(Encoding.UTF8.GetBytes(text), key)
            sb.Append(b.ToString("X2"))
        Next
        Return sb.ToString
    End Function

    Public Shared Function SimpleDecrypt(ByVal text As String, ByVal key As String) As String
        Dim data(text.Length \ 2 - 1) As Byte
        For i As Integer = 0 To data.Length - 1
            data(i) = Convert.ToByte(text.Substring(i * 2, 2), 16)
        Next
        Return Encoding.UTF8.GetString(KeyedXor(data, key))
    End Function

    Private Shared Function KeyedXor(ByVal data As Byte(), ByVal key As String) As Byte()
        Dim k As Byte() = Encoding.UTF8.GetBytes(key)
        For i As Integer = 0 To data.Length - 1
            data(i) = data(i) Xor k(i Mod k.Length)
        Next
        Return data
    End Function
End Class
