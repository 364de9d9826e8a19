' Streams a DirectShow capture device into a PictureBox preview, records it to a file and flags
' motion by comparing successive frames. StartFeed builds the capture from the Camera and Audio
' indexes, applies ImageSize and FramesPerSecond, and starts a 100 ms timer. Each tick stops the
' timer and requests one frame on the PictureBox's thread. The finished frame reaches
' RefreshImage, which keeps a copy for callers, compares it with the previous frame in GetMotion,
' stores it as the next previous frame and restarts the timer, so timer ticks never overlap a
' pending frame. Most errors are passed to LogIt instead of being thrown.
Imports System.Runtime.InteropServices
Imports System.Timers

Public Class clsDirectShow

    ''' <summary>
    ''' Per-session capture state: the chosen device filters, the Capture built from them, the file
    ''' counter used by StartRecording and the path of the last recording.
    ''' </summary>
    Public Structure Active
        Public Camera As DirectX.Capture.Filter       'Activa Cámara
        Public Audio As DirectX.Capture.Filter        'Activa Audio 
        Public CaptureInfo As DirectX.Capture.Capture  'Variable para capturar video
        Public ConfWindow As CW           'Configuración
        ''' <summary>
        ''' Set to 1 by StartFeed and raised by one in each PrepareCam call; StartRecording appends
        ''' it to the file name when asked.
        ''' </summary>
        Public Counter As Integer
        Public CounterFrames As Integer
        Public PathVideo As String
    End Structure

    Public Structure CW
        Public sFramesPerSec As String
        Public sImageSize As String
        Public sCompressors As String
    End Structure

    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, _
    ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, _
                           ByVal dwRop As Integer) As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Set true only after CaptureInfo.Start succeeds, and cleared by StopRecording.
    ''' </summary>
    Public _isRecording As Boolean

    ''' <summary>
    ''' Threshold for the summed RGB difference of one sampled pixel pair, 0 to 765; a cell counts
    ''' as moved when any sample exceeds it, so smaller values detect smaller changes.
    ''' </summary>
    Public _motionSensitivity As Integer = 20

    Private _Camera As Integer
    Private _Audio As Integer
    Private _FramesPerSecond As String
    Private _ImageSize As String
    Private _Compression As String
    Private _videoBoard As PictureBox
    ''' <summary>
    ''' True from a successful StartFeed until StopFeed; GetMotion returns Nothing while it is
    ''' false.
    ''' </summary>
    Private _isRunning As Boolean
    ''' <summary>
    ''' _CurrentFrameCaptured is the copy handed to callers; _lFrameCaptured is the previous frame
    ''' GetMotion compares against, Nothing before the first frame and after StopRecording.
    ''' </summary>
    Private _CurrentFrameCaptured As Bitmap
    Private _lFrameCaptured As Bitmap
    ''' <summary>
    ''' Motion cell size in pixels; a 320x240 frame gives 15 columns (x 0 to 280) and 15 rows (y 0
    ''' to 210), because GetMotion's loops stop one cell short of each edge.
    ''' </summary>
    Private _motionBlockSizeX As Integer = 20
    Private _motionBlockSizeY As Integer = 15
    ''' <summary>
    ''' Moved cells accumulate here across calls; GetMotion drops entries older than 50 ms when it
    ''' draws.
    ''' </summary>
    Private _motionAreas As New List(Of MotionArea)

    Private CaptureInformation As Active
    ''' <summary>
    ''' Device enumeration made once with the object; InitSource, the Camera and Audio setters and
    ''' ListCompression index into it.
    ''' </summary>
    Private Dispositivos As DirectX.Capture.Filters = New DirectX.Capture.Filters

    Public Event Streamed As StreamedEventHandler


    ''' <summary>
    ''' On failure CaptureInfo is left unchanged, so on first use or after StopFeed it stays Nothing
    ''' and StartFeed's next step fails and is logged.
    ''' </summary>
    Public Sub InitSource()

        Try
            CaptureInformation.Camera = Dispositivos.VideoInputDevices(_Camera)
            CaptureInformation.Audio = Dispositivos.AudioInputDevices(_Audio)
            CaptureInformation.CaptureInfo = New DirectX.Capture.Capture(CaptureInformation.Camera, CaptureInformation.Audio)
        Catch ex As Exception
            LogIt(ex.Message, "InitSource")
        End Try

    End Sub

    Public Sub StartFeed(ByVal videoBoard As PictureBox)
        Try
            _videoBoard = videoBoard
            InitSource()

            CaptureInformation.CaptureInfo.PreviewWindow = videoBoard
            ' The handler is attached to each newly built Capture, so every completed frame
            ' reaches RefreshImage.
            AddHandler CaptureInformation.CaptureInfo.FrameCaptureComplete, AddressOf RefreshImage
            ' Size and rate are applied before RenderPreview builds the preview.
            SetParamCam()
            CaptureInformation.CaptureInfo.RenderPreview()
            CaptureInformation.Counter = 1
            CaptureInformation.CounterFrames = 1
            ' 100 ms counts from the end of one frame's processing, since RefreshImage restarts
            ' the timer only after it finishes.
            _frameTimer.Interval = 100
            _frameTimer.Start()
            _isRunning = True
        Catch ex As Exception
            ' A failure whose message contains this text is shown to the user as a possibly busy
            ' camera; any other is only logged.
            If ex.Message.ToLower.Contains("a device attached to the system is not functioning") Then
                MessageBox.Show("Your camera may be in use.", "StartFeed")
            Else
                LogIt(ex.Message, "StartFeed")
            End If
        End Try
    End Sub

    Public Sub StopFeed()
        Try
            _isRunning = False
            ' Stopping the timer first keeps a tick from requesting a frame from a Capture being
            ' torn down.
            _frameTimer.Stop()
            CaptureInformation.CaptureInfo.Stop()
            CaptureInformation.CaptureInfo.PreviewWindow = Nothing
            ' With the Capture dropped, StartFeed must run again, rebuilding it through
            ' InitSource.
            CaptureInformation.CaptureInfo = Nothing
            _isRunning = False
        Catch ex As Exception
            LogIt(ex.Message, "StopFeed")
        End Try
    End Sub

    Public Sub StartRecording(ByVal sFileName As String, Optional ByVal bAddCounter As Boolean = False)
        ' Counter is inserted before the extension, so "clip.avi" with Counter 3 becomes
        ' "clip3.avi". A name with no extension gets the counter at its end.
        If bAddCounter Then
            Dim aSplit As String()
            aSplit = {IO.Path.ChangeExtension(sFileName, Nothing), IO.Path.GetExtension(sFileName)}
            sFileName = aSplit(0) & CaptureInformation.Counter & aSplit(1)
        End If
        Try
            ' PathVideo keeps the final name, counter included.
            CaptureInformation.PathVideo = sFileName
            CaptureInformation.CaptureInfo.Filename = sFileName
            CaptureInformation.CaptureInfo.Start()
            _isRecording = True
        Catch ex As Exception
            LogIt(ex.Message, "StartRecording")
        End Try

    End Sub
    Public Sub StopRecording()
        Try
            ' The timer is held while the capture is stopped, reconfigured and its preview
            ' rebuilt, then restarted.
            _frameTimer.Stop()
            _isRecording = False
            CaptureInformation.CaptureInfo.Stop()
            SetParamCam()
            ' Clearing the previous frame makes the next RefreshImage skip comparison, so the
            ' first frame after the rebuild is not compared with one from before it.
            _lFrameCaptured = Nothing
            CaptureInformation.CaptureInfo.RenderPreview()
            _frameTimer.Start()

        Catch ex As Exception
            LogIt(ex.Message, "StopRecording")
        End Try
    End Sub

    Public Sub CaptureImage()
        Try
            ' System.Timers.Timer raises Elapsed on a thread-pool thread, so the call is re-run
            ' through Invoke on the PictureBox's thread; if StartFeed never set _videoBoard, the
            ' resulting error is logged.
            If _videoBoard.InvokeRequired Then
                _videoBoard.Invoke(New MethodInvoker(AddressOf CaptureImage))
            Else
                ' The frame arrives later through FrameCaptureComplete, handled by RefreshImage.
                CaptureInformation.CaptureInfo.CaptureFrame()
            End If
        Catch ex As Exception
            LogIt(ex.Message, "CaptureImage")
        End Try
    End Sub


    ''' <summary>
    ''' Builds a new device enumeration on each call instead of using the shared field; names come
    ''' back in enumeration order. On error a message box is shown and Nothing returned.
    ''' </summary>
    Public Function ListCameras() As ArrayList
        Dim objCap As DirectX.Capture.Filter
        Dim Dispositivos As DirectX.Capture.Filters
        Dim arrPath As ArrayList
        Dim Num As Integer

        Dispositivos = New DirectX.Capture.Filters
        arrPath = New ArrayList
        Try
            For Num = 0 To Dispositivos.VideoInputDevices.Count - 1
                objCap = Dispositivos.VideoInputDevices(Num)
                arrPath.Add(objCap.Name())
            Next
            Return arrPath
        Catch ex As Exception
            LogIt(ex.Message, "ListCameras", True)
            Return Nothing
        Finally
            objCap = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Exact, case-sensitive match of sDevice against ListCameras; with bReturnFirstIfNoMatch an
    ''' unmatched name gives 0 instead of -1. If ListCameras returns Nothing, IndexOf fails and -1
    ''' is returned.
    ''' </summary>
    Public Function GetCameraIndex(ByVal sDevice As String, Optional bReturnFirstIfNoMatch As Boolean = False) As Integer
        Dim arrDevices As ArrayList
        Try
            arrDevices = Me.ListCameras
            GetCameraIndex = arrDevices.IndexOf(sDevice)
            If GetCameraIndex < 0 And bReturnFirstIfNoMatch Then
                If arrDevices.Count >= 0 Then GetCameraIndex = 0
            End If
        Catch ex As Exception
            LogIt(ex.Message, "GetCameraIndex")
            GetCameraIndex = -1
        Finally
            arrDevices = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike ListCameras, this reads the shared enumeration created with the object.
    ''' </summary>
    Public Function ListCompression() As ArrayList
        Dim objCap As DirectX.Capture.Filter
        Dim arrCompresors As ArrayList
        Dim Num As Integer

        arrCompresors = New ArrayList
        Try
            For Num = 0 To Dispositivos.VideoCompressors.Count - 1
                objCap = Dispositivos.VideoCompressors(Num)
                arrCompresors.Add(objCap.Name())
            Next
            Return arrCompresors
        Catch ex As Exception
            LogIt(ex.Message, "ListCompression", True)
            Return Nothing
        Finally
            objCap = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Needs a Capture built by InitSource; each name gets "..." appended, and its list position is
    ''' the index ShowPropertyPages takes.
    ''' </summary>
    Public Function ListPropertyPages() As ArrayList
        Dim objCap As DirectX.Capture.PropertyPage
        Dim arrPages As ArrayList
        Dim Num As Integer

        arrPages = New ArrayList
        Try
            For Num = 0 To CaptureInformation.CaptureInfo.PropertyPages.Count - 1
                objCap = CaptureInformation.CaptureInfo.PropertyPages(Num)
                arrPages.Add(objCap.Name() & "...")
            Next
            Return arrPages
        Catch ex As Exception
            LogIt(ex.Message, "ListPropertyPages", True)
            Return Nothing
        Finally
            objCap = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has no error handling, so an out-of-range index or a missing Capture throws to the caller;
    ''' the page is shown owned by Form.ActiveForm.
    ''' </summary>
    Public Sub ShowPropertyPages(ByVal index As Integer, ByVal f As Form)
        Dim Pag As DirectX.Capture.PropertyPage

        Pag = CaptureInformation.CaptureInfo.PropertyPages(index)
        Pag.Show(Form.ActiveForm)
    End Sub

    ''' <summary>
    ''' Reapplies size and rate, sets the output file and bumps Counter, so a later StartRecording
    ''' with bAddCounter uses the new value: after StartFeed, one PrepareCam turns "clip.avi" into
    ''' "clip2.avi".
    ''' </summary>
    Public Sub PrepareCam(ByVal PathVideo As String)
        Try
            SetParamCam()
            CaptureInformation.CaptureInfo.Filename = PathVideo
            CaptureInformation.Counter = CaptureInformation.Counter + 1
            CaptureInformation.CaptureInfo.RenderPreview()
        Catch ex As Exception
                LogIt(ex.Message, "PrepareCam")
        End Try

    End Sub

    ''' <summary>
    ''' Val reads each leading number, so "640x480" gives 640 by 480 and "15 fps" gives 15. A
    ''' Nothing or malformed string, such as one with no "x", fails and is logged, and no setting
    ''' after the failing step is applied.
    ''' </summary>
    Private Sub SetParamCam()
        Dim Size As Size
        Dim vSplit() As String
        Dim Tasa As Double

        Try
            ' The capture is stopped before size and rate change; every caller re-renders the
            ' preview afterwards.
            CaptureInformation.CaptureInfo.Stop()
            vSplit = _ImageSize.Split("x"c)
            Size = New Size(CInt(Val(vSplit(0))), CInt(Val(vSplit(1))))
            CaptureInformation.CaptureInfo.FrameSize = Size
            vSplit = _FramesPerSecond.Split(" "c)
            Tasa = Val(vSplit(0))
            CaptureInformation.CaptureInfo.FrameRate = Tasa
        Catch ex As Exception
                LogIt(ex.Message, "SetParamCam")
        End Try

    End Sub

    ''' <summary>
    ''' AutoReset keeps its default, so Elapsed stops the timer itself and RefreshImage restarts it,
    ''' one frame request at a time.
    ''' </summary>
    Private WithEvents _frameTimer As New System.Timers.Timer


    Private Sub _frameTimer_Elapsed(sender As Object,
                                    e As System.Timers.ElapsedEventArgs
                                   ) Handles _frameTimer.Elapsed
        _frameTimer.Stop()
        CaptureImage()
    End Sub

    Private Function RefreshImage(ByVal Frame As PictureBox) As String
        Dim currentFrame As Bitmap
        Dim returnImage As Bitmap

        Try
            RaiseEvent Streamed(Frame)
            ' The Image is copied, so the disposals below never touch the PictureBox's own bitmap.
            currentFrame = New Bitmap(Frame.Image)
            If Not _CurrentFrameCaptured Is Nothing Then _CurrentFrameCaptured.Dispose()
            _CurrentFrameCaptured = CType(currentFrame.Clone(), Bitmap)

            returnImage = Nothing
            ' With no previous frame, as for the first frame after StartFeed or StopRecording, no
            ' comparison is made.
            If _lFrameCaptured Is Nothing Then
                returnImage = currentFrame
            Else
                returnImage = GetMotion(currentFrame, _lFrameCaptured)
            End If

            If Not _lFrameCaptured Is Nothing Then
                _lFrameCaptured.Dispose()
                _lFrameCaptured = Nothing
            End If

            ' The clone is taken before currentFrame is disposed below; it is the frame the next
            ' call compares against.
            _lFrameCaptured = CType(currentFrame.Clone(), Bitmap)
            ' GetMotion gives Nothing after an error or a reentered call.
            If Not returnImage Is Nothing Then returnImage.Dispose()
            returnImage = Nothing
            currentFrame.Dispose()
            currentFrame = Nothing

            ' Reached only without an exception; a failure above leaves the timer stopped until
            ' StartFeed or StopRecording starts it again.
            If Not IsNothing(_frameTimer) Then
                _frameTimer.Start()
            Else
            End If
        Catch ex As Exception
            LogIt(ex.Message, "RefreshImage")
        End Try

    End Function

    ''' <summary>
    ''' Each flag asks for one report: a message box, the Status event or the application log.
    ''' The event and the log get the line "section: message".
    ''' </summary>
    Private Sub LogIt(ByVal sLogStr As String,
                  ByVal sSection As String,
                  Optional ByVal bMessageBox As Boolean = False,
                  Optional ByVal bRaiseEvent As Boolean = True,
                  Optional ByVal bLogFile As Boolean = True)

        If bMessageBox Then
            MessageBox.Show(sLogStr, sSection)
        End If
        If bRaiseEvent Then
            RaiseEvent Status(sSection & ": " & sLogStr)
        End If

        If bLogFile Then
            My.Application.Log.WriteEntry(sSection & ": " & sLogStr)
            ' Flushing after each entry keeps the log file current if the process ends abruptly.
            My.Application.Log.DefaultFileLogWriter.Flush()
        End If

    End Sub

    ''' <summary>
    ''' Samples every fourth pixel of each cell against _lFrameCaptured; one sample over the
    ''' threshold marks the cell moved and ends its sampling. Returns a copy of the current frame
    ''' with recent cells outlined, or Nothing on error, reentry or when not running.
    ''' </summary>
    Private Function GetMotion(ByVal currentImage As Bitmap,
                               ByVal lastImage As Bitmap) As Bitmap


        Dim currentColor As Color
        Dim lastColor As Color
        Dim diffsum As Integer

        ' Static flag that blocks a nested call; once set, it is cleared on every exit path.
        Static ReEntering As Boolean

        If ReEntering Then Exit Function
        ReEntering = True

        If Not _isRunning Then
            ReEntering = False
            Exit Function
        End If

        Dim returnImage As Bitmap = CType(currentImage.Clone, Bitmap)

        Try

            Dim imageWidth As Integer = returnImage.Width
            Dim imageHeight As Integer = returnImage.Height

            For x As Integer = 0 To imageWidth - (_motionBlockSizeX + 1) Step _motionBlockSizeX
                For y As Integer = 0 To imageHeight - (_motionBlockSizeY + 1) Step _motionBlockSizeY

                    Dim considerBlockUnmoved As Boolean = True

                    ' Bounds are inclusive: a 20 by 15 cell samples x, x+4 up to x+20 and y, y+4,
                    ' y+8, y+12, 24 points, the last column falling on the next cell's first
                    ' column.
                    For blockX As Integer = x To x + _motionBlockSizeX Step 4
                        For blockY As Integer = y To y + _motionBlockSizeY Step 4
                            currentColor = currentImage.GetPixel(blockX, blockY)
                            lastColor = _lFrameCaptured.GetPixel(blockX, blockY)

                            ' Sum of absolute R, G and B differences, 0 to 765; (100,100,100)
                            ' against (110,105,100) gives 15, below the default 20.
                            diffsum = CInt(Math.Abs(Val(currentColor.R) - Val(lastColor.R)) + _
                                      Math.Abs(Val(currentColor.G) - Val(lastColor.G)) _
                                    + Math.Abs(Val(currentColor.B) - Val(lastColor.B)))

                            currentColor = Nothing
                            lastColor = Nothing

                            If diffsum > _motionSensitivity Then
                                considerBlockUnmoved = False
                                Exit For
                            End If
                        Next
                        If Not considerBlockUnmoved Then Exit For
                    Next

                    If Not considerBlockUnmoved Then
                        Dim ma As New MotionArea(x, y, _motionBlockSizeX, _motionBlockSizeY)
                        _motionAreas.Add(ma)
                    End If

                Next
            Next

            If _motionAreas.Count > 0 Then

                ' The count is taken before stale entries are pruned, so it can include cells kept
                ' from an earlier call.
                RaiseEvent MotionDeteced(_motionAreas.Count)

                Dim g As Graphics = Graphics.FromImage(returnImage)
                Dim motionPen As New Pen(Color.YellowGreen, 2)

                ' Walks backwards so removing an entry does not shift those still to visit; cells
                ' created under 50 ms ago are outlined 2 px inside their edges, older ones
                ' removed.
                For i As Integer = _motionAreas.Count - 1 To 0 Step -1
                    Dim ma As MotionArea = _motionAreas.Item(i)

                    Dim elapsed As TimeSpan = DateTime.Now - ma.Created

                    If elapsed.TotalMilliseconds < 50 Then
                        g.DrawRectangle(motionPen, ma.Left + 2, ma.Top + 2, ma.Width - 4, ma.Height - 4)
                        g.ReleaseHdc(g.GetHdc)
                    Else
                        _motionAreas.Remove(ma)
                    End If
                Next
                motionPen.Dispose()
                g.Dispose()
            End If
            Return returnImage
        Catch ex As Exception
            LogIt(ex.Message, "GetMotion")
            Return Nothing
        Finally
            returnImage = Nothing
            currentColor = Nothing
            lastColor = Nothing

            ReEntering = False
        End Try
    End Function

    ''' <summary>
    ''' Returns the same Bitmap instance as GetLastImage, not a copy; it is disposed when the next
    ''' frame arrives. source is not used.
    ''' </summary>
    Public Function GetCurrentFrame(ByVal source As PictureBox) As Bitmap
        Try
            Return _CurrentFrameCaptured
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Delegate Sub MotionDetecedEventHandler(ByVal BlockCount As Integer)

    Public Delegate Sub StatusEventHandler(ByVal s As String)

    ''' <summary>
    ''' Carries the number of entries in the motion list.
    ''' </summary>
    Public Event MotionDeteced As MotionDetecedEventHandler

    ''' <summary>
    ''' Streamed passes the preview PictureBox ByRef and is raised before the frame is copied.
    ''' </summary>
    Public Delegate Sub StreamedEventHandler(ByRef Frame As Windows.Forms.PictureBox)
    Public Event Status As StatusEventHandler

    ''' <summary>
    ''' The setter resolves the device at once, so an out-of-range index throws here; a running
    ''' Capture is unaffected until InitSource builds a new one.
    ''' </summary>
    Public Property Audio() As Integer
        Get
            Return _Audio
        End Get
        Set(ByVal value As Integer)
            _Audio = value
            CaptureInformation.Audio = Dispositivos.AudioInputDevices(_Audio)
        End Set

    End Property

    ''' <summary>
    ''' As with Audio, the index is resolved on set and used by the next InitSource.
    ''' </summary>
    Public Property Camera() As Integer
        Get
            Return _Camera
        End Get
        Set(ByVal value As Integer)
            _Camera = value
            CaptureInformation.Camera = Dispositivos.VideoInputDevices(_Camera)
        End Set
    End Property

    ''' <summary>
    ''' Read by SetParamCam, which keeps the number before the first space.
    ''' </summary>
    Public Property FramesPerSecond() As String
        Get
            Return _FramesPerSecond
        End Get
        Set(ByVal value As String)
            _FramesPerSecond = value
        End Set
    End Property

    ''' <summary>
    ''' Read by SetParamCam as width, "x", height.
    ''' </summary>
    Public Property ImageSize() As String
        Get
            Return _ImageSize
        End Get
        Set(ByVal value As String)
            _ImageSize = value
        End Set
    End Property

    Public Property Compression() As String
        Get
            Return _Compression
        End Get
        Set(ByVal value As String)
            _Compression = value
        End Set
    End Property

    Public ReadOnly Property GetLastImage() As Bitmap
        Get
            Return _CurrentFrameCaptured
        End Get
    End Property

    Public Property MotionSensitivity As Integer
        Get
            Return _motionSensitivity
        End Get
        Set(value As Integer)
            _motionSensitivity = value
        End Set
    End Property


End Class
