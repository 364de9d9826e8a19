Imports System.Net.NetworkInformation

''' <summary>
''' Pings each host in turn and keeps the first reply that succeeds, or the last failure.
''' </summary>
Public Class clsPingServer
    Public Enum syncType
        synchronously
    End Enum

    Private _Status As IPStatus = IPStatus.Unknown
    Private _IPAddress As String = String.Empty
    Private _ErrorDesc As String = String.Empty

    ''' <summary>
    ''' Tries the hosts in array order, each with a 3000 ms timeout. Every host overwrites the
    ''' fields, so afterwards they describe the first host that answered, or else the last host
    ''' tried.
    ''' </summary>
    Public Sub Main(ByVal hosts() As String, ByVal mode As syncType)
        For Each host As String In hosts
            Try
                Using p As New Ping
                    Dim reply As PingReply = p.Send(host, 3000)
                    _Status = reply.Status
                    If reply.Status = IPStatus.Success Then
                        ' Clearing ErrorDesc here drops any failure text left by earlier hosts, so
                        ' a success reports an empty ErrorDesc.
                        _IPAddress = reply.Address.ToString : _ErrorDesc = String.Empty
                        Exit For
                    End If
                    _ErrorDesc = "No reply from " & host
                End Using
            Catch ex As Exception
                _Status = IPStatus.Unknown
                ' Uses the inner exception's message when the thrown exception wraps one, since
                ' that holds the underlying cause. The loop then moves on to the next host.
                _ErrorDesc = If(ex.InnerException Is Nothing, ex.Message, ex.InnerException.Message)
            End Try
        Next
    End Sub

    Public ReadOnly Property Status As IPStatus
        Get
            Return _Status
        End Get
    End Property

    Public ReadOnly Property IPAddress As String
        Get
            Return _IPAddress
        End Get
    End Property

    Public ReadOnly Property ErrorDesc As String
        Get
            Return _ErrorDesc
        End Get
    End Property
End Class
