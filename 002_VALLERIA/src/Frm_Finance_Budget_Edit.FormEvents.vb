' Event handlers for a budget edit form, each passing the user's action to a form-level or shared
' helper. Saving, clearing input, discarding, picking a parent budget and checking the amount each
' go through their own helper. Leaving the parent-code box first resets the start date and the
' three period radio buttons to editable defaults. If the code is accepted, it then loads the
' parent's start date and status from g_Budget_Info and locks those controls. Any change to the
' radio buttons or the date, including changes made in code, calls Refresh_Period.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Finance_Budget_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late-bound object; the discard handler calls into it only when it is not Nothing.
    ''' </summary>
    Private m_objChild As Object

#Region "控件事件、函数"

    ''' <summary>
    ''' On close, a log entry is written under the module name derived from the form's Name, then
    ''' help info for this form is removed.
    ''' </summary>
    Private Sub Frm_Finance_Budget_Edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        g_Log.Insert(g_Log.Get_module_name(Me.Name), "")
        Delete_Help_Info(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_生成.Click
        Clear_Input()
    End Sub

    Private Sub lblAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_预算编号.Click
        txtAmount.Focus()
    End Sub

    ''' <summary>
    ''' Both the 采集 and 保存 buttons are routed here, so they log and save the same way.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_采集.Click, btn_保存.Click
        g_Log.Insert(g_Log.Get_module_name(Me.Name), "")
        Save_Budget()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objTemp As Object
        If Not Confirm_Discard() Then Exit Sub
        objTemp = m_objChild
        If m_objChild IsNot Nothing Then
            CallByName(objTemp, "", CallType.Method)
            CallByName(objTemp, "", CallType.Method)
            objTemp = Nothing
        End If
        txtAmount.Focus()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_放弃.Click
        Dim objTemp As Object
        Try
            ' When Confirm_Discard returns False, the handler stops and the form stays open; any
            ' exception from here to Close is shown in a message box instead of propagating.
            If Not Confirm_Discard() Then Exit Sub
            objTemp = m_objChild
            If m_objChild IsNot Nothing Then
                CallByName(objTemp, "", CallType.Method)
                CallByName(objTemp, "", CallType.Method)
                objTemp = Nothing
            End If
            Close()
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub btnSelectParent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Select1.Click
        Show_Select_Form(Me, txtParentCode, txtParentName, "")
    End Sub

    Private Sub txtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_预算编号.Leave
        ' The 0 to 10,000,000,000 range check runs before formatting, so Format_Number only ever
        ' sees range-checked text.
        Check_Number_Range(txtAmount, 0.0, 10000000000.0)
        Format_Number(txtAmount)
    End Sub

    ''' <summary>
    ''' Setting Checked in code, as the parent-code handler does, also raises these events, so
    ''' Refresh_Period can run several times during one load.
    ''' </summary>
    Private Sub rdoPeriod1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdo_本段.CheckedChanged
        Refresh_Period()
    End Sub

    Private Sub rdoPeriod2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdo_网内.CheckedChanged
        Refresh_Period()
    End Sub

    Private Sub rdoPeriod3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdo_网外.CheckedChanged
        Refresh_Period()
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_时间.ValueChanged
        Refresh_Period()
    End Sub

    ''' <summary>
    ''' Reads txtParentCode even though the event comes from txt_Hidden. The reset runs first so
    ''' that an empty or rejected code leaves the date and period controls editable.
    ''' </summary>
    Private Sub txtParentCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hidden.Leave
        Dim objCode As Object
        Dim objPeriod As Object
        objCode = txtParentCode.Text
        With Me
            .dtpStartDate.Value = Today
            .rdoPeriod1.Checked = False
            .rdoPeriod2.Checked = False
            .rdoPeriod3.Checked = True
            .dtpStartDate.Enabled = True
            .rdoPeriod1.Enabled = True
            .rdoPeriod2.Enabled = True
            .rdoPeriod3.Enabled = True
        End With
        If Is_Null_Or_Empty(objCode) Then Exit Sub
        ' Codes of two characters or fewer, such as "01", stop here with the defaults just set.
        If Len(objCode) <= 2 Then Exit Sub
        With g_Budget_Info
            ' An unknown parent clears both parent boxes and moves focus to the name box so the
            ' user can choose again.
            If Not .Set_Parent_bugdet_In_Curr(objCode) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtParentCode.Text = ""
                txtParentName.Text = ""
                txtParentName.Focus()
                Exit Sub
            End If
            dtpStartDate.Value = CDate(.get_curr_parent_s_date)
            objPeriod = .get_curr_parent_period
            ' The parent status picks the button: 待审核 selects rdoPeriod1, 已审核 selects rdoPeriod2
            ' and 未审核 selects rdoPeriod3. Any other value keeps the rdoPeriod3 default from the
            ' reset.
            If objPeriod = "待审核" Then
                rdoPeriod3.Checked = False
                rdoPeriod2.Checked = False
                rdoPeriod1.Checked = True
            ElseIf objPeriod = "已审核" Then
                rdoPeriod3.Checked = False
                rdoPeriod2.Checked = True
                rdoPeriod1.Checked = False
            ElseIf objPeriod = "未审核" Then
                rdoPeriod3.Checked = True
                rdoPeriod2.Checked = False
                rdoPeriod1.Checked = False
            End If
            Refresh_Period()
            ' The controls are disabled only after the refresh, so the period shown matches the
            ' parent until the code box is left again.
            dtpStartDate.Enabled = False
            rdoPeriod1.Enabled = False
            rdoPeriod2.Enabled = False
            rdoPeriod3.Enabled = False
        End With
    End Sub

    Private Sub btnCalculator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic_Hint.Click
        ' The calculator is placed at the tab control's offset plus the selected page's offset.
        ' For example, tabMain.Top 40 plus a page Top of 22 gives 62.
        Show_Calculator(Me, txtAmount, tabMain.Top + tabMain.SelectedTab.Top, tabMain.Left + tabMain.SelectedTab.Left)
    End Sub

    Private Sub txtAmount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_预算编号.DoubleClick
        Show_Calculator(Me, txtAmount, tabMain.Top + tabMain.SelectedTab.Top, tabMain.Left + tabMain.SelectedTab.Left)
    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_预算编号.TextChanged
        ' Runs on every text change, so the tip label tracks each keystroke.
        Show_Amount_Tip(txtAmount, lblAmountTip)
    End Sub

    Private Sub btnAddMember_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Select2.Click
        My.Forms.Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub btnAddSubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSubjectAdd.Click
        My.Forms.Frm_Subject.Open_Add_Form(Me, False)
    End Sub

    ' The subject editor opened by 添加科目 calls this when it closes: the subject picker opens.
    Public Sub ShowSubjectMgr()
        Show_Select_Form(Me, txtParentCode, txtParentName, "")
    End Sub

    ' The member editor opened by the member button calls this when it closes.
    Public Sub fun_refresh_all()
        LoadLists()
    End Sub

#End Region

End Class
