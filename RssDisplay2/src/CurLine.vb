' Tracks and paints one highlighted "current" row in a ListView: the row's image index and colors
' switch between a current style and a plain style, while idx and Selected remember which row
' holds the highlight. SetCurLine places the highlight, MoveNext advances it and Clear removes it.
' GetCurLine, IsLast and MoveNext need a row to have been set first and throw otherwise. With
' AutoScroll on, placing or moving the row scrolls it into view.
Imports System.Windows.Forms

Public Class CurLine
    Public ListView As ListView
    Public Selected As Boolean
    Public idx As Integer
    ''' <summary>
    ''' Image-list indices written to ListViewItem.ImageIndex for the plain and the current style.
    ''' </summary>
    Private Const iiNone As Integer = 0
    Private Const iiCur As Integer = 2
    Public CurBackColor As Color = Color.LightYellow
    Public CurForeColor As Color = Color.Blue
    Public NoneBackColor As Color = Color.White
    Public NoneForeColor As Color = Color.Black


    Public AutoScroll As Boolean = True

    ' Constructor
    Sub New(target As ListView)
        ListView = target
    End Sub

    ' Set Curline
    Public Sub SetCurLine(newIdx As Integer)
        ' The previous row is un-highlighted before the new one is painted, so rows set through
        ' this method carry the current style one at a time. An index outside the item range
        ' throws from the Items indexer, leaving Selected False and idx unchanged.
        Clear()
        SelectLine(newIdx, True)
        idx = newIdx
        Selected = True
        If AutoScroll Then ListView.EnsureVisible(idx)
    End Sub

    ' Clear
    Public Sub Clear()
        If Selected Then
            SelectLine(idx, False)
            Selected = False
        End If
    End Sub

    Public Sub ClearAll()
        ' Every row is repainted in the plain style, but idx and Selected keep their values.
        For i As Integer = 0 To ListView.Items.Count - 1
            SelectLine(i, False)
        Next
    End Sub

    ' Select a Line
    Public Sub SelectLine(idx As Integer, Optional b As Boolean = True)
        Dim li As ListViewItem = ListView.Items(idx)
        If b Then
            li.ImageIndex = iiCur
            li.ForeColor = CurForeColor
            li.BackColor = CurBackColor
        Else
            li.ImageIndex = iiNone
            li.ForeColor = NoneForeColor
            li.BackColor = NoneBackColor
        End If
    End Sub

    ' Get Current Line
    Public Function GetCurLine() As ListViewItem
        If Selected Then
            Return ListView.Items(idx)
        Else
            Throw New Exception("表示用に設定されている行がありません")
        End If
    End Function

    ' Is Current the Last
    Public Function IsLast() As Boolean
        If Selected Then
            ' With 3 items and idx 2 this compares 2 = 2, so it returns True.
            Return (ListView.Items.Count - 1) = idx
        Else
            Throw New Exception("表示用に選択されている行がありません")
        End If
    End Function

    ' Move Next
    Public Sub MoveNext()
        If Selected Then
            SelectLine(idx, False)
            ' On the last row idx stays put and the same row is repainted as current; with 3
            ' items, idx 2 remains 2.
            If idx < (ListView.Items.Count - 1) Then
                idx = idx + 1
                If AutoScroll Then ListView.EnsureVisible(idx)
            End If
            SelectLine(idx, True)
        Else
            Throw New Exception("表示用に選択されている行がありません")
        End If
    End Sub

    Public Sub AutoScrollAction()
        If AutoScroll And Selected Then ListView.EnsureVisible(idx)
    End Sub

    Public Sub ClearCurLine()
        If Selected Then
            SelectLine(idx, False)
            Selected = False
        End If
    End Sub
End Class
