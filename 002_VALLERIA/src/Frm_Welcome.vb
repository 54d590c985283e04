''' <summary>
''' Welcome form that logs when the program opens and closes, and keeps the user's "Always_Display"
''' choice in the info store read through SystemInfo. Load logs the open, then shows the stored
''' choice in the checkbox. FormClosing saves the checkbox before FormClosed logs the close and
''' disposes the form.
''' </summary>
Public Class Frm_Welcome

#Region "显示与关闭主窗口"

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub

    Private Sub Frm_Welcome_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '记录程序退出时间
        g_SQLStr_InsertSysWorkInfo.Insert(g_SQLStr_InsertSysWorkInfo.Get_module_name(Me.Name), "程序关闭")
        '释放窗体资源
        DisposeForm(Me)
    End Sub

#End Region

    Private Sub Frm_Welcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        g_SQLStr_InsertSysWorkInfo.Insert(g_SQLStr_InsertSysWorkInfo.Get_module_name(Me.Name), "程序打开")
        Call DisplaySetInfo()
    End Sub

    Private Sub DisplaySetInfo()
        Dim stemp(), sinfo, sread As String
        ' Nothing stored leaves the checkbox clear.
        Dim bsefinfo As Boolean = False
        Try
            sinfo = "显示软件使用说明"
            '读取说明文件
            sread = SystemInfo.GetInfo(g_InfoPath, g_ZT_INFO, g_PTNAME, "Always_Display")
            If Not IsEmptyString(sread) Then
                stemp = Split(sread, "|")
                ' The stored text has the form key|value, so index 1 is the flag, e.g.
                ' "Always_Display|True" gives True.
                bsefinfo = CBool(stemp(1))
            End If
            cbAlwaysDisplay.Checked = bsefinfo
        Catch ex As Exception
            MsgBox("加载系统初始设置时发生错误，错误信息：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub WriteInfo()
        Dim ssave, skey, svalue As String
        Try
            With SystemInfo
                skey = "Always_Display"
                svalue = CStr(cbAlwaysDisplay.Checked)
                ' Builds the same key|value text that DisplaySetInfo splits, e.g.
                ' "Always_Display|False".
                ssave = skey & "|"
                ssave = ssave & svalue & ""
                .Save_Data(g_InfoPath, g_ZT_INFO, g_PTNAME, ssave, skey, KEY_HeadStr, "")
            End With
        Catch ex As Exception
            MsgBox("保存系统初始设置时发生错误，错误信息：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub


    Private Sub Frm_Welcome_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs before FormClosed, so the choice is saved while the checkbox still
        ' exists.
        Call WriteInfo()
    End Sub


    Private Sub rtxtInfo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtxtInfo.KeyUp
        ' On release of Ctrl+C the clipboard is emptied, so text copied from the info box does not
        ' stay there.
        If e.KeyCode = Keys.C And e.Control Then
            Clipboard.Clear()
        End If
    End Sub
End Class
