Imports icuMotionAlert

Public Class CameraConfigTests
    Inherits FormTest

    <Fact>
    Public Sub VideoSourceSettings_ListsCompressors_ReselectsAndSavesTheChoices()
        ' "Garage" is the second of the two camera folders that FormTest creates.
        Settings.CaptureDevice = "Garage"
        Settings.FramesPerSecond = "10 fps" : Settings.ImageSize = "640x480" : Settings.Compression = "MJPEG Compressor"
        ' The expected list is read from the installed compressors, so it holds on any machine.
        Dim compressors As IEnumerable(Of String) = New DirectX.Capture.Filters().VideoCompressors.Select(Function(f) f.Name)

        Using options As New frmOptions
            options.Show()
            WithDialog(Of frmCameraConfig)(AddressOf options.btnVideoSrcSettings.PerformClick,
                Sub(frm)
                    ' The dialog receives the camera as its index in the list: "Front Door" is 0
                    ' and "Garage" is 1.
                    Assert.Equal("1", frm.CaptureDevice)
                    Assert.Equal({"Without Compression"}.Concat(compressors), frm.cboCompression.Items.Cast(Of String)())
                    Assert.Equal("10 fps", frm.cboFPS.Text)
                    Assert.Equal("640x480", frm.cboImageSize.Text)
                    Assert.Equal("MJPEG Compressor", frm.cboCompression.Text)
                    frm.cboFPS.SelectedItem = "30 fps"
                    frm.cboImageSize.SelectedItem = "176x144"
                    ' Index 0 is "Without Compression", which comes first in the list.
                    frm.cboCompression.SelectedIndex = 0
                    frm.btnOK.PerformClick()
                End Sub)
        End Using

        ' Reload reads back what was saved, so these checks show that OK saved the values and did
        ' not only set them in memory.
        Settings.Reload()
        Assert.Equal("30 fps", Settings.FramesPerSecond)
        Assert.Equal("176x144", Settings.ImageSize)
        Assert.Equal("Without Compression", Settings.Compression)
    End Sub
End Class
