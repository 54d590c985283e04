' Hides WWBB_TooltipOBJ for this form when the form starts closing or the mouse moves over
' CmdClose. Any exception from Hide appears in an exclamation message box, prefixed with
' cs_Sys_MsgBoxStyle and titled cs_sys_MsgBoxTitle.
Partial Class Frm_ShouZhiPlan_Add
    Inherits System.Windows.Forms.Form

    Private Sub Frm_ShouZhiPlan_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            WWBB_TooltipOBJ.Hide(Me)
        Catch ex As Exception
            MsgBox(cs_Sys_MsgBoxStyle + ex.Message, MsgBoxStyle.Exclamation, cs_sys_MsgBoxTitle)
        End Try
    End Sub

    Private Sub btn_cancel_MouseMove(sender As Object, e As MouseEventArgs) Handles CmdClose.MouseMove
        Try
            WWBB_TooltipOBJ.Hide(Me)
        Catch ex As Exception
            MsgBox(cs_Sys_MsgBoxStyle + ex.Message, MsgBoxStyle.Exclamation, cs_sys_MsgBoxTitle)
        End Try
    End Sub
End Class
