''' <summary>
''' Dialog that asks for a rose count and an always-on-top choice, then hands both to
''' ScreenRoseHelper and opens the big-screen rose form; every load and close is written to the
''' module use log.
''' </summary>
Public Class Frm_ScreenRoseFlowerNumSelected

    Private Sub CmdConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Try
            If MsgBox("只能支持两台电脑使用本软件和接入手机用户，一台作为总控台及点单区，另一台作为大屏幕示意区。是否继续？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = vbNo Then
                Exit Sub
            End If

            Dim intRoseNumCnt As Integer
            Dim bLayoutOverlap As Boolean
            ' Both values are read from the controls before Me.Close(), and only then passed on,
            ' marked as open and shown.
            intRoseNumCnt = Me.nudRoseNum.Value
            bLayoutOverlap = Me.cbDisplayTopmostAlways.Checked
            Me.Close()
            ScreenRoseHelper.SetScreenRoseParam(intRoseNumCnt, bLayoutOverlap)
            Frm_Main.isOpenScreenAllRoseForm = True
            ScreenRoseHelper.ShowScreenAllRoseForm()

        Catch ex As Exception
            ' Any exception from these steps is shown in a message box rather than rethrown.
            MsgBox("设置成功后运行本软件报错！原因：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ScreenRoseFlowerNumSelected_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RegisterHelper.ModuleUseLog.Insert(RegisterHelper.ModuleUseLog.Get_module_name(Me.Name), "启动地址分配窗体加载事件")
        With Me
            ' Each load resets the defaults to 99 roses and not topmost.
            Me.nudRoseNum.Value = 99
            Me.cbDisplayTopmostAlways.Checked = False
        End With
    End Sub

    Private Sub Frm_ScreenRoseFlowerNumSelected_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Both buttons end in Me.Close(), so this close entry is logged whether the user confirms
        ' or cancels.
        RegisterHelper.ModuleUseLog.Insert(RegisterHelper.ModuleUseLog.Get_module_name(Me.Name), "启动地址分配窗体关闭事件")
    End Sub
End Class
