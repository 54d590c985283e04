' Handles the user events of the fixed-asset analysis form: it checks a month range and a pair of
' amount limits, copies the chosen criteria into Frm_FixedAssets_Mgr to run its query, and serves
' the menu and button actions on the result grids. The Validating handler and the load button both
' call basemodule.FormatInput first and stop if basemodule.HasInvalidInput reports a problem. The
' month range comes from separate year and month pickers, with the day always pinned to 1, so only
' the year and month count. On Load the form sets its icon, registers itself with
' CurrentProjectFile, runs InitControls before initForm, and turns on scrolling for the three
' split containers. LoadFormatData carries no Handles clause here; it resets the pickers to six
' months ago through today and clears the filters.
Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both limit text boxes. It runs four checks in order: the month range, limit1 is
    ''' numeric, limit2 is numeric, and limit1 is not above limit2. The first failure shows a
    ''' message, clears or resets the input at fault, moves focus and exits, so ApplyLimit runs only
    ''' when every check passes.
    ''' </summary>
    Private Sub txtSearchMonth_limit1_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchMonth_limit1.Validating, txtSearchMonth_limit2.Validating
        Dim m_money As String, m_money2 As String, My_DateF As Date, My_DateS As Date
        Dim m_month11 As Object, m_month22 As Object, m_year22 As Object, m_year11 As Object
        Dim Isthe_empty As Boolean, Is_numeric As Boolean, m_Day_span As Integer = 0
        m_money = ""
        m_money2 = ""
        basemodule.FormatInput(Me)
        Isthe_empty = basemodule.HasInvalidInput(Me)
        If Isthe_empty Then
            Exit Sub
        End If

        With Me
            m_year11 = Year(.dtpStartYear.Value)
            m_month11 = Month(.dtpStartMonth.Value)
            m_year22 = Year(.dtpEndYear.Value)
            m_month22 = Month(.dtpEndMonth.Value)
            m_money = .txtSearchMonth_limit1.Text
            m_money2 = .txtSearchMonth_limit2.Text
        End With
        '拿到当前第一天的时间
        My_DateF = DateSerial(m_year11, m_month11, 1)
        '拿到当前最后一天的时间
        My_DateS = DateSerial(m_year22, m_month22, 1)

        ' The flag names are reused here: Isthe_empty is true when both dates are non-empty, which
        ' lets the span check run.
        Isthe_empty = Not basemodule.IsEmpty(My_DateF) And Not basemodule.IsEmpty(My_DateS)
        If Isthe_empty Then
            ' Example: a start month of June and an end month of March in the same year gives a
            ' span of -92 days, so the end pickers are reset and focus goes back to the start
            ' month.
            m_Day_span = DateDiff(DateInterval.Day, My_DateF, My_DateS)
            ' Equal months give a span of 0, which is accepted, so a single-month range is valid.
            Isthe_empty = m_Day_span * 1 < 0
            If Isthe_empty Then
                MsgBox(StringResources.GetText(455702), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, StringResources.GetText(455734))
                Me.ResetYearPicker(Me.dtpEndYear)
                Me.ResetMonthPicker(Me.dtpEndMonth)
                Me.dtpStartMonth.Focus()
                Exit Sub
            End If
        End If

        ' An empty limit skips the numeric test. Text such as "abc" is cleared and gets focus
        ' again.
        Isthe_empty = Not basemodule.IsEmpty(m_money)
        If Isthe_empty Then
            Is_numeric = Not IsNumeric(m_money)
            If Is_numeric Then
                MsgBox(StringResources.GetText(455750), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, StringResources.GetText(455780))
                Me.txtSearchMonth_limit1.Text = ""
                Me.txtSearchMonth_limit1.Focus()
                Exit Sub
            End If
        End If

        Is_numeric = Not basemodule.IsEmpty(m_money2)
        If Is_numeric Then
            Isthe_empty = Not IsNumeric(m_money2)
            If Isthe_empty Then
                MsgBox(StringResources.GetText(455796), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, StringResources.GetText(455826))
                Me.txtSearchMonth_limit2.Text = ""
                Me.txtSearchMonth_limit2.Focus()
                Exit Sub
            End If
        End If

        ' The comparison runs only when both limits are numeric, so one empty limit leaves the
        ' pair unchecked. Example: "500" and "200" gives 500 > 200, which clears both. "300" and
        ' "300" passes.
        Is_numeric = IsNumeric(m_money) And IsNumeric(m_money2)
        If Is_numeric Then
            Isthe_empty = CDbl(m_money) * 1 > CDbl(m_money2) * 1
            If Isthe_empty Then
                MsgBox(StringResources.GetText(455842), Microsoft.VisualBasic.MsgBoxStyle.Exclamation, StringResources.GetText(455874))
                Me.txtSearchMonth_limit1.Text = ""
                Me.txtSearchMonth_limit2.Text = ""
                Me.txtSearchMonth_limit1.Focus()
                Exit Sub
            End If
        End If

        ' Reached only when the range and both limits pass every check above.
        Me.ApplyLimit(Me.GetLimitText())

    End Sub

    Private Sub LoadFormatData(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim m_date_start As Object, m_date_half_year As Object
        ' The start year and month pickers get the same date six months before today, so both show
        ' one month.
        m_date_start = DateAdd(DateInterval.Month, -6, Today())
        m_date_half_year = DateAdd(DateInterval.Month, -6, Today())
        With Me
            .dtpStartYear.Value = m_date_start
            .dtpStartMonth.Value = m_date_start
            .dtpEndYear.Value = Today()
            .dtpEndMonth.Value = Today()
            .chkGroupByAmount.Checked = False
            .rdoVerifyAll.Checked = True
            .rdoVerifyYes.Checked = False
            .rdoVerifyNo.Checked = False
            .chkDefaultMonth.Checked = False
            .chkIncludeScrapped.Checked = False
            .rdoStateAll.Checked = True
            .rdoStateYes.Checked = False
            .rdoStateNo.Checked = False
            .chkShowDetail.Checked = True
            .chkShowTypeTotal.Checked = False
            .cboSearchBrand.Text = ""
            .cboSearchDeviceType.Text = ""
            .txtSearchRegNo.Text = "" '登记编号
            ' The asset type starts from resource text instead of being blank like the other
            ' filters.
            .cboSearchAssetType.Text = StringResources.GetText(455890)
            .txtSearchMonth_limit2.Text = ""
            .cboSearchOther.Text = ""
            .txtSearchMonth_limit1.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Bound to CmdViewDetail. It converts the picker months into a full first-day-to-last-day date
    ''' range and hands it, along with the other filters, to Frm_FixedAssets_Mgr, which runs the
    ''' query.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdViewDetail.Click
        Try
            basemodule.FormatInput(Me)
            Dim The_response As Boolean = basemodule.HasInvalidInput(Me)
            If The_response Then
                Exit Sub
            End If

            Dim m_regNo As Object, m_limit2 As Object, m_limit1 As Object, m_assetType As Object, effectiveness_DateS As Object
            Dim m_deviceType As Object, m_brand As Object, m_groupByAmount As Object, m_other As Object, effectiveness_DateF As Object
            With Me
                '拿到当前第一天的时间
                effectiveness_DateF = DateSerial(Year(.dtpStartYear.Value), Month(.dtpStartMonth.Value), 1)
                '拿到当前最后一天的时间
                effectiveness_DateS = DateAdd(DateInterval.Month, 1, DateSerial(Year(.dtpEndYear.Value), Month(.dtpEndMonth.Value), 1))
                ' Taking the first of the month after the end month and subtracting one day gives
                ' that month's last day. For example, February in a non-leap year gives March 1
                ' minus one day, which is February 28.
                effectiveness_DateS = DateAdd(DateInterval.Day, -1, effectiveness_DateS)
                m_groupByAmount = .chkGroupByAmount.Checked
                m_limit1 = .txtSearchMonth_limit1.Text
                m_limit2 = .txtSearchMonth_limit2.Text
                m_regNo = .txtSearchRegNo.Text
                m_deviceType = .cboSearchDeviceType.Text
                m_brand = .cboSearchBrand.Text
                m_assetType = .cboSearchAssetType.Text
                m_other = .cboSearchOther.Text
            End With

            ' ConnectMdb is called on the target form before its criteria are filled and before
            ' GetDataFromDb runs, so the query uses the values copied below.
            GridModule.ConnectMdb(Frm_FixedAssets_Mgr)
            With Frm_FixedAssets_Mgr
                '传递查询的月份范围
                .dtpQueryStart.Value = effectiveness_DateF
                .dtpQueryEnd.Value = effectiveness_DateS

                .chkGroupByAmount.Checked = m_groupByAmount
                .txtSearchMonth_limit1.Text = m_limit1
                .txtSearchMonth_limit2.Text = m_limit2

                '传递查询的登记编号
                .txtSearchRegNo.Text = m_regNo

                .cboSearchDeviceType.Text = m_deviceType
                .cboSearchBrand.Text = m_brand
                .cboSearchAssetType.Text = m_assetType
                .cboSearchOther.Text = m_other

                ' These filters have no counterpart on this form. They are cleared so that
                ' leftover text cannot narrow the results.
                .txtSearchName.Text = ""
                .txtSearchRemark.Text = ""
                .txtSearchModel.Text = ""

                ' Shows vsgResult in place of dgvResult, and disables delete, history and add
                ' while the form shows analysis results.
                .dgvResult.Visible = False
                .vsgResult.Visible = True
                .btnDelete.Enabled = False
                .btnHistory.Enabled = False '隐藏历史查询按钮
                .DataToolAdd_Add.Enabled = False
                Call .GetDataFromDb()
            End With
            ' Runs only if the query above did not throw. Any exception skips it and goes to the
            ' message below.
            basemodule.RefreshStatus()

        Catch exp As Exception

            ' Any failure while copying the criteria or querying shows the resource prefix
            ' followed by the exception text.
            MsgBox(StringResources.GetText(455904) & exp.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, StringResources.GetText(455940))

        End Try
    End Sub


    Private Sub Frm_FixedAssets_Analysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon

            ' Registers the form's module name with a resource caption before the controls are set
            ' up.
            CurrentProjectFile.Insert(CurrentProjectFile.Get_module_name(Me.Name), StringResources.GetText(455956))

            ' InitControls runs before initForm. An exception in either step skips the scrolling
            ' setup below.
            Me.InitControls()
            Me.initForm()

            Me.AutoScroll = True

            With Me.SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.SplitContainer3
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch exp As Exception

            MsgBox(StringResources.GetText(455964) & exp.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, StringResources.GetText(456000))

        End Try
    End Sub

    Private Sub Popup_copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        ' Copies the currently selected cells of dgvResult to the clipboard.
        Clipboard.SetDataObject(Me.dgvResult.GetClipboardContent())
    End Sub

    Private Sub Popup_selectALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.dgvResult.SelectAll()

    End Sub

    Private Sub Popup_FirstRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        GridModule.SelectFirstRecord(Me.dgvResult)
    End Sub

    Private Sub Popup_lastRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        GridModule.SelectLastRecord(Me.dgvResult)
    End Sub

    ''' <summary>
    ''' Moves the selection in dgvResult to the previous record.
    ''' </summary>
    Private Sub Popup_precious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        GridModule.SelectPrevRecord(Me.dgvResult)
    End Sub

    Private Sub dataSearch_table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        Call Me.DataViewTable()
    End Sub



    Private Sub dataSearch_txt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        Call Me.DataViewText()
    End Sub


    Private Sub CloseForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExport.Click
        Dim dlgPrint As Frm_ProcessBar
        ' Uses the default instance of Frm_ProcessBar. Its output control and grid are set before
        ' it is shown, and the grid passed is vsgResult, not dgvResult.
        dlgPrint = Frm_ProcessBar
        dlgPrint.OutObj = Me.ctlOutput
        dlgPrint.vsgrid = Me.vsgResult
        GridModule.RunModaless(Frm_ProcessBar)
        dlgPrint = Nothing
    End Sub

    Private Sub btnInital_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAnalysis.Click
        ' Reruns the same initForm routine used on Load, which puts the form back to its starting
        ' setup.
        Me.initForm()
    End Sub

End Class
