' Turns the form's filter controls into a SQL-style WHERE clause, resets those controls to
' defaults, writes grid cells, and opens the edit form for the selected grid row. GetFilterString
' adds one condition for each filled-in control, then swaps the leading connector for " where ".
' ClearContentSelected restores the values GetFilterString reads. The isNotLiveSave flag is shared
' state that GetFilterString uses once and then clears.
Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub SetGridCellValue(ByVal vRow As Object, ByVal vCol As Object, ByVal vVal As Object)
        ' Empty values are stored as "". The write happens only when both row and column are
        ' numeric; otherwise the call does nothing.
        If CommonLib.Utils.IsEmptyValue(vVal) Then
            vVal = ""
        End If
        If IsNumeric(vRow) And IsNumeric(vCol) Then
            dgvBankSave.Rows(CInt(vRow)).Cells(vCol).Value = vVal
        End If
    End Sub

    Private Function GetFilterString() As String
        Dim result As String
        Dim Remark As Boolean
        Dim FilterStr As String
        Dim MinDate As String
        Dim MaxDate As String
        Dim ContactName_Str As String
        Dim ProExpiedDate_Str As String
        Dim SaveDateChecked As Boolean
        Dim MinSaveAmount As String
        Dim MaxSaveAmount As String
        Dim BankCode_Str As String
        Dim BankName_Str As String
        Dim AccountNo_Str As String
        Dim PhoneNo_Str As String
        Dim ProStyle_Str As String
        Dim ProName_Str As String
        Dim iIntervalYear As Integer

        MinDate = CStr(dtpMinDate.Value)
        MaxDate = CStr(dtpMaxDate.Value)
        MinSaveAmount = CommonLib.Utils.GetInputText(txtMinSaveAmount)
        MaxSaveAmount = CommonLib.Utils.GetInputText(txtMaxSaveAmount)
        BankCode_Str = txtBankCode.Text
        BankName_Str = CommonLib.Utils.GetInputText(txtBankName)
        AccountNo_Str = txtAccountNo.Text
        PhoneNo_Str = CommonLib.Utils.GetInputText(txtPhoneNo)
        ProStyle_Str = CommonLib.Utils.GetInputText(txtProStyle)
        ProName_Str = CommonLib.Utils.GetInputText(txtProName)
        ContactName_Str = txtContactName.Text
        ProExpiedDate_Str = cboProExpiedDate.Text
        SaveDateChecked = chkSaveDate.Checked
        FilterStr = ""
        result = ""

        If SaveDateChecked Then  '保存入库日期
            ' This gives MinDate minus MaxDate in days. A minimum 10 days before the maximum gives
            ' -10, so the range is added; a reversed range gives a positive number and the date
            ' filter is skipped.
            iIntervalYear = DateDiff(DateInterval.Day, CDate(MaxDate), CDate(MinDate))
            If iIntervalYear * 1 <= 0 Then
                FilterStr = FilterStr & STR_AND & BankType_EN_SaveDate_1 & STR_GREATER_PRE & QUOTE_PRE & CommonLib.Utils.FormatValue(MinDate, "") & QUOTE_PRE & " And " & BankType_EN_SaveDate_1 & STR_SMALLER_EQUAL_PRE & QUOTE_PRE & CommonLib.Utils.FormatValue(MaxDate, "") & QUOTE_PRE
            End If
        End If
        ' Text that is not numeric is ignored. Numeric amounts are added without quotes.
        If IsNumeric(MinSaveAmount) Then '存款金额
            FilterStr = FilterStr & STR_AND & BankType_EN_SaveAmount_1 & STR_GREATER_PRE & MinSaveAmount
        End If
        If IsNumeric(MaxSaveAmount) Then
            FilterStr = FilterStr & STR_AND & BankType_EN_SaveAmount_1 & STR_SMALLER_EQUAL_PRE & MaxSaveAmount
        End If

        If Not CommonLib.Utils.IsEmptyValue(BankName_Str) Then
            FilterStr &= CommonLib.Utils.BuildLike(" And " & BankType_EN_BankName & " like '%", BankName_Str) & "%'"
        End If
        If Not CommonLib.Utils.IsEmptyValue(BankCode_Str) Then
            ' Doubling single quotes keeps a quote typed into the box from ending the LIKE literal
            ' early.
            FilterStr = FilterStr & " And " & BankType_EN_BankCode & " like '%" & Replace(BankCode_Str, "'", "''") & "%'"
        End If

        ' This flag works only once. While it is set, a condition on the out-save-card date
        ' replaces the account-number filter. It is cleared here, so the next call filters by
        ' account number again.
        If isNotLiveSave Then
            isNotLiveSave = False
            FilterStr = FilterStr & STR_AND & BankType_EN_OutSaveCardMoneyDate_Text & STR_SMALLER_EQUAL_PRE & QUOTE_PRE & "0" & QUOTE_PRE
        Else
            If Not CommonLib.Utils.IsEmptyValue(AccountNo_Str) Then
                FilterStr = FilterStr & " And " & BankType_EN_AccountNo & " like '%" & Replace(AccountNo_Str, "'", "''") & "%'"
            End If
        End If

        If Not CommonLib.Utils.IsEmptyValue(ContactName_Str) Then
            FilterStr = FilterStr & " And " & BankType_EN_ContactName & " like '%" & Replace(ContactName_Str, "'", "''") & "%'"
        End If
        If Not CommonLib.Utils.IsEmptyValue(ProExpiedDate_Str) Then
            ' "可用" maps to True and any other non-empty text maps to False. Adding the Boolean to
            ' the string inserts the text "True" or "False" into the LIKE pattern.
            If ProExpiedDate_Str = "可用" Then
                Remark = True
            Else
                Remark = False
            End If
            FilterStr = FilterStr & " And " & BankType_EN_Remark & " like '%" & Remark & "%'"
        End If
        If Not CommonLib.Utils.IsEmptyValue(PhoneNo_Str) Then
            FilterStr &= CommonLib.Utils.BuildLike(" And " & BankType_EN_PhoneNo & " like '%", PhoneNo_Str) & "%'"
        End If
        If Not CommonLib.Utils.IsEmptyValue(ProStyle_Str) Then
            FilterStr &= CommonLib.Utils.BuildLike(" And " & BankType_EN_ProStyle & " like '%", ProStyle_Str) & "%'"
        End If
        If Not CommonLib.Utils.IsEmptyValue(ProName_Str) Then
            FilterStr &= CommonLib.Utils.BuildLike(" And " & BankType_EN_ProName & " like '%", ProName_Str) & "%'"
        End If

        If Not CommonLib.Utils.IsEmptyValue(FilterStr) Then
            ' Mid from position 6 drops the first five characters, which is the leading " And ".
            ' For example, " And BankCode like '%12%'" becomes " where BankCode like '%12%'". With
            ' no conditions the result is "".
            FilterStr = " where " & Mid(FilterStr, 6)
        End If
        result = FilterStr
        Return result
    End Function

    Public Sub ClearContentSelected()
        ' The date range defaults to the last six months, and the date filter starts switched off.
        dtpMinDate.Value = DateAdd(DateInterval.Month, -6, Today)
        dtpMaxDate.Value = Today
        chkSaveDate.Checked = False
        txtMinSaveAmount.Text = ""
        txtMaxSaveAmount.Text = ""
        txtBankName.Text = ""
        txtProStyle.Text = ""
        txtPhoneNo.Text = ""
        txtBankCode.Text = ""
        txtContactName.Text = ""
        txtAccountNo.Text = ""
        cboProExpiedDate.Text = ""
        txtProName.Text = ""
    End Sub

#Region "打开修改窗体并赋值"
    Public Sub Open_Modify_Form()
        Try
            Dim selrows As DataGridView = dgvBankSave
            ' At least one row must be selected. Only the first selected row is used.
            If selrows.SelectedRows.Count < 1 Then
                MsgBox("", vbExclamation, "")
                Exit Sub
            End If
            ' The first cell of the row is passed as the account id. The parent form is set before
            ' the edit form is shown.
            My.Forms.Frm_Bank_Save_Edit.AccountId = selrows.SelectedRows(0).Cells(0).Value
            My.Forms.Frm_Bank_Save_Edit.MyParentForm = Me
            Call FormLib.FormUtils.ShowChildForm(My.Forms.Frm_Bank_Save_Edit)
            selrows = Nothing

        Catch ex As Exception
            MsgBox("双击修改窗体打开出错:" & ex.Message, vbExclamation, "修改窗体打开错误")
        End Try
    End Sub
#End Region

End Class
