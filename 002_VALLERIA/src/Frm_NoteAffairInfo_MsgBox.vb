''' <summary>
''' Puts the caller-supplied strMsgBox text into rtbDataView whenever the form is activated, offers
''' select-all, copy and font-size commands on that view, and closes on confirm.
''' </summary>
Public Class Frm_NoteAffairInfo_MsgBox
    ''' <summary>
    ''' Must be set before the form is shown, because it is read on each activation and later
    ''' changes appear only when the form is next activated.
    ''' </summary>
    Public strMsgBox As String

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub

    Private Sub Frm_NoteAffairInfo_MsgBox_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            rtbDataView.Text = strMsgBox
        Catch ex As Exception
            MsgBox("显示消息资料时出错：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub cmSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub cmCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmCopy.Click
        rtbDataView.Copy()
    End Sub

    Private Sub cmMagnify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmMagnify.Click
        ' The font commands pass the view control itself to YesNo.
        YesNo.MagnifyFont(rtbDataView)
    End Sub

    Private Sub cmShrink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmShrink.Click
        YesNo.ShrinkFont(rtbDataView)
    End Sub

    Private Sub cmRecovery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmRecovery.Click
        YesNo.RecoveryFont(rtbDataView)
    End Sub

End Class
