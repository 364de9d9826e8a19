' Camera settings dialog. The caller sets CaptureDevice and then calls InitScreen, which opens a
' clsDirectShow source for that device and fills the frame-rate, image-size, compression and
' driver-page lists. It also preselects the choices saved in My.Settings. OK writes the three
' combo texts back to My.Settings and saves them, while Cancel leaves the settings untouched. The
' _feed object lives from InitScreen until the form closes.
Imports System.Windows.Forms

Public Class frmCameraConfig

    ''' <summary>
    ''' _feed stays Nothing until InitScreen runs, so the driver-list MouseDown handler relies on
    ''' InitScreen having been called first.
    ''' </summary>
    Private _feed As clsDirectShow
    Private _CaptureDevice As String

    Private Sub frmCameraConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _feed = Nothing
    End Sub

    Private Sub frmCameraConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub InitScreen()
        Dim cList As ArrayList
        Dim iLoop As Integer
        _feed = New clsDirectShow

        With cboFPS
            .Items.Clear()
            .Items.Add("5 fps")
            .Items.Add("10 fps")
            .Items.Add("15 fps")
            .Items.Add("20 fps")
            .Items.Add("25 fps")
            .Items.Add("30 fps")
            .Items.Add("60 fps")
        End With

        With cboImageSize
            .Items.Clear()
            .Items.Add("160x120")
            .Items.Add("176x144")
            .Items.Add("320x240")
            .Items.Add("352x288")
            .Items.Add("640x480")
        End With

        ' Val reads the leading number of the string, so "1" gives camera 1, and an empty or
        ' non-numeric string gives 0.
        _feed.Camera = CInt(Val(_CaptureDevice))
        _feed.InitSource()

        cList = _feed.ListCompression()
        With cboCompression
            .Items.Clear()
            ' This fixed first entry sits ahead of the device's compressors, so the compressor at
            ' position 0 of ListCompression appears at index 1 here.
            .Items.Add("Without Compression")
            For iLoop = 0 To cList.Count - 1
                .Items.Add(cList(iLoop))
            Next iLoop
        End With
        cList = _feed.ListPropertyPages()
        With lstDriverConfig
            .Items.Clear()
            For iLoop = 0 To cList.Count - 1
                .Items.Add(cList(iLoop))
            Next iLoop
        End With

        ' FindString matches by prefix and returns -1 when nothing matches, which leaves the combo
        ' unselected. For example, a saved "15" selects "15 fps".
        cboFPS.SelectedIndex = cboFPS.FindString(My.Settings.FramesPerSecond)
        cboImageSize.SelectedIndex = cboImageSize.FindString(My.Settings.ImageSize)
        cboCompression.SelectedIndex = cboCompression.FindString(My.Settings.Compression)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.FramesPerSecond = cboFPS.Text
        My.Settings.ImageSize = cboImageSize.Text
        My.Settings.Compression = cboCompression.Text
        My.Settings.Save()
        ' Setting DialogResult gives the caller of ShowDialog the outcome.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lstDriverConfig_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDriverConfig.MouseDown
        ' The list rows were added in ListPropertyPages order, so the selected row index picks the
        ' matching driver property page.
        _feed.ShowPropertyPages(lstDriverConfig.SelectedIndex, Me)
    End Sub

    Public Property CaptureDevice() As String
        Get
            Return _CaptureDevice
        End Get
        Set(ByVal value As String)
            _CaptureDevice = value
        End Set
    End Property

End Class
