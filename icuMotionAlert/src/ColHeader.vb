''' <summary>
''' A list view column header that takes its text, width, alignment and an ascending flag when
''' built.
''' </summary>
Public Class ColHeader
    Inherits ColumnHeader

    Public ascending As Boolean
    Sub New(ByVal text As String, ByVal width As Integer, ByVal align As HorizontalAlignment, ByVal asc As Boolean)
        Me.Text = text
        Me.Width = width
        Me.TextAlign = align
        Me.ascending = asc
    End Sub

End Class
