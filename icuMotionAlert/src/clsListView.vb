''' <summary>
''' Wraps a ListView, switching it to Details view on construction, and adds items as text and
''' columns as ColHeader objects built from text, width and alignment.
''' </summary>
Public Class clsListView
    Private _ListView As ListView

    Public Sub New(ByVal cListView As ListView)
        MyBase.New()

        _ListView = cListView
        _ListView.View = View.Details
    End Sub

    Public Sub Add(ByVal sItem As String)
        _ListView.Items.Add(sItem)
    End Sub

    Public Sub AddColumn(ByVal text As String, ByVal width As Integer, ByVal align As HorizontalAlignment)
        _ListView.Columns.Add(New ColHeader(text, width, align, True))
    End Sub

End Class
