' Handles the button, context-menu and lifecycle events of a form that analyses bank-save records
' over a range of months. Searching builds first-of-month dates from separate year and month
' pickers, rejects a start later than the end, then passes GetAnalysisQuery's result to
' LoadAnalysisData. Viewing detail widens the same range to whole months and pushes it, with the
' text filters, into the bank-save manager form before asking that form to reload. Both actions
' bracket their work with BeginWait and EndWait and quit at once when IsNetRunning reports true.
' Load records module entry, loads settings and initialises the form; FormClosed records exit and
' may save splitter positions.
Partial Public Class Frm_Bank_Save_Analysis
    Inherits Form

#Region "过程"

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdAnalysis.Click
        Try
            Call Common.FormHelper.BeginWait(Me)
            ' Exiting here still runs the Finally block, so EndWait always pairs with the
            ' BeginWait above.
            Dim IsNetRun As Boolean = Common.FormHelper.IsNetRunning(Me)
            If IsNetRun Then
                Exit Sub
            End If
            Dim startYear, startMonth, endYear, endMonth As Object
            Dim objContent, objRoom As Object
            With Me
                startYear = Year(.dtpStartYear.Value)
                startMonth = Month(.dtpStartMonth.Value)
                endYear = Year(.dtpEndYear.Value)
                endMonth = Month(.dtpEndMonth.Value)
                objContent = .txtContent.Text
                objRoom = .txtRoom.Text
            End With
            ' The year comes from the year picker and the month from the month picker, with the
            ' day fixed at 1, so only the year part of one control and the month part of the other
            ' matter.
            Dim startOn As DateTime = DateSerial(startYear, startMonth, 1)
            Dim endOn As DateTime = DateSerial(endYear, endMonth, 1)

            ' The order check runs only when neither built date counts as empty; And evaluates
            ' both calls.
            IsNetRun = Not Common.FormHelper.IsEmptyDate(startOn) And Not Common.FormHelper.IsEmptyDate(endOn)
            If IsNetRun Then
                Dim ndiff As Integer
                ndiff = DateDiff(DateInterval.Day, startOn, endOn)
                ' A negative day count means the start month is after the end month, for example
                ' -31 when the start is one 31-day month later. Equal months give 0 and pass, so a
                ' single-month range is accepted.
                IsNetRun = (ndiff * 1) < 0
                If IsNetRun Then
                    MsgBox("搜索起始日期不能晚于搜索截止日期！", MsgBoxStyle.Exclamation, "系统提示")
                    ' Copying the end pickers into the start pickers turns the range into a single
                    ' valid month before focus returns to the start month.
                    dtpStartYear.Value = dtpEndYear.Value
                    dtpStartMonth.Value = dtpEndMonth.Value
                    dtpStartMonth.Focus()
                    Exit Sub
                End If
            End If
            ' The query is built only after validation, so it sees the checked picker values.
            LoadAnalysisData(GetAnalysisQuery())
        Catch ex As Exception
            MsgBox("在分析时发生错误！" & ex.Message, MsgBoxStyle.Exclamation, "出错")
        Finally
            Call Common.FormHelper.EndWait()
        End Try
    End Sub

    Private Sub btnClean_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClear.Click
        Dim LastOn As Object
        ' Defaults span six months back to today; each picker of a pair gets the same date because
        ' only its year or month part is read later.
        LastOn = DateAdd(DateInterval.Month, -6, Today)
        With Me
            .dtpStartYear.Value = LastOn
            .dtpStartMonth.Value = LastOn
            .dtpEndYear.Value = Today
            .dtpEndMonth.Value = Today
            .chkShowAll.Checked = False
            .chkOption1.Checked = True
            .chkOption5.Checked = False
            .chkOption7.Checked = False
            .rdoOption3.Checked = False
            .chkOption6.Checked = False
            .rdoOption4.Checked = False
            .rdoOption1.Checked = True
            .rdoOption2.Checked = False
            .chkOption4.Checked = False
            .chkOption2.Checked = True
            .chkOption3.Checked = False
            .txtType.Text = ""
            .txtCategory.Text = ""
            .txtContent.Text = ""
            .txtRoom.Text = ""
            .txtName.Text = ""
        End With
    End Sub

    Private Sub btnToManager_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdViewDetail.Click
        Try
            Call Common.FormHelper.BeginWait(Me)
            Dim IsNetRun As Boolean = Common.FormHelper.IsNetRunning(Me)
            If IsNetRun Then
                Exit Sub
            End If
            Dim dateFrom, dateTo, isShowAll, iContent, iRoom, iCategory, iVisitstype, iVisitsname As Object
            With Me
                dateFrom = DateSerial(Year(.dtpStartYear.Value), Month(.dtpStartMonth.Value), 1)
                ' Adding one month to the first day of the end month and then subtracting one day
                ' gives that month's last day, for example day 30 for a 30-day month, so the whole
                ' end month is included.
                dateTo = DateAdd(DateInterval.Month, 1, DateSerial(Year(.dtpEndYear.Value), Month(.dtpEndMonth.Value), 1))
                dateTo = DateAdd(DateInterval.Day, -1, dateTo)
                isShowAll = .chkShowAll.Checked
                iContent = .txtContent.Text
                iRoom = .txtRoom.Text
                iCategory = .txtCategory.Text
                iVisitstype = .txtType.Text
                iVisitsname = .txtName.Text
            End With

            ' The manager form is shown first, then its filters are overwritten, and GetDataFromDb
            ' runs last so it reads the copied values.
            Call Tools.UiHelper.ShowChildForm(My.Forms.Frm_Bank_Save_Mgr)
            With My.Forms.Frm_Bank_Save_Mgr
                .dtpStartDate.Value = dateFrom
                .dtpEndDate.Value = dateTo
                .cbDateInclude.Checked = isShowAll
                ' Content, room, category, type and name fill the manager's fields in that order;
                ' the card, save-type, address, person and card-type filters are cleared so
                ' earlier values do not narrow the result.
                .txtStartPeriod.Text = iContent
                .txtEndPeriod.Text = iRoom
                .txtIsEnabled.Text = iCategory
                .txtBankName.Text = iVisitstype
                .txtRemark.Text = iVisitsname
                .txtCardNo.Text = ""
                .txtSaveType.Text = ""
                .txtBankAddress.Text = ""
                .txtSavePerson.Text = ""
                .txtCardType.Text = ""
                ' The manager opens in grid view with modify, delete and add disabled.
                .rtbDataView.Visible = False
                .DataView.Visible = True
                .DataToolMidify.Enabled = False
                .DataToolDelete.Enabled = False
                .DataToolAdd_Add.Enabled = False
                .GetDataFromDb()
            End With
        Catch ex As Exception
            MsgBox("在查询时发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "发生错误")
        Finally
            Call Common.FormHelper.EndWait()
        End Try
    End Sub

    Private Sub Frm_Bank_Save_Analysis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            Icon = My.Forms.Frm_Main.Icon
            ' Entry is logged under this key; FormClosed logs the same module with an empty key.
            Globals.AppVars.ModuleLog.Insert(Globals.AppVars.ModuleLog.Get_module_name(Me.Name), "gra_doc_stat_bydoc")
            ' Settings are loaded before initForm runs.
            Call LoadSettings()
            initForm()

            ' Scrolling is enabled on the form and on both panels of every splitter.
            AutoScroll = True
            With splitSub1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With splitMain
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With splitSub2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("分析患者数据初始化过程发生故障！" & ex.Message, MsgBoxStyle.Exclamation, "完成提示")
        End Try
    End Sub

    Private Sub btnFocus_Click(ByVal sender As Object, ByVal e As EventArgs)
        chkOption1.Focus()
    End Sub

#End Region

#Region "右键操作"

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuCopy.Click
        ' Copy and select-all act on the text result box, not the grids.
        rtbResult.Copy()
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbResult.SelectAll()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Printing, preview and page setup all pass rtbResult to the shared UiHelper routines.
        Call Tools.UiHelper.PrintText(rtbResult)
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call Tools.UiHelper.PrintPreviewText(rtbResult)
    End Sub

    Private Sub mnuPageSetup_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call Tools.UiHelper.PageSetupText(rtbResult)
    End Sub

    Private Sub mnuTableView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub mnuTextView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub btnOutExc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExport.Click
        With My.Forms.Frm_ProcessBar
            ' The progress form receives the detail grid and the result grid, then opens modally
            ' to perform the export.
            .OutObj = dgvDetail
            .vsgrid = dgvResult
            Call Tools.UiHelper.ShowFormDialog(My.Forms.Frm_ProcessBar)
        End With
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdErase.Click
        ' Unlike CmdClear, this reruns initForm and leaves the filter fields untouched.
        initForm()
    End Sub

#End Region

    Private Sub Frm_Bank_Save_Analysis_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Globals.AppVars.ModuleLog.Insert(Globals.AppVars.ModuleLog.Get_module_name(Me.Name), "")
        ' Splitter positions are saved on close only when the application-wide SaveSplitPosition
        ' flag is set.
        Dim strDim As Boolean = Globals.AppVars.SaveSplitPosition
        If strDim = True Then
            Common.FormHelper.SaveSplitData()
        End If
    End Sub

End Class
