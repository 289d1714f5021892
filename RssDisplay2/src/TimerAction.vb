''' <summary>
''' Represents one of two timer actions, start or stop display, each a shared instance with an
''' integer id and a display name. getById turns a saved id back into the shared instance, and exec
''' calls the matching start or stop method on frmTop.
''' </summary>
Public Class TimerAction
    Public id As Integer
    Public name As String
    Const id_start As Integer = 0
    Const id_stop As Integer = 1

    ''' <summary>
    ''' Saved timers store only the id, so id_start and id_stop must keep their values.
    ''' </summary>
    Public Shared AcStart As TimerAction = New TimerAction(id_start, "表示開始")
    Public Shared AcStop As TimerAction = New TimerAction(id_stop, "表示停止")

    Public Sub New(ByVal i As Integer, ByVal n As String)
        id = i
        name = n
    End Sub

    Public Overrides Function toString() As String
        Return Me.name
    End Function

    ''' <summary>
    ''' Any id other than id_start returns AcStop, so an unknown saved id falls back to stopping.
    ''' </summary>
    Public Shared Function getById(ByVal i As Integer) As TimerAction
        If i = id_start Then
            Return AcStart
        Else
            Return AcStop
        End If
    End Function

    ''' <summary>
    ''' An id that matches neither constant does nothing.
    ''' </summary>
    Public Sub exec()
        If id = id_start Then
            frmTop.StartDisplay()
        ElseIf id = id_stop Then
            frmTop.StopDisplay()
        End If
    End Sub
End Class
