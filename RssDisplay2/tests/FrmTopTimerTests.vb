''' <summary>
''' Tests frmTop's timer list through the frmTimer dialog: adding, editing and deleting timers,
''' their firing, and their saving across a restart. AddTimer and EditTimer queue the dialog actions
''' with OnDialog before clicking, since the dialog blocks. Firing is read from the marked display
''' row, -1 meaning none, with a one-item feed so a started display marks row 0. The tests use the
''' same default frmTop and registry key as FrmTopTests.
''' </summary>
Public Class FrmTopTimerTests
    Const OneItem As String = "<rss><channel><title>T</title><item><title>x</title></item></channel></rss>"

    ''' <summary>
    ''' Action index 0 starts the display and 1 stops it, as the row labels show; btnWeekday leaves
    ''' Monday to Friday checked. The returned row is the new timer only when OK added one.
    ''' </summary>
    Private Shared Function AddTimer(ByVal f As frmTop, ByVal hour As Integer, ByVal minute As Integer, ByVal action As Integer, Optional ByVal weekdays As Boolean = False) As TimerItem
        OnDialog(Of frmTimer)(Sub(d)
                                  If weekdays Then d.btnWeekday.PerformClick()
                                  d.cbHour.SelectedIndex = hour
                                  d.cbMinute.SelectedIndex = minute
                                  d.cbAction.SelectedIndex = action
                                  d.btnOk.PerformClick()
                              End Sub)
        f.btnTimerAdd.PerformClick()
        Return f.lvTimer.Items(f.lvTimer.Items.Count - 1)
    End Function

    ''' <summary>
    ''' Clicks one day button and then OK, or, when ok is False, leaves the dialog for OnDialog to
    ''' close, which acts as Cancel.
    ''' </summary>
    Private Shared Sub EditTimer(ByVal f As frmTop, ByVal days As Func(Of frmTimer, Button), ByVal ok As Boolean)
        OnDialog(Of frmTimer)(Sub(d)
                                  days(d).PerformClick()
                                  If ok Then d.btnOk.PerformClick()
                              End Sub)
        f.btnTimerEdit.PerformClick()
    End Sub

    <Fact>
    Sub TimersAreAddedEditedAndDeleted()
        Dim f As frmTop = OpenTop()
        OnDialog(Of frmTimer)(Sub(d)
                                  ' A new TimerItem opens with all days, 12:00 and action 0;
                                  ' Cancel adds nothing.
                                  Assert.Equal({True, True, True, True, True, True, True}, {d.cbSun.Checked, d.cbMon.Checked, d.cbTue.Checked, d.cbWed.Checked, d.cbThr.Checked, d.cbFri.Checked, d.cbSat.Checked})
                                  Assert.Equal({12, 0, 0}, {d.cbHour.SelectedIndex, d.cbMinute.SelectedIndex, d.cbAction.SelectedIndex})
                                  d.btnCancel.PerformClick()
                              End Sub)
        f.btnTimerAdd.PerformClick()
        Assert.Empty(f.lvTimer.Items)

        Dim t As TimerItem = AddTimer(f, 7, 5, 1, weekdays:=True)
        ' Blank check column, days Sunday to Saturday with ＿ for unchecked ones, the hour padded
        ' to two places, then the action label.
        Assert.Equal({"|＿月火水木金＿| 7:05|表示停止"}, Rows(f.lvTimer))
        Assert.True(t.Checked)
        t.Selected = True
        EditTimer(f, Function(d) d.btnWeekEnd, True)
        Assert.Equal("日＿＿＿＿＿土", t.SubItems(1).Text)
        ' Without OK the change is dropped.
        EditTimer(f, Function(d) d.btnAll, False)
        Assert.Equal("日＿＿＿＿＿土", t.SubItems(1).Text)
        EditTimer(f, Function(d) d.btnAll, True)
        Assert.Equal("日月火水木金土", t.SubItems(1).Text)
        EditTimer(f, Function(d) d.btnClearAll, True)
        Assert.Equal("＿＿＿＿＿＿＿", t.SubItems(1).Text)
        f.btnTimerDelete.PerformClick()
        Assert.Empty(f.lvTimer.Items)
        f.Close()
    End Sub

    <Fact>
    Sub CheckedTimersStartAndStopTheDisplayInTheirMinute()
        ' Timers are set to the current minute, so near a minute's end the test first waits into
        ' the next one; at second 52 it sleeps 9 seconds.
        If Now.Second >= 50 Then Threading.Thread.Sleep((61 - Now.Second) * 1000)
        Dim f As frmTop = OpenTop()
        AddUrl(f, Feed(OneItem))
        Dim start As TimerItem = AddTimer(f, Now.Hour, Now.Minute, 0)
        start.Checked = False
        ' An unchecked timer gets no ticks, so nothing fires.
        Assert.False(WaitFor(Function() Marked(f) = 0, 1.5))
        start.Checked = True
        Assert.True(WaitFor(Function() Marked(f) = 0, 2))
        ' A stop timer for the same minute ends the display.
        AddTimer(f, Now.Hour, Now.Minute, 1)
        Assert.True(WaitFor(Function() Marked(f) = -1, 2))
        f.Close()
    End Sub

    <Fact>
    Sub TimerFiresOnlyOnItsDaysAndOncePerMinute()
        Dim f As frmTop = OpenTop()
        AddUrl(f, Feed(OneItem))
        ' A fixed Saturday at 9:30; update is called directly, so the clock and the checked state
        ' play no part.
        Dim saturday As Date = New Date(2008, 7, 12, 9, 30, 0)
        Dim t As TimerItem = New TimerItem
        t.hour = 9
        t.minute = 30
        t.day.dayPattern = TimerDay.Monday Or TimerDay.Sunday
        t.update(saturday)
        Assert.Equal(-1, Marked(f))
        t.day.dayPattern = TimerDay.Saturday
        t.update(saturday)
        Assert.Equal(0, Marked(f))
        f.StopDisplay()
        ' Thirty seconds later in the same minute it does not fire again.
        t.update(saturday.AddSeconds(30))
        Assert.Equal(-1, Marked(f))
        ' An update in another minute lets the same minute fire once more.
        t.update(saturday.AddMinutes(1))
        t.update(saturday)
        Assert.Equal(0, Marked(f))
        f.StopDisplay()
        f.Close()
    End Sub

    <Fact>
    Sub UrlsAndTimersComeBackAfterARestart()
        Dim f As frmTop = OpenTop()
        AddUrl(f, "http://localhost/a.xml")
        AddUrl(f, "http://localhost/b.xml")
        AddTimer(f, 7, 5, 1, weekdays:=True)
        AddTimer(f, 23, 59, 0).Checked = False
        ' Closing saves URLs and timers; OpenTop then keeps them and shows the default form again,
        ' which reads them back with their check states.
        f.Close()

        f = OpenTop(keepSettings:=True)
        Assert.Equal({"http://localhost/a.xml||||", "http://localhost/b.xml||||"}, Rows(f.lvUrl))
        Assert.Equal({"|＿月火水木金＿| 7:05|表示停止", "|日月火水木金土|23:59|表示開始"}, Rows(f.lvTimer))
        Assert.Equal({True, False}, {f.lvTimer.Items(0).Checked, f.lvTimer.Items(1).Checked})
        f.Close()
    End Sub
End Class
