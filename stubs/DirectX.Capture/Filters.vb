' Stand-in for the capture library's device lists; there is no camera driver here. Each subfolder
' of the folder named by the environment variable CAMERA_FRAMES is one camera, and its image files
' are the frames it sends.
Imports System.Collections.ObjectModel
Imports System.IO

Public Class Filter
    Public ReadOnly Property Name As String
    ''' <summary>The camera's folder of frames; empty for the other devices.</summary>
    Friend ReadOnly Property Folder As String

    Friend Sub New(ByVal name As String, Optional ByVal folder As String = "")
        Me.Name = name
        Me.Folder = folder
    End Sub
End Class

Public Class Filters
    Public ReadOnly VideoInputDevices As New ReadOnlyCollection(Of Filter)(FindCameras())
    Public ReadOnly AudioInputDevices As New ReadOnlyCollection(Of Filter)({New Filter("Microphone")})
    Public ReadOnly VideoCompressors As New ReadOnlyCollection(Of Filter)(
        {New Filter("MJPEG Compressor"), New Filter("MPEG-4 Compressor"), New Filter("DV Video Encoder")})

    Private Shared Function FindCameras() As List(Of Filter)
        Dim root As String = Environment.GetEnvironmentVariable("CAMERA_FRAMES")
        Dim cameras As New List(Of Filter)
        If String.IsNullOrEmpty(root) OrElse Not Directory.Exists(root) Then Return cameras
        Dim folders As String() = Directory.GetDirectories(root)
        Array.Sort(folders, StringComparer.Ordinal)
        For Each folder As String In folders
            cameras.Add(New Filter(Path.GetFileName(folder), folder))
        Next
        Return cameras
    End Function
End Class
