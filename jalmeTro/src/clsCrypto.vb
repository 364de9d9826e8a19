Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Encrypts and decrypts Content with the Key string. The cipher text is Base64 of a random IV
''' followed by the Rijndael (AES) blocks.
''' </summary>
Public Class clsCrypto
    Public Enum Algorithm
        Rijndael
    End Enum

    Public Enum EncodingType
        BASE_64
    End Enum

    Public Property EncryptionAlgorithm As Algorithm = Algorithm.Rijndael
    Public Property Encoding As EncodingType = EncodingType.BASE_64
    Public Property Key As String = String.Empty
    Public Property Content As String = String.Empty

    Public Function EncryptString(ByVal s As String) As Boolean
        Try
            Using aes As Rijndael = CreateAlgorithm()
                aes.GenerateIV()
                Dim plain As Byte() = System.Text.Encoding.UTF8.GetBytes(s)
                Using ms As New MemoryStream
                    ms.Write(aes.IV, 0, aes.IV.Length)
                    Using cs As New CryptoStream(ms, aes.CreateEncryptor(), CryptoStreamMode.Write)
                        cs.Write(plain, 0, plain.Length)
                    End Using
                    Content = Convert.ToBase64String(ms.ToArray())
                End Using
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decrypts Content in place. Text that is not Base64 cipher text, or is too short to hold
    ''' the IV and a block, gives False and leaves Content as it was.
    ''' </summary>
    Public Function DecryptString() As Boolean
        Try
            Dim data As Byte() = Convert.FromBase64String(Content)
            Using aes As Rijndael = CreateAlgorithm()
                Dim iv(aes.BlockSize \ 8 - 1) As Byte
                If data.Length <= iv.Length Then Return False
                Array.Copy(data, iv, iv.Length)
                aes.IV = iv
                Using dec As ICryptoTransform = aes.CreateDecryptor()
                    Dim plain As Byte() = dec.TransformFinalBlock(data, iv.Length, data.Length - iv.Length)
                    Content = System.Text.Encoding.UTF8.GetString(plain)
                End Using
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function CreateAlgorithm() As Rijndael
        Dim aes As Rijndael = Rijndael.Create()
        Using sha As SHA256 = SHA256.Create()
            aes.Key = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(Key))
        End Using
        Return aes
    End Function
End Class
