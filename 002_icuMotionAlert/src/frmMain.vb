Public Class frmMain

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        Dim fOptions As New frmOptions
        fOptions.ShowDialog()
        fOptions.Dispose()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim fAbout As New frmAbout
        fAbout.ShowDialog()
        fAbout.Dispose()
    End Sub

End Class
