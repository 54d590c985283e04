' Shows an update prompt whose message text the caller sets through strUpdateAppText before the
' form loads. The confirm button is enabled only when PublicStatic.ReEditReport is True.
' Confirming starts AutoUpdateJALTAZO.exe from the startup folder, closes the form and exits the
' program. The download link only logs the click and closes the form.
Imports System.IO
Public Class Frm_UpdateMsgBox
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load copies it into lblTip_2 once.
    ''' </summary>
    Public strUpdateAppText As String
    Private Sub Frm_UpdateMsgBox_Load() Handles MyBase.Load
        Try
            Me.Activate()

            If PublicStatic.ReEditReport = True Then
                Me.btnConfirm.Enabled = True
                Me.btnConfirm.Focus()
            Else
                Me.btnConfirm.Enabled = False

            End If
          
            lblTip_2.Text = strUpdateAppText
        Catch ex As Exception
            MsgBox("更新更新操作时发生异常" + ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try

    End Sub
    Private Sub link_UpdateList_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkDown.LinkClicked
        Try
            PublicStatic.WriteSysLog("按下下载新版本按钮")
            Me.Close()
        Catch ex As Exception
            MsgBox("打开更新日志列表时发生异常" + ex.Message, MsgBoxStyle.Exclamation, "系统提示")
        End Try
    End Sub
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click


        Try
            Dim strUpdateAppPath As String = Application.StartupPath + "\AutoUpdateJALTAZO.exe"

            ' If the updater is absent, the form closes and the program keeps running.
            If System.IO.File.Exists(strUpdateAppPath) = False Then
                MsgBox("看起来您手动删除了主程序目录下的更新程序，请从官网下载最新的安装包重新安装软件以便保证正常更新", MsgBoxStyle.Exclamation, "提示")
                Me.Close()
                Exit Sub
            End If

            Process.Start(strUpdateAppPath)
            Me.Close()
            ' Exit comes only after the updater has been launched. If the start fails, control
            ' jumps to the Catch and the program stays open.
            PublicStatic.ExitProgram()
        Catch ex As Exception
            MsgBox("更新软件时发生异常" + ex.Message, MsgBoxStyle.Exclamation, "系统提示")
        End Try

    End Sub
   
End Class
