''' <summary>
''' Shows the sVersion text from VersionModule when the dialog loads.
''' </summary>
Public Class frmVersion

    Private Sub frmVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbVersion.Text = sVersion
    End Sub
End Class
