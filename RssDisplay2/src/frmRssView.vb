''' <summary>
''' Shows one RSS feed, whose Url the caller sets before the form loads. On load the text tab is
''' selected and the window is titled. If Url is non-empty, loadUrl builds a new Rss, loads and
''' parses it, fills treeXml, treeRss and txtRss from it, and puts the caret at the start of the
''' text. Resize stores the last form size and applies each width and height change to tabRssView
''' and treeXml. It moves btnClose down by the full height change and right by half the width
''' change, so growing the form by 100 wide and 40 tall shifts the button 50 right and 40 down. The
''' first resize only records the size.
''' </summary>
Public Class frmRssView

    Public Url As String
    Public Rss As Rss

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmRssView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tabRssView.SelectedTab = tbRssText
        If Url.Length = 0 Then
            Me.Text = "RSS調査: URLが設定されていません。"
        Else
            Me.Text = "RSS調査 " + Url
            loadUrl()
        End If
    End Sub

    Private oldFormWidth As Integer
    Private oldFormHeight As Integer
    Private hasOldFormSize As Boolean = False
    Private Sub frmRssView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim width As Integer
        Dim height As Integer
        Dim dx As Integer
        Dim dy As Integer

        width = Me.Size.Width
        height = Me.Size.Height
        If hasOldFormSize Then
            dx = width - oldFormWidth
            dy = height - oldFormHeight
            tabRssView.Size = New System.Drawing.Size(tabRssView.Size.Width + dx, tabRssView.Size.Height + dy)
            treeXml.Size = New System.Drawing.Size(treeXml.Size.Width + dx, treeXml.Size.Height + dy)

            btnClose.Location = New System.Drawing.Point(btnClose.Location.X + dx / 2, btnClose.Location.Y + dy)
        End If
        oldFormWidth = width
        oldFormHeight = height
        hasOldFormSize = True
    End Sub

    Public Sub loadUrl()
        Rss = New Rss
        Rss.Load(Url)
        Rss.ParseXml()

        treeXml.Nodes.Clear()
        treeXml.Nodes.Add(Rss.MakeXmlTree())

        treeRss.Nodes.Clear()
        treeRss.Nodes.Add(Rss.MakeRssTree())

        txtRss.Text = Rss.ToString()
        txtRss.Select(0, 0)

    End Sub

End Class
