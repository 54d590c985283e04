''' <summary>
''' 关于: the product name and version (GlobalDefinitions.VersionInfo).
''' </summary>
Public Class Frm_About
    Private Sub Frm_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelVersion.Text = SharedState.VersionInfo
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub
End Class
