' Stand-in for the capture library's capture graph and for the camera behind it: no device is
' driven. The frames are the image files in the camera's folder, taken in name order, round and
' round. Recording hands them to ffmpeg, which writes the video file.
Imports System.Collections.ObjectModel
Imports System.Drawing.Imaging
Imports System.IO

Public Class Capture
    Private Shared ReadOnly ImageExtensions As String() = {".bmp", ".gif", ".jpeg", ".jpg", ".png"}
    Private ReadOnly _frames As String()
    Private _next As Integer
    Private _recorder As Process

    Public Property PreviewWindow As Control
    Public Property FrameSize As Size = New Size(320, 240)
    Public Property FrameRate As Double = 15
    Public Property Filename As String = String.Empty
    Public ReadOnly Property PropertyPages As New ReadOnlyCollection(Of PropertyPage)(
        {New PropertyPage("Video Capture Device"), New PropertyPage("Video Capture Pin")})

    Public Event FrameCaptureComplete(ByVal Frame As PictureBox)

    Public Sub New(ByVal videoDevice As Filter, ByVal audioDevice As Filter)
        _frames = Directory.GetFiles(videoDevice.Folder).
            Where(Function(f) ImageExtensions.Contains(Path.GetExtension(f).ToLowerInvariant())).
            OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Sub

    ''' <summary>Nothing to build: CaptureFrame shows each frame in PreviewWindow.</summary>
    Public Sub RenderPreview()
    End Sub

    ''' <summary>Records every frame taken from now on to Filename, at FrameRate.</summary>
    Public Sub Start()
        Dim rate As String = FrameRate.ToString(Globalization.CultureInfo.InvariantCulture)
        _recorder = Process.Start(New ProcessStartInfo("ffmpeg",
            String.Format("-loglevel error -y -f image2pipe -framerate {0} -i - ""{1}""", rate, Filename)) With
            {.UseShellExecute = False, .RedirectStandardInput = True})
    End Sub

    ''' <summary>Ends the recording, if one runs, and returns once the file is complete.</summary>
    Public Sub [Stop]()
        If _recorder Is Nothing Then Return
        _recorder.StandardInput.Close()
        _recorder.WaitForExit()
        _recorder.Dispose()
        _recorder = Nothing
    End Sub

    Public Sub CaptureFrame()
        Dim box As PictureBox = CType(PreviewWindow, PictureBox)
        Dim frame As Bitmap
        Using source As Image = Image.FromFile(_frames(_next))
            frame = New Bitmap(source, FrameSize)
        End Using
        _next = (_next + 1) Mod _frames.Length
        If _recorder IsNot Nothing Then frame.Save(_recorder.StandardInput.BaseStream, ImageFormat.Png)
        Dim shown As Image = box.Image
        box.Image = frame
        If shown IsNot Nothing Then shown.Dispose()
        RaiseEvent FrameCaptureComplete(box)
    End Sub
End Class

Public Class PropertyPage
    Public ReadOnly Property Name As String

    Friend Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    ''' <summary>A plain modal dialog that names the page; the stand-in has no settings to show.</summary>
    Public Sub Show(ByVal owner As Control)
        Using dialog As New Form With {.Text = Name, .StartPosition = FormStartPosition.CenterParent}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            dialog.Controls.Add(New Label With {.Text = Name, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
            dialog.Controls.Add(ok)
            dialog.AcceptButton = ok
            dialog.ShowDialog(owner)
        End Using
    End Sub
End Class
