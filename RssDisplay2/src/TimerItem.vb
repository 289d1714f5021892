''' <summary>
''' A list view row for one scheduled timer, holding its days, hour, minute and action. Its
''' sub-items show these values, and it saves and loads them under registry value names that end in
''' the row index. update is called with the current time and runs the action once while the minute
''' matches.
''' </summary>
Public Class TimerItem
    Inherits ListViewItem
    Public day As TimerDay = New TimerDay()
    Public hour As Integer = 12
    Public minute As Integer = 0
    Public action As TimerAction = TimerAction.AcStart
    Public done As Boolean

    Public Sub New()
        MyBase.New()
        ' Three sub-items are added so that indexes 1 to 3 exist before updateSubitems writes
        ' them.
        SubItems.Add(New ListViewItem.ListViewSubItem())
        SubItems.Add(New ListViewItem.ListViewSubItem())
        SubItems.Add(New ListViewItem.ListViewSubItem())
        updateSubitems()
        Me.Checked = True
    End Sub

    ''' <summary>
    ''' Call this after changing day, hour, minute or action so that the columns stay in step.
    ''' </summary>
    Public Sub updateSubitems()
        SubItems(1).Text = day.toString()
        ' For example, hour 9 and minute 5 show as " 9:05".
        SubItems(2).Text = String.Format("{0,2}:{1:D2}", hour, minute)
        SubItems(3).Text = action.toString()
    End Sub

    Public Sub saveToRegistry(ByVal key As Microsoft.Win32.RegistryKey, ByVal i As Integer)
        key.SetValue("bTimer_" & i, Checked)
        key.SetValue("nTimerDay_" & i, day.dayPattern)
        key.SetValue("nTimerHour_" & i, hour)
        key.SetValue("nTimerMinute_" & i, minute)
        key.SetValue("nTimerAction_" & i, action.id)
    End Sub

    Public Shared Function loadFromRegistry(ByVal key As Microsoft.Win32.RegistryKey, ByVal i As Integer) As TimerItem
        Dim t As TimerItem = New TimerItem()
        t.Checked = CBool(key.GetValue("bTimer_" & i, 1))
        ' A missing day value gives 0, which selects no days.
        t.day.dayPattern = CInt(key.GetValue("nTimerDay_" & i, 0))
        t.hour = CInt(key.GetValue("nTimerHour_" & i, 0))
        t.minute = CInt(key.GetValue("nTimerMinute_" & i, 0))
        t.action = TimerAction.getById(CInt(key.GetValue("nTimerAction_" & i, 0)))
        t.updateSubitems()
        Return t
    End Function

    Public Sub update(ByVal t As DateTime)
        ' done is set after the action fires, so repeated calls in the same minute do not run it
        ' again. It is cleared once the time no longer matches.
        If day.isChecked(t.DayOfWeek) And hour = t.Hour And minute = t.Minute Then
            If Not done Then
                action.exec()
                done = True
            End If
        Else
            done = False
        End If
    End Sub
End Class
