<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests drive the shared default frmTop through its buttons, queuing dialog actions with OnDialog
''' before each click; every test uses that one form and the same registry key, which is why the
''' assembly attribute above turns off parallel runs.
''' </summary>
Public Class FrmTopTests
    ''' <summary>
    ''' RDF feed with two dated items, b10 older than d10, and a channel date that lands in the feed
    ''' row.
    ''' </summary>
    Const Rss10 As String = "<?xml version=""1.0""?><rdf:RDF xmlns:rdf=""http://www.w3.org/1999/02/22-rdf-syntax-ns#"" xmlns=""http://purl.org/rss/1.0/"" xmlns:dc=""http://purl.org/dc/elements/1.1/"">" &
        "<channel><title>Site10</title><dc:date>2008-07-12T10:00:00</dc:date></channel>" &
        "<item><title>b10</title><dc:date>2008-07-11T09:00:00</dc:date></item><item><title>d10</title><dc:date>2008-07-12T09:30:00</dc:date></item></rdf:RDF>"
    ''' <summary>
    ''' RSS 2.0 feed whose second item has no pubDate, so the a20 row shows an empty date column.
    ''' </summary>
    Const Rss20 As String = "<rss version=""2.0""><channel><title>Site20</title><lastBuildDate>Sat, 12 Jul 2008 10:00:00 GMT</lastBuildDate>" &
        "<item><title>c20</title><pubDate>Thu, 10 Jul 2008 08:00:00 GMT</pubDate></item><item><title>a20</title></item></channel></rss>"
    ''' <summary>
    ''' Atom feed whose single entry is the newest item of the samples and carries a link.
    ''' </summary>
    Const Atom As String = "<feed xmlns=""http://www.w3.org/2005/Atom""><title>SiteAtom</title><updated>2008-07-12T12:00:00</updated>" &
        "<entry><title>e1</title><published>2008-07-13T08:00:00</published><link href=""http://localhost/a""/></entry></feed>"
    ' The second item's date cannot be read; the third is never reached.
    Const BadDate As String = "<rss><channel><title>Bad</title><item><title>ok</title></item>" &
        "<item><title>bad</title><pubDate>not a date</pubDate></item><item><title>never</title></item></channel></rss>"

    ''' <summary>
    ''' Reads the three sample feeds without starting the display, giving five rows in feed order.
    ''' </summary>
    Private Shared Function LoadSample() As frmTop
        Dim f As frmTop = OpenTop()
        AddUrl(f, Feed(Rss10))
        AddUrl(f, Feed(Rss20))
        AddUrl(f, Feed(Atom))
        f.btnLoad.PerformClick()
        Return f
    End Function

    <Fact>
    Sub UrlsAreAddedEditedAndDeleted()
        Dim f As frmTop = OpenTop()
        Assert.Equal("RssDisp 1.07", f.Text)
        Dim li As ListViewItem = AddUrl(f, "http://localhost/a.xml")
        li.Selected = True
        ' The handler is queued before the click because ShowDialog blocks; it runs inside the
        ' dialog's modal loop. Cancel must leave the row as it was.
        OnDialog(Of frmUrlEdit)(Sub(d)
                                    Assert.Equal("http://localhost/a.xml", d.txtUrl.Text)
                                    d.txtUrl.Text = "http://localhost/b.xml"
                                    d.Cancel_Button.PerformClick()
                                End Sub)
        f.btnUrlEdit.PerformClick()
        Assert.Equal("http://localhost/a.xml", li.Text)
        OnDialog(Of frmUrlEdit)(Sub(d)
                                    d.txtUrl.Text = "http://localhost/b.xml"
                                    d.OK_Button.PerformClick()
                                End Sub)
        f.btnUrlEdit.PerformClick()
        ' Row joins the sub-items with "|", so the four blank status columns give "||||".
        Assert.Equal({"http://localhost/b.xml||||"}, Rows(f.lvUrl))
        ' The row selected earlier is still selected, so Delete removes it and the list is empty.
        f.btnUrlDelete.PerformClick()
        Assert.Empty(f.lvUrl.Items)
        f.Close()
    End Sub

    <Fact>
    Sub LoadListsEveryFeedAndShowsFailuresInTheirRows()
        Dim f As frmTop = OpenTop()
        ' The missing file adds no rows but fails in its own row, and reading goes on with the
        ' feeds after it.
        For Each url As String In {Feed(Rss10), "file:///nonexistent/feed.xml", Feed(Rss20), Feed(Atom), Feed(BadDate)}
            AddUrl(f, url)
        Next
        f.btnLoad.PerformClick()

        ' d formats a date the way the item date column shows it, so expected and shown text
        ' match; undated items have an empty date column.
        Dim d As Func(Of String, String) = Function(s) Format(CDate(s), "MM/dd HH:mm")
        ' BadDate lists "ok" and "bad" but not "never": its items are kept up to the unreadable
        ' date and the rest is not reached.
        Assert.Equal({"|" & d("2008-07-11T09:00:00") & "|Site10|b10", "|" & d("2008-07-12T09:30:00") & "|Site10|d10",
                      "|" & d("Thu, 10 Jul 2008 08:00:00 GMT") & "|Site20|c20", "||Site20|a20",
                      "|" & d("2008-07-13T08:00:00") & "|SiteAtom|e1", "||Bad|ok", "||Bad|bad"}, Rows(f.lvRss))
        Dim u As ListViewItem.ListViewSubItemCollection = f.lvUrl.Items(0).SubItems
        Assert.Equal({"Site10", d("2008-07-12T10:00:00"), "成功"}, {u(1).Text, u(2).Text, u(4).Text})
        ' Only the MM/dd part of the load time is compared, so the check does not depend on the
        ' seconds.
        Assert.Equal(Format(Now, "MM/dd"), u(3).Text.Substring(0, 5))
        Assert.Equal({"", "", "失敗"}, {f.lvUrl.Items(1).SubItems(1).Text, f.lvUrl.Items(1).SubItems(2).Text, f.lvUrl.Items(1).SubItems(4).Text})
        Assert.Equal({d("Sat, 12 Jul 2008 10:00:00 GMT"), "成功"}, {f.lvUrl.Items(2).SubItems(2).Text, f.lvUrl.Items(2).SubItems(4).Text})
        Assert.Equal({"Bad", "失敗"}, {f.lvUrl.Items(4).SubItems(1).Text, f.lvUrl.Items(4).SubItems(4).Text})
        f.Close()
    End Sub

    <Fact>
    Sub ColumnClickSortsByDateFeedOrTitle()
        Dim f As frmTop = LoadSample()
        ' OnColumnClick is protected, so it is called by reflection to raise ColumnClick as a
        ' header click would.
        Dim click As Action(Of Integer) = Sub(c) GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lvRss, {New ColumnClickEventArgs(c)})
        Dim titles As Func(Of String) = Function() String.Join(" ", Array.ConvertAll(Rows(f.lvRss), Function(r) r.Split("|"c)(3)))
        click(3)
        Assert.Equal("a20 b10 c20 d10 e1", titles())
        ' Date order is newest first, with the undated a20 last.
        click(1)
        Assert.Equal("e1 d10 b10 c20 a20", titles())
        ' Feed title order, Site10, Site20, SiteAtom.
        click(2)
        Assert.Equal("b10 d10 c20 a20 e1", titles())
        f.Close()
    End Sub

    <Fact>
    Sub DisplayShowsEachRowInTurnAndStartsAgainAfterTheLast()
        ' The board's shown text is read from the console output, so Console.Out is swapped for a
        ' StringWriter and put back in Finally.
        Dim board As New StringWriter
        Dim out As TextWriter = Console.Out
        Console.SetOut(board)
        Try
            Dim f As frmTop = OpenTop()
            AddUrl(f, Feed(Rss20))
            f.btnStart.PerformClick()
            ' Start marks row 0 and shows its title at once.
            Assert.Equal(0, Marked(f))
            Assert.Equal("c20", board.ToString().Trim())
            ' Each line ends on its own within the wait; after the last row the feeds are read
            ' again and row 0 is marked anew, giving c20, a20, c20.
            Assert.True(WaitFor(Function() Marked(f) = 1, 3))
            Assert.True(WaitFor(Function() Marked(f) = 0, 3))
            Assert.Equal({"c20", "a20", "c20"}, board.ToString().Trim().Split({Environment.NewLine}, StringSplitOptions.None))
            f.btnStop.PerformClick()
            ' Stop clears the mark, and none comes back within a second.
            Assert.Equal(-1, Marked(f))
            Assert.False(WaitFor(Function() Marked(f) <> -1, 1))
            f.Close()
        Finally
            Console.SetOut(out)
        End Try
    End Sub

    <Fact>
    Sub AutoScrollBringsTheMarkedRowIntoView()
        Dim items As String = ""
        ' Forty items make the list taller than its view so that it can scroll.
        For i As Integer = 1 To 40
            items &= "<item><title>t" & i & "</title></item>"
        Next
        Dim f As frmTop = OpenTop()
        AddUrl(f, Feed("<rss><channel><title>Many</title>" & items & "</channel></rss>"))
        Assert.True(f.cbAutoScroll.Checked)
        ' With auto-scroll off the scroll to the last row holds; DoEvents lets it take effect.
        f.cbAutoScroll.Checked = False
        f.StartDisplay()
        f.lvRss.EnsureVisible(39)
        Application.DoEvents()
        Assert.NotEqual(0, f.lvRss.TopItem.Index)
        ' Turning auto-scroll on scrolls back to the marked row 0.
        f.cbAutoScroll.Checked = True
        Application.DoEvents()
        Assert.Equal(0, f.lvRss.TopItem.Index)
        f.StopDisplay()
        f.Close()
    End Sub

    <Fact>
    Sub RssViewOpensOnTheSelectedFeedOrSaysThatNoneIsSet()
        Dim f As frmTop = OpenTop()
        Dim url As String = Feed(Rss20)
        OnDialog(Of frmRssView)(Sub(d)
                                    ' With nothing selected the empty URL gives this title.
                                    Assert.Equal("RSS調査: URLが設定されていません。", d.Text)
                                    d.btnClose.PerformClick()
                                End Sub)
        f.btnRssView.PerformClick()
        AddUrl(f, url).Selected = True
        OnDialog(Of frmRssView)(Sub(d)
                                    Assert.Equal("RSS調査 " & url, d.Text)
                                    Assert.Equal("rss", d.treeXml.Nodes(0).Nodes(0).Text)
                                    Assert.Equal("Site20", d.treeRss.Nodes(0).Nodes(0).Text)
                                    Assert.Contains("c20", d.txtRss.Text)
                                    d.btnClose.PerformClick()
                                End Sub)
        f.btnRssView.PerformClick()
        AddUrl(f, Feed(Atom)).Selected = True
        Dim link As String = Nothing
        ' act leaves the dialog open; OnDialog closes it after the entry's link node is read.
        OnDialog(Of frmRssView)(Sub(d) link = d.treeRss.Nodes(0).Nodes(2).Nodes(1).Text)
        f.btnRssView.PerformClick()
        Assert.Equal("http://localhost/a", link)
        f.Close()
    End Sub

    <Fact>
    Sub RssTextClosesWithOkOnItsButton()
        ' frmRssText is shown on its own; its Close button ends it with OK.
        OnDialog(Of frmRssText)(Sub(d) d.btnClose.PerformClick())
        Using d As New frmRssText
            Assert.Equal(DialogResult.OK, d.ShowDialog())
        End Using
    End Sub

    <Fact>
    Sub VersionOpensFrmVersion()
        Dim f As frmTop = OpenTop()
        Dim shown As String = Nothing
        OnDialog(Of frmVersion)(Sub(d) shown = d.tbVersion.Text)
        f.btnVersion.PerformClick()
        Assert.Equal(sVersion, shown)
        f.Close()
    End Sub
End Class
