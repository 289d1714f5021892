''' <summary>
''' The main window: feed URLs, their items, the board display and the timers. The URLs and the
''' timers are kept under HKEY_CURRENT_USER\Software\RssDisplay2.
''' </summary>
Public Class frmTop
    ''' <summary>
    ''' Registry path under HKEY_CURRENT_USER that Load and FormClosed share; the tests' OpenTop
    ''' removes this same subkey to start with no saved settings.
    ''' </summary>
    Private Const sRegKey As String = "Software\RssDisplay2"
    ''' <summary>
    ''' Holds the marked row of lvRss; LoadRss, the sort handler, the display methods and the board
    ''' callback all set, move or clear the mark through it.
    ''' </summary>
    Private curLine As CurLine
    ' True from StartDisplay until StopDisplay.
    Private bDisplay As Boolean = False

    ''' <summary>
    ''' CreateSubKey opens the key or makes an empty one, so on a first run both counts default to 0
    ''' and the loops add nothing. URLs go through AddUrl, so their four status columns stay blank
    ''' until LoadRss fills them.
    ''' </summary>
    Private Sub frmTop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.Name & " " & My.Resources.Version
        curLine = New CurLine(lvRss)
        cbAutoScroll.Checked = curLine.AutoScroll

        Dim key As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(sRegKey)
        For i As Integer = 0 To CInt(key.GetValue("nUrl", 0)) - 1
            AddUrl(CStr(key.GetValue("sUrl_" & i, "")))
        Next
        For i As Integer = 0 To CInt(key.GetValue("nTimer", 0)) - 1
            lvTimer.Items.Add(TimerItem.loadFromRegistry(key, i))
        Next
        key.Close()
    End Sub

    ''' <summary>
    ''' Each count is written with its list and each value is named by its position, so Load reads
    ''' back exactly that many in the same order; values past the count from a longer earlier list
    ''' stay in the key but Load never reads them.
    ''' </summary>
    Private Sub frmTop_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim key As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(sRegKey)
        key.SetValue("nUrl", lvUrl.Items.Count)
        For i As Integer = 0 To lvUrl.Items.Count - 1
            key.SetValue("sUrl_" & i, lvUrl.Items(i).Text)
        Next
        key.SetValue("nTimer", lvTimer.Items.Count)
        For i As Integer = 0 To lvTimer.Items.Count - 1
            CType(lvTimer.Items(i), TimerItem).saveToRegistry(key, i)
        Next
        key.Close()
    End Sub

    ' URL
    Private Sub AddUrl(ByVal url As String)
        ' Five columns: the URL, then feed title, feed date, load time and result, which LoadRss
        ' writes as SubItems(1) to (4), so the row must keep all five.
        lvUrl.Items.Add(New ListViewItem(New String() {url, "", "", "", ""}))
    End Sub

    ' Returns the edited URL on OK, Nothing on Cancel.
    Private Function EditUrl(ByVal url As String) As String
        ' A new dialog per call; Nothing on Cancel lets callers tell it apart from an empty URL
        ' accepted with OK.
        Dim f As frmUrlEdit = New frmUrlEdit
        f.Url = url
        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Return f.Url
        End If
        Return Nothing
    End Function

    Private Sub btnUrlAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrlAdd.Click
        ' On Cancel EditUrl gives Nothing and no row is added.
        Dim url As String = EditUrl("")
        If url IsNot Nothing Then AddUrl(url)
    End Sub

    Private Sub btnUrlEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrlEdit.Click
        ' Only the first selected row is edited; with none selected no dialog opens.
        If lvUrl.SelectedItems.Count = 0 Then Return
        Dim url As String = EditUrl(lvUrl.SelectedItems(0).Text)
        If url IsNot Nothing Then lvUrl.SelectedItems(0).Text = url
    End Sub

    Private Sub btnUrlDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrlDelete.Click
        If lvUrl.SelectedItems.Count > 0 Then lvUrl.SelectedItems(0).Remove()
    End Sub

    Private Sub btnRssView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRssView.Click
        Dim f As frmRssView = New frmRssView
        ' With no selected row the view gets an empty URL, and the tests show it then says in its
        ' title that none is set.
        f.Url = ""
        If lvUrl.SelectedItems.Count > 0 Then f.Url = lvUrl.SelectedItems(0).Text
        f.ShowDialog(Me)
    End Sub

    ' RSS
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        LoadRss()
    End Sub

    ''' <summary>
    ''' Reads every feed in lvUrl's order into lvRss. While displaying, the board goes on from the
    ''' first row; with no rows the display ends.
    ''' </summary>
    Private Sub LoadRss()
        ' The mark is cleared before the rows go, so curLine never points at a removed row.
        curLine.ClearCurLine()
        lvRss.Items.Clear()
        For i As Integer = 0 To lvUrl.Items.Count - 1
            Dim rss As Rss = New Rss
            rss.idx = i
            ' Any exception from Load or ParseXml only marks the feed failed; the row is still
            ' written from what the Rss holds, so an unreadable file shows blank title and date
            ' with 失敗, and the next feed is still read.
            Try
                rss.Load(lvUrl.Items(i).Text)
                rss.ParseXml()
            Catch
                ' The items read before the failure stay listed.
                rss.Successed = False
            End Try
            Dim row As ListViewItem = lvUrl.Items(i)
            row.SubItems(1).Text = rss.Title
            row.SubItems(2).Text = rss.DateStr()
            ' Utime is shown as month/day and time of day; the tests find it carrying the date of
            ' the load.
            row.SubItems(3).Text = Format(rss.Utime, "MM/dd HH:mm:ss")
            row.SubItems(4).Text = IIf(rss.Successed, "成功", "失敗")
            For j As Integer = 0 To rss.items.Count - 1
                Dim item As RssItem = rss.items(j)
                item.idx = j
                ' Column 0 is left blank, then item date, feed title and item title; ShowCurLine
                ' sends column 3 to the board.
                Dim li As ListViewItem = New ListViewItem(New String() {"", item.dateStr(), rss.Title, item.Title})
                li.Tag = item
                lvRss.Items.Add(li)
            Next
        Next
        ' The flag survives only if rows exist, so a load with no feeds, or only failed or empty
        ' ones, ends the display, since ShowCurLine needs a marked row. A load while stopped keeps
        ' it False.
        bDisplay = bDisplay AndAlso lvRss.Items.Count > 0
        If bDisplay Then
            curLine.SetCurLine(0)
            ShowCurLine()
        End If
    End Sub

    Private Sub lvRss_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvRss.ColumnClick
        ' The marked row keeps its mark where the sort moves it.
        Dim cur As ListViewItem = Nothing
        ' The marked item is held as an object because sorting changes indexes; its new Index
        ' re-marks it afterwards.
        If curLine.Selected Then cur = curLine.GetCurLine()
        ' Assigning the sorter sorts the list at once by the clicked column; the tests show title,
        ' date and feed order for columns 3, 1 and 2.
        lvRss.ListViewItemSorter = New RssItemComparer(e.Column)
        If cur IsNot Nothing Then curLine.SetCurLine(cur.Index)
    End Sub

    ' Display
    Public Sub StartDisplay()
        ' The flag must be set before LoadRss, which reads it to decide whether to mark row 0 and
        ' show it.
        bDisplay = True
        LoadRss()
    End Sub

    Public Sub StopDisplay()
        ' Cleared before Cancel so that any DispStateChanged that follows returns at its first
        ' check instead of showing another row.
        bDisplay = False
        AxDenkow41.Cancel()
        curLine.ClearCurLine()
    End Sub

    Private Sub ShowCurLine()
        ' Callers reach this only with a row marked: LoadRss after finding rows, and the board
        ' callback after MoveNext.
        AxDenkow41.Show(curLine.GetCurLine().SubItems(3).Text)
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        StartDisplay()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopDisplay()
    End Sub

    ''' <summary>
    ''' Once the board is idle the next row is shown; after the last row the feeds are read again.
    ''' </summary>
    Private Sub AxDenkow41_DispStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxDenkow41.DispStateChanged
        ' While stopped, or while the board is still running a line, the event is ignored, so only
        ' an idle board advances the display.
        If Not bDisplay OrElse AxDenkow41.IsRunning() Then Return
        ' After the last row the feeds are read again, which re-marks row 0; with one feed of two
        ' items the board shows item 1, item 2, item 1 and so on.
        If curLine.IsLast() Then
            LoadRss()
        Else
            curLine.MoveNext()
            ShowCurLine()
        End If
    End Sub

    Private Sub cbAutoScroll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAutoScroll.CheckedChanged
        ' The setting is stored and then applied at once, so turning it on brings the marked row
        ' into view straight away.
        curLine.AutoScroll = cbAutoScroll.Checked
        curLine.AutoScrollAction()
    End Sub

    ' Timer
    Private Function EditTimer(ByVal t As TimerItem) As Boolean
        ' loadTimer must come before ShowDialog because the dialog's Load and OK both work on that
        ' same TimerItem.
        Dim f As frmTimer = New frmTimer
        f.loadTimer(t)
        ' On OK the dialog has already set the timer checked and not done; saveTimer then copies
        ' days, time and action and refreshes the row. On Cancel the timer is untouched.
        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            f.saveTimer(t)
            Return True
        End If
        Return False
    End Function

    Private Sub btnTimerAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAdd.Click
        Dim t As TimerItem = New TimerItem
        ' The new timer joins the list only on OK, so a cancelled Add leaves nothing behind.
        If EditTimer(t) Then lvTimer.Items.Add(t)
    End Sub

    Private Sub btnTimerEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerEdit.Click
        ' The result is not needed: the item is edited in place and saveTimer refreshes its row.
        If lvTimer.SelectedItems.Count > 0 Then EditTimer(lvTimer.SelectedItems(0))
    End Sub

    Private Sub btnTimerDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerDelete.Click
        If lvTimer.SelectedItems.Count > 0 Then lvTimer.SelectedItems(0).Remove()
    End Sub

    Private Sub timerClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerClock.Tick
        ' Only checked timers get the current time; TimerItem.update decides whether this tick
        ' fires its action.
        For Each t As TimerItem In lvTimer.CheckedItems
            t.update(Now)
        Next
    End Sub

    Private Sub btnVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVersion.Click
        Dim f As frmVersion = New frmVersion
        f.ShowDialog(Me)
    End Sub
End Class
