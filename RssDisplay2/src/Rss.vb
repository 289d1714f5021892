' Fetches a feed with WebRequest, parses it into a title, a date and a list of RssItem objects,
' and builds TreeView nodes for inspection. Load must run first: it resets the fields, downloads
' the document and sets Successed only once the XML has loaded. ParseXml then dispatches on the
' root element to the RSS 1.0, RSS 2.0 or Atom routines. Each routine fills Title and DcDate from
' feed-level elements and appends one RssItem per item or entry through Add, which also links the
' item back to this Rss.
Imports System.Xml
Imports System.Net
Imports System.IO

Public Class Rss
    Public Url As String
    Public Xml As XmlDocument
    Public Title As String
    Public DcDateValid As Boolean
    Public DcDate As Date
    Public Utime As Date
    Public Successed As Boolean
    Public items As List(Of RssItem) = New List(Of RssItem)
    Public idx As Integer = 0

    ' Load RSS and setup XmlDocument 
    Public Sub Load(sUrl As String)
        ' clear fields
        Title = ""
        ' Resetting before the request means a failed download leaves an empty title, no items and
        ' Successed False, instead of data from the previous feed.
        DcDateValid = False
        Utime = Now
        Successed = False
        items.Clear()

        ' GetResponse throws on network or protocol errors, so Successed stays False and Url and
        ' Xml keep their previous values.
        Dim req As WebRequest = WebRequest.Create(sUrl)
        Dim res As WebResponse = req.GetResponse()
        Dim stream As Stream = res.GetResponseStream()
        Url = sUrl
        Xml = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the feed refers to.
        Xml.XmlResolver = Nothing
        Try
            Xml.Load(stream)
        Finally
            ' The response is closed once Load has read the stream, or has thrown on it.
            res.Close()
        End Try
        ' Reached only when Load read the whole stream without throwing.
        Successed = True
    End Sub

    ' Parse Xml and setup Rss class
    Public Sub ParseXml()
        ' Only root-level nodes are examined, and names are matched together with their prefix, so
        ' an RDF root written under a prefix other than rdf is not recognised. Items are appended
        ' rather than replaced, so calling this twice after one Load lists each item twice.
        For Each node0 As XmlNode In Xml.ChildNodes
            If node0.Name = "rdf:RDF" Then
                ParseRss10(node0)
            ElseIf node0.Name = "rss" Then
                ParseRss20(node0)
            ElseIf node0.Name = "feed" Then
                ParseAtom(node0)
            End If
        Next
    End Sub

    ' Parse each item and setup in class RssItem
    Private Sub ParseRss10(top As XmlNode)
        ' In RSS 1.0 the item elements are siblings of channel under the root, so both are scanned
        ' here.
        For Each node As XmlNode In top.ChildNodes
            If node.Name = "channel" Then
                ParseRss10Channel(node)
            ElseIf node.Name = "item" Then
                ParseRss10Item(node)
            End If
        Next
    End Sub

    Private Sub ParseRss10Channel(channel As XmlNode)
        For Each node As XmlNode In channel.ChildNodes
            If node.Name = "title" Then
                Title = node.InnerText
            ElseIf node.Name = "dc:date" Then
                ' CDate parses with the current culture and throws InvalidCastException on text it
                ' cannot read, which stops the rest of the parse.
                DcDate = CDate(node.InnerText)
                DcDateValid = True
            End If
        Next
    End Sub
    Private Sub ParseRss10Item(item As XmlNode)
        Dim rssItem As RssItem = New RssItem
        Add(rssItem)
        For Each node As XmlNode In item.ChildNodes
            If node.Name = "title" Then
                rssItem.Title = node.InnerText
            ElseIf node.Name = "dc:date" Then
                rssItem.setDate(CDate(node.InnerText))
            ElseIf node.Name = "link" Then
                rssItem.Link = node.InnerText
            End If
        Next
    End Sub
    Private Sub ParseRss20(top As XmlNode)
        For Each node As XmlNode In top.ChildNodes
            If node.Name = "channel" Then
                ParseRss20Channel(node)
            End If
        Next
    End Sub

    Private Sub ParseRss20Channel(channel As XmlNode)
        For Each node As XmlNode In channel.ChildNodes
            If node.Name = "title" Then
                Title = node.InnerText
            ElseIf node.Name = "lastBuildDate" Then
                DcDate = CDate(node.InnerText)
                DcDateValid = True
            ElseIf node.Name = "item" Then
                ParseRss20Item(node)
            End If
        Next
    End Sub
    Public Sub Add(rssItem As RssItem)
        items.Add(rssItem)
        ' This back-reference lets each item reach the feed it came from.
        rssItem.Rss = Me
    End Sub

    Private Sub ParseRss20Item(item As XmlNode)
        Dim rssItem As RssItem = New RssItem
        Add(rssItem)
        For Each node As XmlNode In item.ChildNodes
            If node.Name = "title" Then
                rssItem.Title = node.InnerText
            ElseIf node.Name = "pubDate" Then
                rssItem.setDate(CDate(node.InnerText))
            ElseIf node.Name = "link" Then
                rssItem.Link = node.InnerText
            End If
        Next
    End Sub
    Public Function MakeXmlTree() As TreeNode
        Dim treeNode As TreeNode = New TreeNode(Url)
        addToTree(treeNode, Xml)
        Return treeNode
    End Function

    Private Sub addToTree(treeNode As TreeNode, xmlNode As XmlNode)
        For Each childXmlNode As XmlNode In xmlNode.ChildNodes
            Dim name As String
            ' Text and CDATA nodes are labelled with their content; elements and other nodes are
            ' labelled with Name, for example #comment for a comment.
            If childXmlNode.NodeType = XmlNodeType.Text Or childXmlNode.NodeType = XmlNodeType.CDATA Then
                name = childXmlNode.InnerText
            Else
                name = childXmlNode.Name
            End If
            Dim childTreeNode As TreeNode = New TreeNode(name)
            treeNode.Nodes.Add(childTreeNode)
            addToTree(childTreeNode, childXmlNode)
        Next
    End Sub

    Public Function MakeRssTree() As TreeNode
        Dim treeNode As TreeNode = New TreeNode(Url)
        treeNode.Nodes.Add(New TreeNode(Title))
        ' CStr formats DcDate with the current culture's date settings.
        treeNode.Nodes.Add(New TreeNode(CStr(DcDate)))
        For Each rssItem As RssItem In items
            treeNode.Nodes.Add(rssItem.MakeTreeNode())
        Next
        Return treeNode
    End Function


    ' Make String for debug output
    Public Overrides Function ToString() As String
        Dim s As String = ""
        s = s & " ☆☆ " & Title & " ☆☆ " & vbCrLf
        For Each rssItem As RssItem In items
            ' The format M/d HH:mm turns 5 March at 14:07 into 3/5 14:07.
            s = s & " " & Format(rssItem.DcDate, "M/d HH:mm") & " " & rssItem.Title & vbCrLf
        Next
        Return s
    End Function

    ' Make Date String of RSS
    Public Function DateStr() As String
        If DcDateValid Then
            ' The same moment gives 03/05 14:07 here; without a valid date the result is an empty
            ' string.
            Return Format(DcDate, "MM/dd HH:mm")
        Else
            Return ""
        End If
    End Function

    ' Parse Each Item of Atom 1.0
    ' <title> <entry>
    ' <entry>: <title> <published> <link>
    Public Sub ParseAtom(top As XmlNode)
        For Each node As XmlNode In top.ChildNodes
            If node.Name = "title" Then
                Title = node.InnerText
            ElseIf node.Name = "updated" Then
                DcDate = CDate(node.InnerText)
                DcDateValid = True
            ElseIf node.Name = "entry" Then
                ParseAtomEntry(node)
            End If
        Next
    End Sub

    Private Sub ParseAtomEntry(entry As XmlNode)
        Dim rssItem As RssItem = New RssItem
        Add(rssItem)
        For Each node As XmlNode In entry.ChildNodes
            If node.Name = "title" Then
                rssItem.Title = node.InnerText
            ElseIf node.Name = "published" Then
                ' Setting both fields directly has the same effect as setDate.
                rssItem.DcDate = CDate(node.InnerText)
                rssItem.DcDateValid = True
            ElseIf node.Name = "link" Then
                ' Atom links carry the URL in the href attribute rather than as text; when an
                ' entry has several link elements, the last one wins.
                rssItem.Link = CType(node, XmlElement).GetAttribute("href")
            End If
        Next
    End Sub

End Class
