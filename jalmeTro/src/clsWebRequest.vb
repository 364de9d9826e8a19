Imports System.Net
Imports System.Text
Imports System.IO

Public Class clsWebRequest
    Private _URL As String
    Private _DataToPost As String
    Private _Response As String
    Private _ErrorDesc As String

    Public Sub New()

    End Sub
    Public Sub New(ByVal URL As String, _
                   ByVal DataToPost As String)
        _URL = URL
        _DataToPost = DataToPost
    End Sub

    Public Sub Post()
        ' Cleared before the Try so any failure leaves Response empty rather than holding the
        ' reply from an earlier call. ErrorDesc then tells a failure from an empty reply.
        _Response = String.Empty
        _ErrorDesc = String.Empty
        Try
            Dim req As WebRequest = WebRequest.Create(URL)
            req.Method = "POST"
            ' If DataToPost is Nothing, this throws, so the call ends with an empty Response.
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(_DataToPost)

            req.ContentType = "application/x-www-form-urlencoded"
            ' This is the byte count, not the character count: in UTF-8, "é" takes two bytes.
            req.ContentLength = byteArray.Length
            ' Using closes the streams and the response on the error path too.
            Using stream As Stream = req.GetRequestStream()
                stream.Write(byteArray, 0, byteArray.Length)
                stream.Close()
            End Using
            Using response As WebResponse = req.GetResponse()
                ' Only HTTP or HTTPS addresses pass this cast; any other scheme throws and ends with
                ' an empty Response.
                Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)
                Dim stream As Stream = response.GetResponseStream()
                Dim reader As New StreamReader(stream)
                Dim responseFromServer As String = reader.ReadToEnd()
                Console.WriteLine(responseFromServer)
                _Response = responseFromServer
                reader.Close()
                stream.Close()
                response.Close()
            End Using
        Catch ex As Exception
            _ErrorDesc = ex.Message
        End Try
    End Sub

    Public Property URL As String
        Get
            Return _URL
        End Get
        Set(ByVal value As String)
            _URL = value
        End Set
    End Property

    Public Property DataToPost As String
        Get
            Return _DataToPost
        End Get
        Set(ByVal value As String)
            _DataToPost = value
        End Set
    End Property

    Public ReadOnly Property Response As String
        Get
            Return _Response
        End Get
    End Property

    ''' <summary>Why the last Post failed, or empty when it got a reply.</summary>
    Public ReadOnly Property ErrorDesc As String
        Get
            Return _ErrorDesc
        End Get
    End Property


End Class
