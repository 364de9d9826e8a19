Imports System.IO
Imports System.Runtime.ExceptionServices

''' <summary>
''' The tests begin behind the licence check: they create the forms themselves. Each test has a
''' CAMERA_FRAMES folder with the cameras "Front Door" and "Garage", and starts and ends on the
''' default settings.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Friend ReadOnly Settings As icuMotionAlert.My.MySettings = icuMotionAlert.My.MySettings.Default
    Protected ReadOnly _cameras As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(_cameras, "Front Door"))
        Directory.CreateDirectory(Path.Combine(_cameras, "Garage"))
        Environment.SetEnvironmentVariable("CAMERA_FRAMES", _cameras)
        Settings.Reset()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Settings.Reset()
        Directory.Delete(_cameras, True)
    End Sub

    ''' <summary>
    ''' Calls open, which shows a T with ShowDialog, and runs act on that dialog from inside its
    ''' message loop. The dialog is closed afterwards if act left it open; a failure in act is
    ''' thrown here, once the dialog is gone.
    ''' </summary>
    Protected Shared Sub WithDialog(Of T As Form)(ByVal open As Action, ByVal act As Action(Of T))
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   Try
                                       act(dialog)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   If dialog.Visible Then dialog.Close()
                               End Sub
        timer.Start()
        open()
        timer.Dispose()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub
End Class
