' Builds the record filter for the bank withdrawal manager and opens the edit dialog for adding or
' modifying a withdrawal. GetCondition reads the filter controls and turns each filled one into a
' SQL predicate, returning either an empty string or a " where ..." clause with # date literals.
' Clear puts those same controls back to their defaults. Open_Modify_Form passes the selected grid
' row's id to the shared edit dialog, while Open_Add_Form first checks the login and the user's
' permission, then runs DataViewTable and opens the dialog with an empty id.
Imports System.Data.OleDb
Imports VALLERIA.JalsaTix

Partial Public Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

    Private Function GetCondition() As String
        Dim tmpResult As String
        Dim tmpCondition As String
        Dim tmpAddDateFrom, tmpAddDateTo As DateTime
        Dim tmpBudgetYN As Boolean
        Dim tmpRecordCode As String
        Dim tmpDeptCode As String
        Dim tmpAccountCode As String
        Dim tmpPrepare As String
        Dim tmpFundUse As String
        Dim tmpBankCode As String
        Dim tmpPayee As String
        Dim tmpRemark As String
        Dim tmpActionDirector As String
        Dim tmpCheckDate As Boolean

        tmpAddDateFrom = dt_WithdrawAudit_TranversalDateFrom.Value
        tmpAddDateTo = dt_WithdrawAudit_TranversalDateTo.Value
        tmpDeptCode = FuncLib.GetControlCode(SkinCmb_WithdrawQuery_PrepareDept)
        tmpAccountCode = FuncLib.GetControlCode(SkinCmb_WithdrawQuery_Account)
        tmpPrepare = FuncLib.GetControlCode(txt_WithdrawAudit_Prepare)
        tmpFundUse = txt_WithdrawAudit_FundUse.Text
        tmpBankCode = FuncLib.GetControlCode(txt_WithdrawAudit_BankName)
        tmpPayee = txt_WithdrawAudit_Payee.Text
        tmpRemark = txt_WithdrawAudit_Remark.Text
        tmpActionDirector = FuncLib.GetControlCode(txt_WithdrawAudit_Director)
        tmpBudgetYN = chkYN_BudgetYN.Checked
        tmpRecordCode = txt_WithdrawAudit_RecordCode.Text

        tmpCondition = ""
        tmpResult = ""
        ' The date range applies only when the budget checkbox is ticked.
        tmpCheckDate = tmpBudgetYN

        If tmpCheckDate = True Then
            ' DateDiff returns From minus To in days, so the range is added only when From is on
            ' or before To; for example, From the 10th and To the 5th gives 5, and the date filter
            ' is silently dropped.
            If DateDiff(DateInterval.Day, tmpAddDateTo, tmpAddDateFrom) <= 0 Then
                tmpCondition = tmpCondition & "[WithdrawDate] between #" & FuncLib.FormatDateString(CStr(tmpAddDateFrom), "yyyy-MM-dd") & "# and #" & FuncLib.FormatDateString(CStr(tmpAddDateTo), "yyyy-MM-dd") & "# and "
            End If
        End If

        ' A department or account that is not numeric adds no filter, rather than producing
        ' invalid SQL.
        If IsNumeric(tmpDeptCode) Then
            tmpCondition = tmpCondition & "[DeptId] = " & tmpDeptCode & " and "
        End If

        If IsNumeric(tmpAccountCode) Then
            tmpCondition = tmpCondition & "[AccountId] = " & tmpAccountCode & " and "
        End If

        If Not FuncLib.IsNull(tmpBankCode) Then
            tmpCondition = tmpCondition & (FuncLib.BuildSqlEquals("[BankCode]", tmpBankCode) & " and ")
        End If

        If Not FuncLib.IsNull(tmpRecordCode) Then
            ' Single quotes are doubled for the literal; the record code is a prefix match, while
            ' the later text fields match anywhere in the value.
            tmpCondition = tmpCondition & "[RecordCode] like '" & Replace(tmpRecordCode, "'", "''") & "%' and "
        End If

        If Not FuncLib.IsNull(tmpPrepare) Then
            tmpCondition = tmpCondition & (FuncLib.BuildSqlEquals("[Prepared]", tmpPrepare) & " and ")
        End If

        If Not FuncLib.IsNull(tmpFundUse) Then
            tmpCondition = tmpCondition & "[FundUses] like '%" & Replace(tmpFundUse, "'", "''") & "%' and "
        End If

        If Not FuncLib.IsNull(tmpPayee) Then
            tmpCondition = tmpCondition & "[Payee] like '%" & Replace(tmpPayee, "'", "''") & "%' and "
        End If

        If Not FuncLib.IsNull(tmpRemark) Then
            tmpCondition = tmpCondition & "[Remark] like '%" & Replace(tmpRemark, "'", "''") & "%' and "
        End If

        If Not FuncLib.IsNull(tmpActionDirector) Then
            tmpCondition = tmpCondition & (FuncLib.BuildSqlEquals("[Director]", tmpActionDirector) & " and ")
        End If

        ' Each predicate ends with " and ", which is five characters, so the last one is cut off:
        ' "[DeptId] = 3 and " becomes "[DeptId] = 3". If no filter was filled, the result stays
        ' empty and all rows are selected.
        If Not FuncLib.IsNull(tmpCondition) Then
            tmpCondition = Strings.Left(tmpCondition, Len(tmpCondition) - 5)
            tmpCondition = " where " & tmpCondition
        End If

        tmpResult = tmpCondition
        Return tmpResult
    End Function

    Private Sub Clear()
        With Me
            ' The default range covers the last six months, but it is ignored until the budget
            ' checkbox is ticked again.
            .dt_WithdrawAudit_TranversalDateFrom.Value = DateAdd(DateInterval.Month, -6, Today)
            .dt_WithdrawAudit_TranversalDateTo.Value = Today
            .chkYN_BudgetYN.Checked = False
            .SkinCmb_WithdrawQuery_PrepareDept.Text = ""
            .SkinCmb_WithdrawQuery_Account.Text = ""
            .txt_WithdrawAudit_FundUse.Text = ""
            .txt_WithdrawAudit_Prepare.Text = ""
            .txt_WithdrawAudit_Payee.Text = ""
            .txt_WithdrawAudit_Remark.Text = ""
            .txt_WithdrawAudit_BankName.Text = ""
            .txt_WithdrawAudit_RecordCode.Text = ""
            .txt_WithdrawAudit_Director.Text = ""
        End With
    End Sub

    Public Sub Open_Modify_Form()

        Try
            Dim tmpNoRowSelected As Boolean

            With Me.Dgv_WithdrawDetailInfo
                ' Only the first selected row is used, even if several rows are selected.
                tmpNoRowSelected = .SelectedRows.Count < 1

                If tmpNoRowSelected Then
                    MsgBox("请先选择要修改的记录", vbExclamation, "修改")
                    Exit Sub
                End If

                ' The first cell of the selected row is taken as the withdrawal id, so the grid's
                ' column order matters here.
                Frm_Bank_Withdraw_Edit.WithdrawId = .SelectedRows(0).Cells(0).Value
                ' The dialog's parent is this form, whereas Open_Add_Form takes its parent from
                ' the caller.
                Frm_Bank_Withdraw_Edit.MyParentForm = Me
                Frm_Bank_Withdraw_Edit.ShowDialog()
            End With
        Catch ex As Exception
            MsgBox("修改出现异常：" & ex.Message, vbExclamation, "修改")
        End Try

    End Sub

    Public Sub Open_Add_Form(tmpParentForm As Form)

        Try
            Dim tmpCkUserPermission As Boolean

            ' An expired login returns the user to the login form before any permission check
            ' runs.
            tmpCkUserPermission = Not FuncLib.IsLoginValid()
            If tmpCkUserPermission Then
                MsgBox("帐号登录超时，请重新登录", MsgBoxStyle.Exclamation, "添加取款帐务")
                Call FuncLib.BackToLoginForm()
                Exit Sub
            End If

            ' The permission is looked up by the Add button's name together with this form's name,
            ' so renaming either control changes which permission applies.
            tmpCkUserPermission = Not g_CurrentUser.User_Cmd_Operation_Allowed(tsBtn_Add.Name, Me.Name)
            If tmpCkUserPermission Then
                MsgBox("你未被授权,无权增加帐务", MsgBoxStyle.Exclamation, "添加帐务")
                Exit Sub
            End If

            ' DataViewTable is called before the dialog opens, so its result is available while
            ' the dialog is shown.
            Call DataViewTable() '拷贝数据

            Frm_Bank_Withdraw_Edit.WithdrawId = ""
            Frm_Bank_Withdraw_Edit.MyParentForm = tmpParentForm
            Frm_Bank_Withdraw_Edit.ShowDialog()
            Exit Sub
        Catch ex As Exception
            MsgBox("添加出现异常：" & ex.Message, vbExclamation, "添加")
        End Try

    End Sub

End Class
