Imports icuMotionAlert

Public Class DirectShowTests
    <Fact>
    Public Sub AFailure_IsReportedThroughTheStatusEvent()
        Dim cam As New clsDirectShow
        Dim reports As New List(Of String)
        AddHandler cam.Status, AddressOf reports.Add
        cam.StopFeed()    'no feed was started, so there is no capture to stop
        Assert.Equal(1, reports.Count)
        Assert.StartsWith("StopFeed: ", reports(0))
    End Sub
End Class
