''' <summary>
''' Holds one feed entry's title, link and optional date, with a back-reference to its Rss set by
''' Rss.Add; DcDateValid records whether a date was found, so dateStr can return an empty string
''' instead of the default date.
''' </summary>
Public Class RssItem
    Public Title As String
    Public DcDateValid As Boolean = False
    Public DcDate As Date
    Public Link As String
    Public Rss As Rss
    Public idx As Integer = 0

    Public Function MakeTreeNode() As TreeNode
        Dim treeNode As TreeNode = New TreeNode(Title)
        treeNode.Nodes.Add(New TreeNode(CStr(DcDate)))
        treeNode.Nodes.Add(New TreeNode(Link))
        Return treeNode
    End Function

    ' set Date and valid flag
    Public Sub setDate(d As Date)
        DcDate = d
        DcDateValid = True
    End Sub

    ' Date String 
    Public Function dateStr() As String
        If DcDateValid Then
            Return Format(DcDate, "MM/dd HH:mm")
        Else
            Return ""
        End If
    End Function
End Class
