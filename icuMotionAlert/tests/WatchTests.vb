Imports System.Drawing.Imaging
Imports System.IO
Imports icuMotionAlert

''' <summary>
''' frmMain watching the camera "Front Door", whose frames each test writes. Recordings go to a
''' folder of the test's own.
''' </summary>
Public Class WatchTests
    Inherits FormTest

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own folder and its own main
    ''' form.
    ''' </summary>
    Private ReadOnly _recordings As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly _main As New frmMain

    Public Sub New()
        Directory.CreateDirectory(_recordings)
        ' This runs after FormTest's constructor has reset the settings, so this value stays.
        Settings.FolderToWatch = _recordings
        _main.Show()
    End Sub

    Public Overrides Sub Dispose()
        ' A test that closed the form has already disposed it. Closing runs StopWatching, so a
        ' conversion ends before the folders go.
        If Not _main.IsDisposed Then _main.Close()
        MyBase.Dispose()
        ' Deleted last, after the form has closed and any conversion has finished writing.
        Directory.Delete(_recordings, True)
    End Sub

    ''' <summary>
    ''' Writes the frames "0.png", "1.png" and so on for the camera "Front Door", at 320x240, the
    ''' default image size.
    ''' </summary>
    Private Sub WriteFrames(ByVal ParamArray colors As Color())
        For i As Integer = 0 To colors.Length - 1
            Using image As New Bitmap(320, 240), g As Graphics = Graphics.FromImage(image)
                g.Clear(colors(i))
                image.Save(Path.Combine(_cameras, "Front Door", i & ".png"), ImageFormat.Png)
            End Using
        Next
    End Sub

    Private Function Rows() As String()
        Return _main.lvwEvents.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).ToArray()
    End Function

    ''' <summary>Runs the message loop until done gives True or the seconds have passed.</summary>
    Private Shared Sub PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 10)
        Dim timeout As Date = Now.AddSeconds(seconds)
        ' The test runs on the UI thread, so DoEvents is what lets Invoke calls, timers and the
        ' Await in Start run.
        Do Until done() OrElse Now > timeout
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Function Recording() As Boolean
        ' The two spaces match the row format of AddEvent.
        Return Rows().Any(Function(row) row.Contains("  Recording to "))
    End Function

    <Fact>
    Public Sub Motion_IsListedRecordedAndConvertedAfterTheStartDelay()
        ' A black frame followed by a white one differs in every block, which is seen as motion.
        WriteFrames(Color.Black, Color.White)
        Settings.StartDelay = 1
        Settings.VideoFormat = "wmv"
        Dim clock As Stopwatch = Stopwatch.StartNew()
        _main.btnStart.PerformClick()
        ' Empty right after the click, because Start first awaits the StartDelay.
        Assert.Empty(Rows())
        PumpUntil(AddressOf Recording)
        ' At least one second passes, because StartDelay is 1.
        Assert.InRange(clock.Elapsed.TotalSeconds, 1, 10)
        ' One more second, so frames reach the recording before Stop.
        PumpUntil(Function() False, 1)    'frames for the recording
        ' StopWatching runs ffmpeg to the end before it returns, so the wmv already exists after
        ' the click.
        _main.btnStop.PerformClick()

        Assert.EndsWith("  Watching started", Rows()(0))
        Assert.EndsWith("  Motion detected: 225 blocks", Rows()(1))
        ' Exactly one avi is written: further motion events are skipped while a recording runs.
        Dim video As String = Directory.GetFiles(_recordings, "*.avi").Single()
        Assert.Contains(Rows(), Function(row) row.EndsWith("  Recording to " & video))
        Assert.Contains(Rows(), Function(row) row.EndsWith("  Watching stopped"))
        Assert.True(New FileInfo(Path.ChangeExtension(video, "wmv")).Length > 0)
        Assert.True(_main.btnStart.Enabled)
    End Sub

    <Theory>
    <InlineData(False, False)>
    <InlineData(True, True)>
    Public Sub NoRecording_ForLikeFramesOrWhenTheCameraSoftwareRecords(ByVal unlike As Boolean, ByVal useCameraSoftware As Boolean)
        ' The first case gives like frames: no motion and no recording. The second gives motion,
        ' but the camera software records, so no file is made.
        WriteFrames(Color.Black, If(unlike, Color.White, Color.Black))
        Settings.UseCameraSoftware = useCameraSoftware
        _main.btnStart.PerformClick()
        PumpUntil(Function() False, 1.5)
        _main.btnStop.PerformClick()

        ' An image in picVideo shows the feed ran in both cases.
        Assert.NotNull(_main.picVideo.Image)
        Assert.Equal(unlike, Rows().Any(Function(row) row.Contains("  Motion detected: ")))
        Assert.Empty(Directory.GetFiles(_recordings))
    End Sub

    <Fact>
    Public Sub Closing_WhileRecording_StopsAndConverts()
        WriteFrames(Color.Black, Color.White)
        ' mpg needs the "-r 25" output rate that StopWatching adds.
        Settings.VideoFormat = "mpg"    'MPEG-1 takes no 15 fps
        _main.btnStart.PerformClick()
        PumpUntil(AddressOf Recording)
        PumpUntil(Function() False, 1)
        ' Closing goes through FormClosing to StopWatching, which converts the recording.
        _main.Close()

        Dim video As String = Directory.GetFiles(_recordings, "*.avi").Single()
        Assert.True(New FileInfo(Path.ChangeExtension(video, "mpg")).Length > 0)
    End Sub

    <Fact>
    Public Sub StartWatching_WithNoCamera_ListsTheErrorAndCanStartAgain()
        ' Without CAMERA_FRAMES there is no camera, so the Camera setter throws inside Start.
        Environment.SetEnvironmentVariable("CAMERA_FRAMES", Nothing)
        _main.btnStart.PerformClick()

        ' The error row is the only row, and "Watching started" never appears.
        Assert.Contains("  Start Watching: ", Rows().Single())
        Assert.True(_main.btnStart.Enabled)
        Assert.False(_main.btnStop.Enabled)
    End Sub

    <Fact>
    Public Sub StartRecording_WithCounter_PutsTheCounterBeforeTheExtension()
        WriteFrames(Color.Black, Color.White)
        ' The dot in the folder's name shows the counter goes before the file's extension, not
        ' after the first dot in the path.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(_recordings, "Front.Door")).FullName   'a dot in the folder's name too
        Dim cam As New clsDirectShow With {.Camera = 0, .FramesPerSecond = "15 fps", .ImageSize = "320x240"}
        cam.StartFeed(_main.picVideo)
        ' True asks for a counter, so "clip.avi" becomes "clip1.avi".
        cam.StartRecording(Path.Combine(folder, "clip.avi"), True)
        PumpUntil(Function() False, 1)
        cam.StopRecording()
        cam.StopFeed()

        Assert.Equal({Path.Combine(folder, "clip1.avi")}, Directory.GetFiles(folder))
    End Sub

    <Fact>
    Public Sub AFrameThatCannotBeCompared_DoesNotStopTheFeed()
        WriteFrames(Color.Black, Color.White)
        Dim cam As New clsDirectShow With {.Camera = 0, .FramesPerSecond = "15 fps", .ImageSize = "320x240"}
        Dim frames As Integer = 0
        ' Streamed counts the frames the feed delivers.
        AddHandler cam.Streamed, Sub(ByRef frame As PictureBox) frames += 1
        cam.StartFeed(_main.picVideo)
        PumpUntil(Function() frames > 1)
        cam.ImageSize = "640x480"
        ' After PrepareCam, the next frame is 640x480 and the last one was 320x240, so the two
        ' cannot be compared.
        cam.PrepareCam(Path.Combine(_recordings, "clip.avi"))    'the next frame is larger than the last one
        Dim prepared As Integer = frames
        PumpUntil(Function() frames > prepared + 2)
        cam.StopFeed()

        ' At least three more frames arrived, so the feed went on after that frame.
        Assert.InRange(frames, prepared + 3, Integer.MaxValue)
    End Sub
End Class
