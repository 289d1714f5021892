''' <summary>
''' Sorts ListView rows by the RssItem held in each row's Tag, with Column choosing the key: 1
''' orders by DcDate newest first by negating DateTime.Compare, 2 by the owning Rss's idx and then
''' the item's own idx, and 3 by Title through String.Compare. Any other Column value returns 0. The
''' constructor sets Column, replacing its default of 3.
''' </summary>
Public Class RssItemComparer
    Implements System.Collections.IComparer

    Public Column As Integer = 3
    Public ByDate As Boolean = False

    Sub New(ByVal c As Integer)
        Column = c
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim rx, ry As RssItem

        Dim lx As System.Windows.Forms.ListViewItem = CType(x, System.Windows.Forms.ListViewItem)
        Dim ly As System.Windows.Forms.ListViewItem = CType(y, System.Windows.Forms.ListViewItem)

        rx = lx.Tag
        ry = ly.Tag
        If Column = 1 Then
            Return -System.DateTime.Compare(rx.DcDate, ry.DcDate)
        ElseIf Column = 2 Then
            If rx.Rss.idx <> ry.Rss.idx Then
                Return rx.Rss.idx - ry.Rss.idx
            Else
                Return rx.idx - ry.idx
            End If
        ElseIf Column = 3 Then
            Return String.Compare(rx.Title, ry.Title)
        End If
        Return 0
    End Function
End Class
