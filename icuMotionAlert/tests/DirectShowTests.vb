Imports icuMotionAlert

Public Class DirectShowTests
    <Fact>
    Public Sub AFailure_IsReportedThroughTheStatusEvent()
        Dim cam As New clsDirectShow
        Dim reports As New List(Of String)
        AddHandler cam.Status, AddressOf reports.Add
        Dim logFile As String = My.Application.Log.DefaultFileLogWriter.FullLogFileName
        Dim logged As Integer = If(IO.File.Exists(logFile), IO.File.ReadAllBytes(logFile).Length, 0)
        cam.StopFeed()    'no feed was started, so there is no capture to stop
        Assert.Equal(1, reports.Count)
        Assert.StartsWith("StopFeed: ", reports(0))
        Dim log As Byte() = IO.File.ReadAllBytes(logFile)    'only what this test wrote
        Assert.Contains(reports(0), Text.Encoding.UTF8.GetString(log, logged, log.Length - logged))
    End Sub
End Class
