''' <summary>
''' Dialog that closes with DialogResult.OK when btnClose is clicked; Cancel_Button_Click closes it
''' with DialogResult.Cancel instead.
''' </summary>
Public Class frmRssText
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
