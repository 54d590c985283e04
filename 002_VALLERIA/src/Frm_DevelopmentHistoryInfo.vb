''' <summary>
''' Displays text in rtxtInfo as a closable dialog; pressing Ctrl+C in the text clears the
''' clipboard, and closing the form passes it to FormHelper.ReleaseForm.
''' </summary>
Public Class Frm_DevelopmentHistoryInfo

#Region "编辑状态事件"
    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub
#End Region

    Private Sub rtxtInfo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtxtInfo.KeyUp
        ' This is checked on key release, so Ctrl must still be held when C comes up, or the
        ' clipboard stays untouched.
        Dim cpCopy As Boolean = e.KeyCode = Keys.C And e.Control
        If cpCopy Then
            '按下 Ctrl+C 时清空剪贴板；
            Clipboard.Clear()
        End If
    End Sub

    Private Sub Frm_DevelopmentHistoryInfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FormHelper.ReleaseForm(Me)
    End Sub
End Class
