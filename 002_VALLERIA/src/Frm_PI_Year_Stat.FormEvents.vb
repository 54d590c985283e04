' Wires the form's events to shared helpers. Loading logs the opening, calls initForm and turns on
' scrolling. Closing logs again and, when ModPublic.AutoReleaseMemory is set, releases memory. The
' query and year buttons all end in Show_Data; the year buttons first move the start date picker
' by one whole year. Copy, select-all and print all act on the rich text box returned by
' Rtb_Result.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Frm_PI_Year_Stat
    Inherits Form

    Private Sub Frm_PI_Year_Stat_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Forms.Frm_Main.Icon
            ' The log entry is written before initForm, so the opening is recorded even if
            ' initialization then throws.
            ModPublic.SysLog.Insert(ModPublic.SysLog.Get_module_name(Me.Name), "到期预测统计")
            Call initForm()
            Me.AutoScroll = True
            ' Both panels of the container returned by SplitContainer_base get their own
            ' scrolling. The local variable is only a handle and is cleared afterwards.
            Dim SplitContainer5 As SplitContainer
            SplitContainer5 = SplitContainer_base()
            SplitContainer5.Panel1.AutoScroll = True
            SplitContainer5.Panel2.AutoScroll = True
            SplitContainer5 = Nothing
        Catch ex As Exception
            ' A failure in logging, initialization or layout is shown as a message instead of
            ' stopping the load, so the form can open partly initialized.
            MsgBox("加载时发生报错：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub Frm_PI_Year_Stat_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ModPublic.SysLog.Insert(ModPublic.SysLog.Get_module_name(Me.Name), "关闭")
        ' Memory is released only after the close has been logged, and only when the global flag
        ' is on.
        If ModPublic.AutoReleaseMemory = True Then
            MemoryHelper.ReleaseMemory()
        End If
    End Sub

    Private Sub Bt_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub BT_Query_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdQuery.Click
        Call Show_Data()
    End Sub

    Private Sub Bt_last_month_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrevYear.Click
        Try
            Dim temp As Object
            temp = DTP_Date_From().Value
            ' DateAdd by year keeps the month and day; a 29 February start becomes 28 February
            ' when the target year is not a leap year.
            temp = DateAdd(DateInterval.Year, -1, CDate(temp))
            DTP_Date_From().Value = CDate(temp)

            ' The report is refreshed at once so it matches the new start date. Errors from
            ' Show_Data are caught by this handler too.
            Call Show_Data()
        Catch ex As Exception
            MsgBox("选择上一年按钮事件发生报错：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub Bt_next_month_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNextYear.Click
        Try
            Dim temp As Object
            temp = DTP_Date_From().Value
            temp = DateAdd(DateInterval.Year, 1, CDate(temp))
            DTP_Date_From().Value = CDate(temp)
            Call Show_Data()
        Catch ex As Exception
            MsgBox("选择下一年按钮事件发生报错：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub Copy_Result_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuCopy.Click
        Rtb_Result().Copy()
    End Sub

    Private Sub Select_All_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuSelectAll.Click
        Rtb_Result().SelectAll()
    End Sub

    Private Sub Word_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' Printing is handed to the shared RtbPrinter helper, which receives the current result
        ' box.
        RtbPrinter.PrintRtb(Rtb_Result())
    End Sub

    Private Sub Word_Review_Click(ByVal sender As Object, ByVal e As EventArgs)
        RtbPrinter.ReviewRtb(Rtb_Result())
    End Sub

    Private Sub Word_Preview_Click(ByVal sender As Object, ByVal e As EventArgs)
        RtbPrinter.PreviewRtb(Rtb_Result())
    End Sub

End Class
