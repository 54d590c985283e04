''' <summary>
''' Reminder dialog saying today's payouts have not been entered, with a checkbox for not showing
''' the reminder again. On load the checkbox is cleared and the red message is shown. Pressing the
''' fill-in-now button and every close write the checkbox state to the system info store through
''' SystemInfo. Fill-in-now saves, opens the payout manager as an MDI child, then closes, so the
''' closing handler saves a second time.
''' </summary>
Public Class Frm_Payout_Input_Tip
    Private Sub Update_Remember_Info_Tip_Val_InHlp()         '将记录我已知不再提示的选择 写入hlp
        Try
            Dim Get_Remember_Info_Tip_Verify As Boolean = cbIKnow.Checked
            Dim Remember_Info_Tip_Verify As String = cbIKnow.Name
            Dim s_Data As String = ""

            Dim myHlp As clsSystemInfo = SystemInfo
            ' Builds "<checkbox Name>=<value>;", where the value is CStr(Today) when ticked and
            ' "False" when not; the date text follows the current culture.
            s_Data &= Remember_Info_Tip_Verify & "="
            If Get_Remember_Info_Tip_Verify Then
                s_Data &= CStr(Today) & ";"
            Else
                s_Data &= CStr(Get_Remember_Info_Tip_Verify) & ";"
            End If

            ' Passes the record as "name|data" under the M_Sys_Info table's Field_Name column,
            ' keyed by the checkbox Name.
            myHlp.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value", Remember_Info_Tip_Verify & "|" & s_Data, Remember_Info_Tip_Verify, "", "")
            myHlp = Nothing

        Catch ex As Exception
            MsgBox("将记录我已知不再提示的选择 写入hlp出错！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub Init_Form()
        ' Cleared on every load, so a save records False unless the user ticks the box first.
        Me.cbIKnow.Checked = False
        Get_Remember_Info_Tip_Val_InHlp()
    End Sub

    ''' <summary>
    ''' Only fills the display box with the reminder text in red; no stored choice is read here.
    ''' </summary>
    Private Sub Get_Remember_Info_Tip_Val_InHlp()            '介入hlp 是否 我已知不再提示
        Try
            Dim message As String
            message = "今天的支出还没有录入。" & vbCrLf
            message &= "点击「立刻填写」打开支出管理录入今天的支出。"

            Me.txtDisplayInfo.Text = message
            Me.txtDisplayInfo.ForeColor = Color.Red
        Catch ex As Exception
            MsgBox("介入hlp 是否 我已知不再提示出错！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub

    Private Sub CmdInputNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInputNow.Click
        Try
            Update_Remember_Info_Tip_Val_InHlp()
            FormManagement.FormRoutines.ShowFormAsMdiChild(Frm_Payout_Mgr)
            Me.Close()
        Catch ex As Exception
            MsgBox("！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub Frm_Payout_Input_Tip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init_Form()
    End Sub

    Private Sub Frm_Payout_Input_Tip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Update_Remember_Info_Tip_Val_InHlp()
    End Sub

    Private Sub Frm_Payout_Input_Tip_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Starts focus on the close button rather than the one that opens the payout manager.
        Me.CmdConfirm.Focus()
    End Sub

    Private Sub Frm_Payout_Input_Tip_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose_Form_Controls(Me)
    End Sub
End Class
