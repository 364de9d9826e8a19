''' <summary>
''' Watches a camera through clsDirectShow, lists what happens in lvwEvents, records when motion is
''' seen, and converts the recording when watching ends. Start waits StartDelay seconds, builds a
''' clsDirectShow from My.Settings and starts the feed into picVideo. Each MotionDeteced event
''' starts a recording to a new avi in FolderToWatch, unless one is already running or
''' UseCameraSoftware is set. StopWatching runs from Stop or from closing the form: it ends the
''' recording and the feed, sets _DirectShow to Nothing, then runs ffmpeg when VideoFormat is not
''' avi. _RecordingFile carries the recording's path from the motion handler to StopWatching.
''' </summary>
Public Class frmMain

    Private WithEvents _DirectShow As clsDirectShow     'Nothing while not watching
    Private _Events As clsListView
    Private _RecordingFile As String

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The rows that AddEvent writes go into this single 290-pixel column.
        _Events = New clsListView(lvwEvents)
        _Events.AddColumn("Event", 290, HorizontalAlignment.Left)
    End Sub

    Private Async Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Disabled before the Await, so a second click during the delay cannot start a second
        ' feed.
        btnStart.Enabled = False
        ' The Await hands control back to the message loop, so the form stays responsive and the
        ' list stays empty until the delay ends.
        Await Task.Delay(TimeSpan.FromSeconds(My.Settings.StartDelay))
        Try
            _DirectShow = New clsDirectShow
            ' The Camera setter throws when there is no camera at that index.
            _DirectShow.Camera = _DirectShow.GetCameraIndex(My.Settings.CaptureDevice, True)
            _DirectShow.FramesPerSecond = My.Settings.FramesPerSecond
            _DirectShow.ImageSize = My.Settings.ImageSize
            _DirectShow.Compression = My.Settings.Compression
            _DirectShow.StartFeed(picVideo)
        Catch ex As Exception
            ' Clearing the half-built object means FormClosing does not call StopWatching on a
            ' feed that never started.
            _DirectShow = Nothing
            AddEvent("Start Watching: " & ex.Message)
            ' Only Start is re-enabled, so the user can try again while Stop stays off.
            btnStart.Enabled = True
            Exit Sub
        End Try
        btnStop.Enabled = True
        AddEvent("Watching started")
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopWatching()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close during watching takes the same path as Stop, so an open recording is still ended
        ' and converted.
        If _DirectShow IsNot Nothing Then StopWatching()
    End Sub

    ''' <summary>
    ''' Ends the recording and the feed, then converts the recording when the chosen video format
    ''' is not avi. The conversion holds this thread until ffmpeg is done.
    ''' </summary>
    Private Sub StopWatching()
        ' Stays Nothing unless a recording was running, and conversion depends on that.
        Dim sRecording As String = Nothing
        Dim converter As clsVideoConverter

        ' Expects _DirectShow to be set, which holds while watching.
        If _DirectShow._isRecording Then
            _DirectShow.StopRecording()
            ' The path is kept now because the motion handler overwrites _RecordingFile on the
            ' next recording.
            sRecording = _RecordingFile
        End If
        _DirectShow.StopFeed()
        _DirectShow = Nothing
        btnStop.Enabled = False
        btnStart.Enabled = True
        AddEvent("Watching stopped")

        If sRecording IsNot Nothing AndAlso My.Settings.VideoFormat <> "avi" Then
            ' Example: with VideoFormat "wmv", "clip.avi" is converted to "clip.wmv" beside it.
            ' Only Arguments reach ffmpeg, so both paths are quoted into it next to allow spaces.
            converter = New clsVideoConverter("ffmpeg", sRecording, IO.Path.ChangeExtension(sRecording, My.Settings.VideoFormat))
            ' MPEG-1 takes no 15 fps, so the output rate is 25.
            converter.Arguments = String.Format("-i ""{0}"" -r 25 -y ""{1}""", converter.inFileName, converter.outFileName)
            ' StartConversion also passes Nothing and empty lines, which are kept out of the list.
            AddHandler converter.Progress, Sub(sLine As String) If sLine <> "" Then AddEvent(sLine)
            ' The result is not used here; clsVideoConverter shows its own errors.
            converter.StartConversion()
        End If
    End Sub

    Private Sub _DirectShow_MotionDeteced(ByVal BlockCount As Integer) Handles _DirectShow.MotionDeteced
        ' Invoke runs this handler again on the UI thread and waits for it, so the list and
        ' _DirectShow are only touched there.
        If InvokeRequired Then
            Invoke(New clsDirectShow.MotionDetecedEventHandler(AddressOf _DirectShow_MotionDeteced), BlockCount)
            Exit Sub
        End If
        AddEvent("Motion detected: " & BlockCount & " blocks")
        ' With UseCameraSoftware the camera's own software records.
        If My.Settings.UseCameraSoftware Or _DirectShow._isRecording Then Exit Sub

        ' The time is written with hyphens because colons are not allowed in Windows file names;
        ' names are unique only to the second.
        _RecordingFile = IO.Path.Combine(My.Settings.FolderToWatch, "Motion " & Now.ToString("yyyy-MM-dd HH-mm-ss") & ".avi")
        _DirectShow.StartRecording(_RecordingFile)
        ' _isRecording is checked again, so the list reports a recording only when one actually
        ' began.
        If _DirectShow._isRecording Then AddEvent("Recording to " & _RecordingFile)
    End Sub

    Private Sub _DirectShow_Status(ByVal s As String) Handles _DirectShow.Status
        ' clsDirectShow reports its own failures through Status, for example "StopFeed: …".
        AddEvent(s)
    End Sub

    ''' <summary>One row in the event list: the time, then the text. Safe from any thread.</summary>
    Private Sub AddEvent(ByVal sText As String)
        If InvokeRequired Then
            ' The row is added on the UI thread; tests match the two spaces between the time and
            ' the text.
            Invoke(New Action(Of String)(AddressOf AddEvent), sText)
        Else
            _Events.Add(Now.ToLongTimeString & "  " & sText)
        End If
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        Dim fOptions As New frmOptions
        fOptions.ShowDialog()
        ' A form shown with ShowDialog is only hidden when it closes, so it is disposed here.
        fOptions.Dispose()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim fAbout As New frmAbout
        fAbout.ShowDialog()
        fAbout.Dispose()
    End Sub

End Class
