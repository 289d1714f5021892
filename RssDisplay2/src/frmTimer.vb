''' <summary>
''' A dialog for editing one TimerItem. The caller passes the item in with loadTimer before the form
''' loads. Load then fills the hour (0–23), minute (0–59) and action lists, and copies that item's
''' days, time and action into the controls. OK marks the stored item as checked and not done, then
''' closes with DialogResult.OK; Cancel only closes with Cancel. saveTimer writes the current
''' control values into whatever item it is given, independent of the timer field.
''' </summary>
Public Class frmTimer

    ''' <summary>
    ''' The item handed in by loadTimer, which Load and OK read; Nothing until loadTimer is called.
    ''' </summary>
    Private timer As TimerItem
    Private Sub frmTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 時
        For i As Integer = 0 To 23
            cbHour.Items.Add(i)
        Next
        ' 分
        For i As Integer = 0 To 59
            cbMinute.Items.Add(i)
        Next
        ' AC
        cbAction.Items.Add(TimerAction.AcStart)
        cbAction.Items.Add(TimerAction.AcStop)
        ' NULLなら？
        If timer Is Nothing Then
        Else
            Dim d As TimerDay
            d = timer.day

            cbSun.Checked = d.IsChecked(DayOfWeek.Sunday)
            cbMon.Checked = d.IsChecked(DayOfWeek.Monday)
            cbTue.Checked = d.IsChecked(DayOfWeek.Tuesday)
            cbWed.Checked = d.IsChecked(DayOfWeek.Wednesday)
            cbThr.Checked = d.IsChecked(DayOfWeek.Thursday)
            cbFri.Checked = d.IsChecked(DayOfWeek.Friday)
            cbSat.Checked = d.IsChecked(DayOfWeek.Saturday)

            ' Each list holds 0..n in order, so the index equals the value: hour 7 selects index
            ' 7, whose item is 7.
            cbHour.SelectedIndex = timer.hour
            cbMinute.SelectedIndex = timer.minute
            ' AcStart was added first and AcStop second, so this works only if action.id is 0 or 1
            ' and matches that order.
            cbAction.SelectedIndex = timer.action.id

        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' Changes the loaded item itself, so loadTimer must have been called first.
        timer.Checked = True
        timer.done = False

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub loadTimer(ByVal t As TimerItem)
        timer = t
    End Sub

    Public Sub saveTimer(ByVal t As TimerItem)
        t.day.setDay(TimerDay.Sunday, cbSun.Checked)
        t.day.setDay(TimerDay.Monday, cbMon.Checked)
        t.day.setDay(TimerDay.Tuesday, cbTue.Checked)
        t.day.setDay(TimerDay.Wednesday, cbWed.Checked)
        t.day.setDay(TimerDay.Thursday, cbThr.Checked)
        t.day.setDay(TimerDay.Friday, cbFri.Checked)
        t.day.setDay(TimerDay.Saturday, cbSat.Checked)

        ' SelectedIndex is -1 if nothing is selected, and that -1 would be stored as the hour or
        ' minute.
        t.hour = cbHour.SelectedIndex
        t.minute = cbMinute.SelectedIndex
        t.action = cbAction.SelectedItem

        t.updateSubitems()

    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        cbSun.Checked = True
        cbMon.Checked = True
        cbTue.Checked = True
        cbWed.Checked = True
        cbThr.Checked = True
        cbFri.Checked = True
        cbSat.Checked = True
        cbSun.Checked = True

    End Sub

    Private Sub btnWeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeekEnd.Click
        cbSun.Checked = False
        cbMon.Checked = False
        cbTue.Checked = False
        cbWed.Checked = False
        cbThr.Checked = False
        cbFri.Checked = False
        ' Only Saturday and Sunday end up checked.
        cbSat.Checked = True
        cbSun.Checked = True
    End Sub

    Private Sub btnWeekday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeekday.Click
        cbSun.Checked = True
        cbMon.Checked = True
        cbTue.Checked = True
        cbWed.Checked = True
        cbThr.Checked = True
        cbFri.Checked = True
        cbSat.Checked = False
        ' Sunday is assigned twice and the later False wins, so only Monday to Friday end up
        ' checked.
        cbSun.Checked = False
    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        cbSun.Checked = False
        cbMon.Checked = False
        cbTue.Checked = False
        cbWed.Checked = False
        cbThr.Checked = False
        cbFri.Checked = False
        cbSat.Checked = False
        cbSun.Checked = False
    End Sub
End Class
