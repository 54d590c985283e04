' Handles the menu, button and lifecycle events of the bank withdrawal analysis form. The detail
' command reads the month range and text filters from this form, opens the withdrawal manager
' form, copies the filters into it, switches it to a read-only grid and makes it query the
' database. Loading sets the icon, writes a log entry, initialises the controls and enables
' scrolling, while closing logs and, in MDI mode, refocuses the main form. The other handlers work
' on the rich text detail box, switch data views, export through the progress form or reset the
' search.
Imports VALLERIA.VALLERIA_CLS
Imports VALLERIA.m_VBEF
Partial Public Class Frm_Bank_Withdraw_Analysis
    Inherits System.Windows.Forms.Form

    Private Sub miDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdViewDetail.Click
        Try
            ClsFormHelper.BeginAction(Me)
            ' Does nothing further when the helper reports that the form is already busy.
            If ClsFormHelper.IsBusy(Me) Then
                Return
            End If
            Dim startDate As Object
            Dim endDate As Object
            Dim checkAll As Object
            Dim keyword As Object
            Dim account As Object
            Dim card As Object
            Dim userName As Object
            Dim remark As Object
            With Me
                ' The year comes from one picker and the month from another, giving the first day
                ' of the chosen start month.
                startDate = DateSerial(Year(.dtp_start_year.Value), Month(.dtp_start_month.Value), 1)
                ' Adding one month to the 1st of the end month and then subtracting one day gives
                ' that month's last day. For February this is the 1st of March minus one day, so
                ' it lands on the 28th or 29th with no leap-year check.
                endDate = DateAdd(DateInterval.Month, 1, DateSerial(Year(.dtp_end_year.Value), Month(.dtp_end_month.Value), 1))
                endDate = DateAdd(DateInterval.Day, -1, endDate)
                checkAll = .chk_all.Checked
                keyword = .txt_keyword.Text
                account = .txt_account.Text
                card = .txt_card.Text
                userName = .txt_name.Text
                remark = .txt_remark.Text
            End With
            ' The manager form is opened before its controls are filled, and GetDataFromDb runs
            ' last so the query sees the copied filters.
            ClsPublic.OpenForm(Frm_Bank_Withdraw_Mgr)
            With Frm_Bank_Withdraw_Mgr
                .dtp_start_date.Value = startDate
                .dtp_end_date.Value = endDate
                .chk_all.Checked = checkAll
                .txt_keyword.Text = keyword
                .txt_account_no.Text = account
                .txt_card_no.Text = card
                .txt_user_name.Text = userName
                .txt_remark.Text = remark
                ' Entry fields are blanked so that values from an earlier use of the manager form
                ' do not carry over.
                .txt_amount.Text = ""
                .txt_memo.Text = ""
                .txt_operator.Text = ""
                .txt_note.Text = ""
                ' Shows the grid instead of the text view and disables add, edit and delete, so
                ' the drill-down only displays records.
                .rtb_info_detail.Visible = False
                .vsgrid.Visible = True
                .btn_add.Enabled = False
                .btn_edit.Enabled = False
                .btn_delete.Enabled = False
                .GetDataFromDb()
            End With
            ClsFormHelper.EndAction()
        Catch ex As Exception
            ' Any exception is shown to the user in a message box instead of being propagated.
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    Private Sub Frm_Bank_Withdraw_Analysis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The log entry's module name is derived from the form's Name.
        m_VBEF.SysLog.Insert(m_VBEF.SysLog.Get_module_name(Me.Name), "窗体关闭事件")
        If m_VBEF.IsMdiMode = True Then
            ClsFormHelper.FocusMainForm()
        End If
    End Sub
    Private Sub Frm_Bank_Withdraw_Analysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon
            '日志
            m_VBEF.SysLog.Insert(m_VBEF.SysLog.Get_module_name(Me.Name), "窗体载入事件")
            ' Controls are set up before initForm sets the initial search state.
            InitControls()
            initForm() '窗体初始化
            Me.AutoScroll = True
            ' Each split panel scrolls on its own, so content stays reachable when the form is
            ' small.
            With Me.spltcntnr_search_analysis
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.spltcntnr_analysis_detail
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.spltcntnr_detail_info
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("窗体载入事件错误:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try


    End Sub
    '复制事件
    Private Sub miCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        Me.rtb_info_detail.Copy()
    End Sub
    Private Sub miSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        Me.rtb_info_detail.SelectAll()
    End Sub
    Private Sub miLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Alignment is delegated to shared helpers that act on the detail text box.
        ClsPublic.LeftRichTextBox(Me.rtb_info_detail)
    End Sub
    '右对齐
    Private Sub miRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClsPublic.RightRichTextBox(Me.rtb_info_detail)
    End Sub
    '居中
    Private Sub miCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClsPublic.CenterRichTextBox(Me.rtb_info_detail)
    End Sub
    Private Sub miDataViewTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub
    Private Sub miDataViewText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub
    '取消
    Private Sub btn_cance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub btn_forward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExport.Click
        With Frm_ProcessBar
            ' The progress form receives the status label and this form's grid before it is shown,
            ' so it can report progress and export from that grid.
            .OutObj = lbl_status
            .vsgrid = vsgrid
            ClsPublic.ShowForm(Frm_ProcessBar)
        End With
    End Sub
    Private Sub miReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdErase.Click
        ' Erase reruns initForm to return the search fields to their initial state.
        initForm()
    End Sub
    Private Sub miOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tv_treeview.Focus()
    End Sub
End Class
