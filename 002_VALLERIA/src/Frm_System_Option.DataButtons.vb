' Handles the data-related buttons of the settings form: restoring default settings, passing path
' text boxes to the library's ReserveAccess, choosing and dropping files into two path boxes, and
' previewing those files. Previewing keeps no separate flag. Each of two labels shows whether its
' file is playing, and each handler stops current playback before acting. Closing the form or the
' player reaching its stopped state resets both labels, so the next click starts playback again.
Imports ADODB '操作数据库需要的类

Partial Public Class Frm_System_Option
    '恢复默认设置
    Private Sub CmdRecoveryDefaultData_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles CmdRecoveryDefaultData.Click
        Try
            ' Only an explicit Yes continues. The settings are not touched until the user
            ' confirms.
            If MsgBox("确定执行恢复默认设置？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "恢复设置") = MsgBoxResult.No Then Exit Sub

            Dim Sys_Setting As New clsSystemSetting
            Sys_Setting.RecoveryDefaultData()
            Sys_Setting = Nothing

            ' Both refreshes run after the defaults are written, so the library cache and the
            ' module's copy pick up the restored values rather than the old ones.
            NewXiteDll.RefreshSystemSetting()
            ModPublic.LoadSystemSetting()

            ' This uses the form's default instance. Its display is refreshed only when it is
            ' visible, so a hidden window is not updated.
            Dim mCtrFrm_Main_SuspensionWindow As Frm_Main_SuspensionWindow = Frm_Main_SuspensionWindow
            Dim m_Visible As Boolean = mCtrFrm_Main_SuspensionWindow.Visible
            If m_Visible = True Then
                mCtrFrm_Main_SuspensionWindow.LunLiudisplayInfo()
            End If
            mCtrFrm_Main_SuspensionWindow = Nothing

            MsgBox("已恢复默认设置！", MsgBoxStyle.Exclamation, "提示")
            ' Closing raises FormClosing, which also stops any preview that is still playing.
            Me.Close()
        Catch ex As Exception
            MsgBox("设置界面恢复默认设置时出现异常：" & ex.Message, MsgBoxStyle.Exclamation, "出错提示")
        End Try
    End Sub
    'END

    '数据库文件备份
    Private Sub CmdOwnerGetAccess_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles CmdOwnerGetAccess.Click
        ' The path text box is handed over as a control, not as its text, together with the fixed
        ' arguments 0 and 1.
        Call NewXiteDll.ReserveAccess(Me.txt_Data_Path, 0, 1)
    End Sub

    Private Sub CmdAccessToExcel_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles CmdAccessToExcel.Click
        Call NewXiteDll.ReserveAccess(Me.txt_SF_File_Path_1, 0, 1)
    End Sub
    'END

    Private Sub CmdEditAnswer_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles CmdEditAnswer.Click

        Dim mE_Txt As TextBox = txt_ListeningPath
        Call SelectFilePath(mE_Txt)


    End Sub

    Private Sub CmdAccessToExcel_T_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles CmdAccessToExcel_T.Click
        Dim mE_Txt As TextBox = txt_FileName_1
        Call SelectFilePath(mE_Txt)
    End Sub

    Private Sub cmd_FuZhuInput_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmd_FuZhuInput.Click
        ' The label text works as a flag. While it still reads 00:00:00, a click starts playing
        ' the listening file. Any other value leads the next click to the Else branch, which only
        ' resets the label and leaves playback stopped.
        Dim mText As Object = Me.lblAllTime.Text
        Ctl_Stop()
        If mText = "00:00:00" Then
            Ctl_Play(Me.txt_ListeningPath.Text, Me.lblAllTime)
        Else
            Me.lblAllTime.Text = "00:00:00"
        End If
        ' Resetting the other label ensures that only one file's label can look active at a time.
        Me.lblRatio.Text = "速度:1"
    End Sub
    Private Sub cmd_FuZhuInput_1_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmd_FuZhuInput_1.Click
        ' This is the same toggle as the first button, keyed on the speed label's default text
        ' instead of the time label.
        Dim mText As Object = Me.lblRatio.Text
        Ctl_Stop()
        If mText = "速度:1" Then
            Ctl_Play(Me.txt_FileName_1.Text, Me.lblRatio)
        Else
            Me.lblRatio.Text = "速度:1"
        End If
        Me.lblAllTime.Text = "00:00:00"
    End Sub

    Private Sub Frm_System_Option_FormClosing(ByVal d As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Ctl_Stop()
        Me.lblAllTime.Text = "00:00:00"
        Me.lblRatio.Text = "速度:1"
        Exit Sub
    End Sub
    '播放控件
    Private Sub AxWindowsMediaPlayer1_PlayStateChange(ByVal d As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        Try
            Dim player As AxWMPLib.AxWindowsMediaPlayer = Me.AxWindowsMediaPlayer1
            ' Every state change raises this event, but only the stopped state resets the labels.
            ' Pausing or buffering leaves them unchanged.
            Dim result As Boolean = (player.playState = WMPLib.WMPPlayState.wmppsStopped)
            If result Then
                Ctl_Stop()
                Me.lblAllTime.Text = "00:00:00"
                lblRatio.Text = "速度:1"

            End If
            player = Nothing

        Catch ex As Exception
            Dim strException As String = "文件播放时出现异常：" + ex.Message
            MsgBox(strException, MsgBoxStyle.Exclamation, "出错提示")
            Exit Sub
        End Try
    End Sub
    '拖拽
    Private Sub txt_ListeningPath_DragEnter(ByVal d As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txt_ListeningPath.DragEnter
        Try
            ' Only file-drop data gets an effect. For any other data the effect stays None, so
            ' WinForms never raises DragDrop for it.
            Dim r As Boolean = e.Data.GetDataPresent(DataFormats.FileDrop, False)
            If r Then e.Effect = DragDropEffects.All
        Catch Ex As Exception
            Dim strException As String = "处理听力文件拖放时出现异常：" + Ex.Message
            MsgBox(strException, MsgBoxStyle.Exclamation, "出错提示")
            Exit Sub
        End Try
    End Sub

    Private Sub txt_ListeningPath_DragDrop(ByVal d As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txt_ListeningPath.DragDrop
        ' The drop event and the target text box are passed on with Nothing and 0 as the remaining
        ' arguments.
        Call NewXiteDll.DoDragDrop(e, Me.txt_ListeningPath, Nothing, 0)
    End Sub

    Private Sub Txt_FileName_1_DragEnter(ByVal d As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txt_FileName_1.DragEnter
        Try
            Dim r As Boolean = e.Data.GetDataPresent(DataFormats.FileDrop, False)
            If r Then
                e.Effect = DragDropEffects.All
            End If
        Catch ex As Exception
            Dim strException As String = "处理听力文件拖放时出现异常：" + ex.Message
            MsgBox(strException, MsgBoxStyle.Exclamation, "出错提示")
            Exit Sub
        End Try
    End Sub
    Private Sub Txt_FileName_1_DragDrop(ByVal d As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txt_FileName_1.DragDrop
        Call NewXiteDll.DoDragDrop(e, Me.txt_FileName_1, Nothing, 0)
    End Sub
End Class
