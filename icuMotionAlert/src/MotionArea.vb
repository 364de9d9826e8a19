''' <summary>One block of the frame in which clsDirectShow.GetMotion saw a change, and when.</summary>
Public Class MotionArea
    Public ReadOnly Property Left As Integer
    Public ReadOnly Property Top As Integer
    Public ReadOnly Property Width As Integer
    Public ReadOnly Property Height As Integer
    Public ReadOnly Property Created As DateTime = DateTime.Now

    Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        Left = x
        Top = y
        Me.Width = width
        Me.Height = height
    End Sub
End Class
