''' <summary>
''' Holds a set of weekdays as a bit mask, from bit 0 for Sunday to bit 6 for Saturday, with a
''' display name. ToString renders the mask as seven characters, and the Is tests and setDay read or
''' change that one mask.
''' </summary>
Public Class TimerDay
    Public Const Sunday As Integer = 1 << 0
    Public Const Monday As Integer = 1 << 1
    Public Const Tuesday As Integer = 1 << 2
    Public Const Wednesday As Integer = 1 << 3
    Public Const Thursday As Integer = 1 << 4
    Public Const Friday As Integer = 1 << 5
    Public Const Saturday As Integer = 1 << 6
    ''' <summary>
    ''' The seven lowest bits are set, one for each day of the week.
    ''' </summary>
    Public Const All As Integer = &H7F
    Public dayPattern As Integer
    Public name As String

    Public Sub New()
        dayPattern = All
        name = "すべて"
    End Sub

    Public Sub New(ByVal p As Integer, ByVal n As String)
        dayPattern = p
        name = n
    End Sub

    ''' <summary>
    ''' Returns c when bit m is set in pat, otherwise a placeholder, so ToString always gives seven
    ''' characters.
    ''' </summary>
    Private Function dayTest(ByVal pat As Integer, ByVal m As Integer, ByVal c As String)
        If pat And m Then
            Return c
        Else
            Return "＿"
        End If
    End Function

    Public Overrides Function ToString() As String
        Dim s As String = ""
        s += dayTest(dayPattern, Sunday, "日")
        s += dayTest(dayPattern, Monday, "月")
        s += dayTest(dayPattern, Tuesday, "火")
        s += dayTest(dayPattern, Wednesday, "水")
        s += dayTest(dayPattern, Thursday, "木")
        s += dayTest(dayPattern, Friday, "金")
        s += dayTest(dayPattern, Saturday, "土")
        Return s
    End Function

    ''' <summary>
    ''' d is a day index from 0 for Sunday to 6 for Saturday, the same order as DayOfWeek. For
    ''' example, d = 1 tests bit 1 &lt;&lt; 1, which is Monday. An index outside 0 to 6 returns
    ''' False.
    ''' </summary>
    Public Function IsChecked(ByVal d As Integer) As Boolean
        If d < 0 Or d > 6 Then
            Return False
        End If
        If dayPattern And (1 << d) Then
            Return True
        End If
        Return False
    End Function

    Public Function IsAllDay() As Boolean
        Return dayPattern = All
    End Function

    Public Function IsWeekday() As Boolean
        ' The mask is All with bits 0 and 6 cleared, which is &H3E. Only an exact match counts, so
        ' Monday to Saturday is not a weekday pattern.
        Return dayPattern = (All And (Not (Sunday Or Saturday)))
    End Function

    Public Function IsWeekEnd() As Boolean
        Return dayPattern = (Sunday Or Saturday)
    End Function

    ''' <summary>
    ''' d is a bit mask such as Monday, not the 0 to 6 index that IsChecked takes. Several bits can
    ''' be set or cleared in one call.
    ''' </summary>
    Public Sub setDay(ByVal d As Integer, ByVal b As Boolean)
        If b Then
            dayPattern = dayPattern Or d
        Else
            dayPattern = dayPattern And (Not d)
        End If
    End Sub
End Class
