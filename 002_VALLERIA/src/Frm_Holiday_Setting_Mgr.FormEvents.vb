' These handlers connect the form's buttons, menu items and lifecycle events to the class's own
' helpers and to shared helpers. On load, DataViewTable runs before GetDataFromDb; on closing,
' Close_Global_Data_Class runs. Adding is checked first against the archive state and then against
' the current user's permission, and only then is the progress form shown with the daily and
' summary grids. The editing commands all act on the text box that GetMsgg returns.
Partial Public Class Frm_Holiday_Setting_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' bAllowed is True when AcrhiveDayCanBeModify returns False, so in that case the add is
        ' refused and the archive tip is shown.
        Dim bAllowed As Boolean = (Not CommonHelper.AcrhiveDayCanBeModify())
        If bAllowed Then
            MsgBox("已进行财务统计的，不能再插入请假、加班记录。", MsgBoxStyle.Exclamation, "提示")
            CommonHelper.ShowArchiveTip()
            Exit Sub
        End If
        ' The permission check comes after the archive check, so a user without permission still
        ' sees the archive message first when the period is locked.
        If Not GlobalData.CurrentUser.User_Cmd_Operation_Allowed(GetModuleCode().Name, Me.Name) Then
            MsgBox("您没有相应的操作权限。", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If

        Dim pb As Frm_ProcessBar = Nothing
        ' Both grids are set on the default Frm_ProcessBar instance before it is shown, because
        ' ShowProcessBar is passed that same default instance.
        pb = My.Forms.Frm_ProcessBar
        pb.OutObj = GetDailyGrid()
        pb.vsgrid = GetSummaryGrid()
        GlobalUtils.ShowProcessBar(My.Forms.Frm_ProcessBar)
        ' This clears only the local reference; the default form instance keeps the grids assigned
        ' above.
        pb = Nothing

    End Sub
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshData()
    End Sub

    Private Sub Frm_Holiday_Setting_Mgr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Close_Global_Data_Class()
    End Sub

    Private Sub Frm_Holiday_Setting_Mgr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The view table is set up before data is read from the database.
        Call DataViewTable()
        Call GetDataFromDb()
    End Sub
    Private Sub Frm_Report_Condition_Resume_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any exception in the steps below stops the remaining setup and is reported in a message
        ' box instead of propagating.
        Try
            Me.Icon = My.Forms.Frm_Main.Icon
            GlobalData.OperationLog.Insert(GlobalData.OperationLog.Get_module_name(Me.Name), "")
            OutData()
            InitVsGrid()
            CommonHelper.SetFormStyle(Me)
            Dim p As SplitContainer
            Dim d As SplitContainer
            Me.AutoScroll = True
            ' Both split containers get scrolling enabled on both of their panels.
            d = TableLayoutPanel1()
            d.Panel1.AutoScroll = True
            d.Panel2.AutoScroll = True
            d = Nothing
            p = TableLayoutPanel2()
            p.Panel1.AutoScroll = True
            p.Panel2.AutoScroll = True
            p = Nothing
        Catch ex As Exception
            MsgBox("出错：" & ex.Message, MsgBoxStyle.Exclamation, "调试信息")
        End Try

    End Sub


    Private Sub btnAddLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OutData()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_Copy.Click
        GetMsgg().Copy()
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_SelectAll.Click
        GetMsgg().SelectAll()
    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GlobalUtils.CutTextBoxCritical(GetMsgg())
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GlobalUtils.PasteTextBoxCritical(GetMsgg())
    End Sub

    Private Sub btnRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GlobalUtils.Redo(GetMsgg())
    End Sub

    Private Sub picPlayAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetFestivalNamex()
    End Sub

    Private Sub lblShowDiffrentDayType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputQueueNum()
    End Sub

    Private Sub linkHoliday_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
        ' The link's own text is passed as the page to open.
        CommonHelper.OpenWebPage(e.LinkText)
    End Sub

End Class
