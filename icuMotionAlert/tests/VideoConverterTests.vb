Imports System.IO
Imports icuMotionAlert

Public Class VideoConverterTests
    ''' <summary>
    ''' Runs the tool through clsVideoConverter and gives StartConversion's result. A tool still
    ''' running after 20 s is stopped, and that counts as False.
    ''' </summary>
    Private Shared Function Convert(ByVal exe As String, ByVal arguments As String, ByVal lines As List(Of String)) As Boolean
        Dim converter As New clsVideoConverter(exe, "", "") With {.Arguments = arguments}
        AddHandler converter.Progress, AddressOf lines.Add
        Dim conversion As Task(Of Boolean) = Task.Run(AddressOf converter.StartConversion)
        If conversion.Wait(TimeSpan.FromSeconds(20)) Then Return conversion.Result
        converter.StopConversion()
        conversion.Wait()
        Return False
    End Function

    <Fact>
    Public Sub StartConversion_EndsWithTheTool_AndReportsItsResult()
        Dim lines As New List(Of String)
        'an empty line on the error stream while the tool still runs
        Assert.True(Convert("sh", "-c ""echo >&2; echo converted >&2""", lines))
        Assert.Equal({"", "converted", Nothing, "Completed!"}, lines)

        'much standard output, which the tool can write only while it is read
        Assert.True(Convert("ffmpeg", "-loglevel error -f lavfi -i testsrc=duration=1 -f rawvideo -", lines))

        lines.Clear()
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Assert.False(Convert("ffmpeg", "-i """ & missing & ".avi"" -y """ & missing & ".wmv""", lines))
        Assert.DoesNotContain("Completed!", lines)
    End Sub
End Class
