' Checks the income edit form's inputs in a fixed order and stops at the first one that fails,
' with a message and focus on that control. If a receive account is given, it may also check the
' amount against that account's remaining budget. After the user confirms, it builds one
' pipe-separated record, saves it through MainFrm.IncomeInfo and clears the form. Read-only
' properties map descriptive names onto the designer controls and fields, and small wrappers pass
' work to shared helpers.
Imports ADODB

Partial Public Class Frm_Income_Edit
    Inherits Form

    '----------------------------------------------------------------------
    ' 函数 Check_Data_Vaild
    ' 用途 检验录入数据的有效性及规范性
    ' 返回值 True - 数据有效性和规范性通过
    ' 调用函数 MainFrm.IncomePayConfig.isFamilyMemberEnabled
    '          MainFrm.IncomePayConfig.Get_Member_Id
    '----------------------------------------------------------------------
    Private Function Check_Data_Vaild() As Boolean
        Dim strLog As String
        Dim strPrompt As String
        Dim strAccountText As String
        Dim varId As Object
        Dim varDate As Object
        Dim varIncomeType As Object
        Dim varRemark As Object
        Dim varVoucherFile As Object
        Dim varUnit As Object
        Dim varQuantity As Object
        Dim varPrice As Object
        Dim varAccount As Object
        Dim varPayMode As Object
        Dim varMember As Object
        Dim varAccountId As Object
        Dim arrBankInfo() As String
        Dim strAccountName As String
        Dim strAccountType As String
        Dim arrAccountText() As String
        Dim arrBankFields() As String
        Dim varTotal As Object
        Dim varUsed As Object
        Dim varErrMsg As Object
        Dim strAccountLine As String
        Dim varSql As Object
        Dim varBudgetLeftValue As Double
        Dim arrAccountLine() As String
        Dim strLineAccountName As String
        Dim varLineAccountId As Object
        Dim clsInfo As clsIncomeInfo

        ' The result starts as False, so every Exit Function before the save reports that the data
        ' failed.
        strLog = ""
        Check_Data_Vaild = False
        varDate = dtpIncomeDate.Value
        varIncomeType = GetInputValue(Cmb_Income_Type)
        varUnit = txt_ID.Text
        varQuantity = GetInputValue(Txt_Quantity)
        varPrice = GetInputValue(Txt_Price)
        varAccount = GetInputValue(Cmb_Account)
        varPayMode = GetInputValue(Cmb_Pay_Mode)
        varMember = GetInputValue(Cmb_Member)
        varRemark = GetInputValue(txtRemark)
        varVoucherFile = txtFilePath.Text
        ' Switches to the first tab before any check, so messages and focus changes happen with
        ' that tab shown.
        TabMain.SelectTab(0)

        If IsNullOrEmptyValue(varIncomeType) Then
            MsgBox("请输入收入项目!", MsgBoxStyle.Exclamation, "系统信息")
            Cmb_Income_Type.Text = ""
            Cmb_Income_Type.Focus()
            Cmb_Income_Type.DroppedDown = True
            Exit Function
        End If

        ' The subject value is read from txt_ID and cleared there, but focus goes to txt_SID.
        If IsNullOrEmptyValue(varUnit) Then
            MsgBox("请选择收入科目!", MsgBoxStyle.Exclamation, "系统信息")
            txt_ID.Text = ""
            txt_SID.Focus()
            Exit Function
        End If

        If IsNullOrEmptyValue(varQuantity) Then
            MsgBox("请输入单价!", MsgBoxStyle.Exclamation, "系统信息")
            Txt_Quantity.Text = ""
            Txt_Quantity.Focus()
            Exit Function
        End If

        ' The allowed range is 0 to 1e13. No message is shown here on failure; any prompt comes
        ' from CheckNumberRange.
        If Not CheckNumberRange(Txt_Quantity, 0, 10000000000000.0) Then
            Exit Function
        End If

        ' A True result from Is_Over_Max_Value means the quantity is over the subject's maximum,
        ' so True is a failure here, the opposite sense of the other checks.
        If CheckQuantityUnit(varUnit, varQuantity) Then
            Txt_Quantity.Focus()
            Exit Function
        End If

        If IsNullOrEmptyValue(varPrice) Then
            MsgBox("请输入数量!", MsgBoxStyle.Exclamation, "系统信息")
            Txt_Price.Text = ""
            Txt_Price.Focus()
            Exit Function
        End If

        If Not CheckNumberRange(Txt_Price, 0, 10000000000000.0) Then
            Exit Function
        End If

        ' The amount is recalculated only after both numbers have passed their range checks.
        Calc_Amount()

        If IsNullOrEmptyValue(varAccount) Then
            MsgBox("请输入单位!", MsgBoxStyle.Exclamation, "系统信息")
            Cmb_Account.Text = ""
            Cmb_Account.Focus()
            Cmb_Account.DroppedDown = True
            Exit Function
        End If

        If IsNullOrEmptyValue(varPayMode) Then
            MsgBox("请输入收入来源!", MsgBoxStyle.Exclamation, "系统信息")
            Cmb_Pay_Mode.Text = ""
            Cmb_Pay_Mode.Focus()
            Cmb_Pay_Mode.DroppedDown = True
            Exit Function
        End If

        If IsNullOrEmptyValue(varMember) Then
            MsgBox("请选择家庭成员!", MsgBoxStyle.Exclamation, "系统信息")
            Cmb_Member.Text = ""
            Cmb_Member.Focus()
            Cmb_Member.DroppedDown = True
            Exit Function
        End If

        ' Availability is checked only when the member differs from the stored memberName, so an
        ' edit that keeps the existing member skips isFamilyMemberEnabled.
        If varMember <> OldMember Then
            If Not MainFrm.IncomePayConfig.isFamilyMemberEnabled(Cmb_Member, CStr(varMember), "") Then
                Exit Function
            End If
        End If

        strAccountText = cmb_ReceiveWay.Text
        ' The receive way is optional, and empty text skips the whole account and budget block.
        If Not IsNullOrEmptyValue(strAccountText) Then
            ' The account text is "bank-type-number" (M_Sql_Table BankLiveAccountList): the third
            ' field is the account number, and the same field is read again below.
            arrAccountText = Split(strAccountText, "-")
            ' Split needs at least three "-" separated fields for index 2 to exist.
            strAccountName = arrAccountText(2)
            varAccountId = MainFrm.AccountInfo.Get_Account_Id(strAccountName)
            arrBankInfo = Split(CStr(MainFrm.AccountInfo.Get_Bank_Account_No_Info(varAccountId)), "|")
            ' Field 8 of the account info (Bank_Account_No_Info) is the saving type.
            strAccountType = If(UBound(arrBankInfo) >= 8, arrBankInfo(8), "")
            ' The budget check applies only when the account has no saving type; the listed
            ' accounts are all current accounts, so it is skipped for them.
            If strAccountType = "" Then
                ' The same text is split again, so strLineAccountName always equals
                ' strAccountName.
                strAccountLine = strAccountText
                arrAccountLine = Split(strAccountLine, "-")
                strLineAccountName = arrAccountLine(2)
                varLineAccountId = MainFrm.AccountInfo.Get_Account_Id(strLineAccountName)
                varSql = "" & varLineAccountId & ""
                MainFrm.Rs = MainFrm.DbConn.QueryExt(CStr(varSql))
                varUsed = MainFrm.Rs.Fields("").Value
                varTotal = MainFrm.Rs.Fields("").Value
                ' Remaining budget is total minus used. For example, total 5000 and used 4200
                ' leave 800.
                varBudgetLeftValue = CDbl(varTotal - varUsed)
                varErrMsg = "" & RoundValue(varBudgetLeftValue, 4) & ""
                ' Uses the raw quantity times price, not the amount from Calc_Amount. Quantity 10
                ' at price 90 gives 900, which is over 800, so the check fails and the quantity is
                ' cleared.
                If varQuantity * varPrice > varBudgetLeftValue Then
                    MsgBox(varErrMsg, MsgBoxStyle.Exclamation, "")
                    Txt_Quantity.Text = ""
                    Txt_Quantity.Focus()
                    Exit Function
                End If
            End If
        End If

        ' The voucher path is optional, and its existence is checked before the confirmation
        ' prompt.
        If Not IsNullOrEmptyValue(varVoucherFile) Then
            If Not System.IO.File.Exists(CStr(varVoucherFile)) Then
                MsgBox("凭证文件不存在,请重新选择!", MsgBoxStyle.Exclamation, "系统信息")
                Exit Function
            End If
        End If

        ' A non-empty EditId means an existing record is being edited; it sets both the prompt
        ' wording and the id that is reused.
        If Not IsNullOrEmptyValue(EditId) Then
            strPrompt = "确定要保存对这条收入记录的修改吗?"
        Else
            strPrompt = "确定要保存这条收入记录吗?"
        End If

        ' Answering No returns False and nothing is saved.
        If MsgBox(strPrompt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "确认保存") = MsgBoxResult.No Then
            Exit Function
        End If

        Try
            clsInfo = MainFrm.IncomeInfo
            If Not IsNullOrEmptyValue(EditId) Then
                varId = EditId
            Else
                ' A new id is requested only after confirmation, inside the Try.
                varId = clsInfo.Get_New_Id()
            End If

            If Not IsNullOrEmptyValue(varVoucherFile) Then
                ' The voucher is copied before the record is built. voucherRelativePath is a
                ' field, so when no file is chosen, its current value is still appended at the
                ' end.
                voucherRelativePath = SaveVoucherFile(CStr(varVoucherFile), CStr(varId), CDate(varDate))
            End If
            Save_Extra_Info()

            ' The record fields are id, date as yyyy-MM-dd, income type, subject, quantity, price,
            ' account, pay mode, member id, remark, confirmed flag, user and time twice, and
            ' voucher path, joined with "|".
            strLog = varId & "|"
            strLog = strLog & FormatDateText(CStr(varDate), "yyyy-MM-dd") & "|"
            strLog &= varIncomeType & "|"
            strLog &= varUnit & "|"
            strLog &= varQuantity & "|"
            strLog &= varPrice & "|"
            strLog &= varAccount & "|"
            strLog &= varPayMode & "|"
            ' The member is stored as the id from Get_Member_Id, not the name shown in the combo
            ' box.
            strLog &= MainFrm.IncomePayConfig.Get_Member_Id(varMember) & "|"
            strLog &= varRemark & "|"
            strLog &= IIf(IsConfirmed, True, False) & "|"
            strLog = strLog & MainFrm.UserName & "|"
            strLog = strLog & GetDateTimeString(Now) & "|"
            ' The user name and a timestamp are written a second time; Now is read separately for
            ' each.
            strLog = strLog & MainFrm.UserName & "|"
            strLog = strLog & GetDateTimeString(Now) & "|"
            strLog &= voucherRelativePath

            ' Save_Data receives the table, key, field list, record, id, success message and
            ' title, and True.
            clsInfo.Save_Data(TableIncome, KeyIncome, FieldsIncome, strLog, CStr(varId), "收入记录已保存!", "系统信息", True)
            clsInfo = Nothing
            ' The result becomes True only if Save_Data returns without an exception; After_Save
            ' then clears the inputs.
            Check_Data_Vaild = True
            After_Save()
        Catch ex As Exception
            ' Any exception from getting the id, copying the file or saving is shown here, and the
            ' result stays False.
            MsgBox("保存收入记录时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try
    End Function

    ''' <summary>
    ''' These properties give the validation code descriptive names for the designer controls; the
    ''' messages and focus changes act on the controls they return.
    ''' </summary>
    Private ReadOnly Property Cmb_Income_Type() As ComboBox
        Get
            Return cmb_Object
        End Get
    End Property
    Private ReadOnly Property Txt_Quantity() As TextBox
        Get
            Return txtAmt
        End Get
    End Property
    Private ReadOnly Property Txt_Price() As TextBox
        Get
            Return txt_managerR
        End Get
    End Property
    Private ReadOnly Property Cmb_Account() As ComboBox
        Get
            Return cmb_wayRemark
        End Get
    End Property
    Private ReadOnly Property Cmb_Pay_Mode() As ComboBox
        Get
            Return cmb_Project_type
        End Get
    End Property
    Private ReadOnly Property Cmb_Member() As ComboBox
        Get
            Return txtFamilyMember
        End Get
    End Property

    ''' <summary>
    ''' Returns m_IncomeId; an empty value means a new record.
    ''' </summary>
    Private ReadOnly Property EditId() As String
        Get
            Return m_IncomeId
        End Get
    End Property

    Private ReadOnly Property OldMember() As String
        Get
            Return memberName
        End Get
    End Property

    Private ReadOnly Property IsConfirmed() As Boolean
        Get
            ' mHaveNewImage is what ends up as the True/False flag in the saved record.
            Return mHaveNewImage
        End Get
    End Property

    ''' <summary>
    ''' Pass-throughs to shared helpers, so the validation reads in form-specific terms.
    ''' </summary>
    Private Function GetInputValue(ByVal ctrl As Object) As Object
        Return Get_Control_Value(ctrl)
    End Function

    Private Function GetDateTimeString(ByVal value As Object) As String
        Return FormatTime(value)
    End Function

    Private Function CheckQuantityUnit(ByVal subjectId As Object, ByVal quantity As Object) As Boolean
        Return ItemTable.Is_Over_Max_Value(quantity, subjectId)
    End Function

    Private Function SaveVoucherFile(ByVal sourceFile As String, ByVal id As String, ByVal fileDate As Date) As String
        Return Copy_Voucher_File(sourceFile, id, fileDate)
    End Function

    Private Sub Save_Extra_Info()
    End Sub

    Private Sub After_Save()
        ' Clears the fields after a successful save so the next entry starts empty.
        Clear_Value()
    End Sub

    Private Sub Calc_Amount()
        MoneyHandle()
    End Sub

End Class
