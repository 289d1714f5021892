''' <summary>
''' Edits one URL. The caller sets Url before showing the dialog, and Load copies it into the text
''' box. OK writes the edited text back to Url and returns OK, while Cancel leaves Url unchanged.
''' </summary>
Public Class frmUrlEdit
    Public Url As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Url = txtUrl.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmUrlEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUrl.Text = Url
    End Sub
End Class
