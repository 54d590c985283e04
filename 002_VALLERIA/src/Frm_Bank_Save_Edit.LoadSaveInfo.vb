' Loads one bank savings record into the edit form, fills the save-type list and reads a bank
' account's value. LoadBankSaveInfo fetches the record as one "|"-delimited string and reads it by
' position. It also keeps accountSerial, limitAmount, currentAmount and voucherRelativePath in
' fields for the form's other methods. Card text is written as "-"-joined parts, and both
' LoadSaveTypeList and GetBankAccountValue split it back on "-" and take the third part as the
' card or account key.
Imports ADODB

Partial Public Class Frm_Bank_Save_Edit
    Inherits Form

    ''' <summary>
    ''' Field 1 of the loaded record.
    ''' </summary>
    Private accountSerial As Object
    ''' <summary>
    ''' Field 24 when it is numeric, otherwise 0.
    ''' </summary>
    Private limitAmount As Double
    Private currentAmount As Double
    '凭证相对路径

    Private Sub LoadBankSaveInfo()
        Dim saveInfo() As Object
        Dim infoText As String
        Dim imagePath As String
        Dim dueDate As Date
        Try
            ' A missing record shows a warning and closes the form, and Exit Sub stops any further
            ' reads.
            If Not SharedData.PublicObjects.BankQuery.In_Db(TableBankSave, KeyBankSave, m_AccountId) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Exit Sub
            End If

            infoText = SharedData.PublicObjects.BankQuery.GetInfo(TableBankSave, KeyBankSave, FieldsBankSave, m_AccountId)
            ' Every index below depends on the order of FieldsBankSave, so reordering that list
            ' shifts every control's value.
            saveInfo = Split(infoText, "|")

            '向控件实例加载信息
            txtSaveType.Text = saveInfo(5)
            dtpValidDate.Value = saveInfo(9)
            ' The bank name, card type and card number are joined with "-". TrimEnd drops trailing
            ' dashes from empty parts, so "A|B|" becomes "A-B".
            txtCardNo.Text = Replace(SharedData.PublicObjects.BankQuery.GetInfo(TableBank, KeyBank, "Bank_Name|Card_Type|Card_No", saveInfo(3)), "|", "-").TrimEnd("-"c)
            accountSerial = saveInfo(1)
            txtAccountNo.Text = saveInfo(2)
            txtCoinType.Text = saveInfo(4)
            txtSavePeriod.Text = SharedData.PublicObjects.BankQuery.Get_Bank_Save_Period_Name(saveInfo(10))
            txtPrincipalAmt.Text = CommonTools.CommonFunctions.FormatDecimal(saveInfo(6), 4)
            txtPmtAmt.Text = saveInfo(7)
            txtYearRate.Text = FormatPercent(saveInfo(8), 4)
            txtTransferSaveIlluminate.Text = saveInfo(13)
            txtRemark.Text = saveInfo(15)
            cbIsAutoTransferSave.Checked = saveInfo(11)

            ' The auto-transfer period and its label show only when field 11 is true and the save
            ' type is not empty.
            If saveInfo(11) = True And saveInfo(5) <> "" Then
                txtAutoTransferSavePeriod.Text = SharedData.PublicObjects.BankQuery.Get_Bank_Save_Period_Name(saveInfo(12))
                txtAutoTransferSavePeriod.Visible = True
                lblAutoTransferSave.Visible = True
            Else
                txtAutoTransferSavePeriod.Visible = False
                lblAutoTransferSave.Visible = False
            End If

            ' Field 14 is stored inverted: true means the record is not enabled.
            If saveInfo(14) = True Then
                cbIsEnabled.Checked = False
            Else
                cbIsEnabled.Checked = True
            End If

            txtCreator.Text = saveInfo(16)
            txtCreateDate.Text = saveInfo(17)
            txtModifier.Text = saveInfo(18)
            txtModifyDate.Text = saveInfo(19)

            '到期日
            dueDate = DateAdd(DateInterval.Month, CDbl(saveInfo(10)), CDate(saveInfo(9)))
            ' The due date is field 9 plus field 10 months. DateAdd clamps to month end, so a
            ' start on the 31st plus one month lands on the last day of a shorter month.
            txtEndDate.Text = CommonTools.CommonFunctions.FormatDateText(CStr(dueDate), "")

            With Me
                ' Blank or malformed optional values fail these checks and leave the controls'
                ' existing values.
                If IsDate(saveInfo(20)) Then
                    .dtpStartDate.Value = saveInfo(20)
                End If
                If IsDate(saveInfo(21)) Then
                    .dtpExpireDate.Value = saveInfo(21)
                End If
                If IsNumeric(saveInfo(22)) Then
                    .nudBillDay.Value = saveInfo(22)
                End If
                If IsNumeric(saveInfo(23)) Then
                    .nudRepaymentDay.Value = saveInfo(23)
                End If
                If IsNumeric(saveInfo(24)) Then
                    .txtLimitBank.Text = CommonTools.CommonFunctions.FormatDecimal(saveInfo(24), 4)
                    limitAmount = saveInfo(24)
                Else
                    .txtLimitBank.Text = saveInfo(24)
                    limitAmount = 0
                End If
                '盈亏信息
                If IsNumeric(saveInfo(24)) And IsNumeric(saveInfo(6)) Then
                    ' For example, principal 1000 and field 24 of 250 give 750, shown to four
                    ' decimals.
                    currentAmount = saveInfo(6) - saveInfo(24)
                    .txtAmtCurrent.Text = CommonTools.CommonFunctions.FormatDecimal(currentAmount, 4)
                Else
                    .txtAmtCurrent.Text = ""
                    currentAmount = 0
                End If
            End With

            txtFilePath.Text = ""
            ' The relative path is kept in a field, while the picture box is given the absolute
            ' path built from it.
            voucherRelativePath = saveInfo(25)
            '凭证路径
            imagePath = CommonTools.CommonFunctions.GetAbsolutePath(saveInfo(25))
            picVoucher.ImageLocation = imagePath
            ' These calls run only after a load with no exception, because any exception jumps to
            ' the catch first.
            Load_Card_Info()
            Calc_End_Date()
            Calculate_Profit_Rate()

        Catch lError As Exception
            MsgBox("" + lError.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub LoadSaveTypeList()
        Dim typeValue As Object
        Dim listItems() As Object
        Dim selectedText As Object
        Dim queryText As Object
        Dim accountKey As Object
        Dim conditionText As Object
        Dim textParts() As Object
        Try
            ' Runs only when m_AccountId is empty, so an existing record keeps its list unchanged.
            If Not CommonTools.CommonFunctions.IsEmptyValue(m_AccountId) Then Exit Sub

            listItems = Split(FixedSaveTypeList, "|")
            selectedText = txtCardNo.Text

            If Not CommonTools.CommonFunctions.IsEmptyValue(selectedText) Then
                textParts = Split(CStr(selectedText), "-")
                ' Single quotes are doubled so the key can sit inside an SQL string literal.
                accountKey = Replace(CStr(textParts(2)), "'", "''")
                conditionText = accountKey & "' and b.Save_Type = '活期'"
                ' conditionText closes the card-number literal itself. The query counts this
                ' card's '活期' save records.
                queryText = "select count(*) as n from M_Bank_Save_Info b, M_Sys_Bank c where b.Card_Id = c.Card_Id and c.Card_No = '" & conditionText & ""
                SharedData.PublicObjects.QueryRecordset = SharedData.PublicObjects.Database.QueryExt(CStr(queryText))
                Try
                If Not SharedData.PublicObjects.QueryRecordset.EOF Then
                    typeValue = SharedData.PublicObjects.QueryRecordset.Fields("n").Value
                    ' Multiplying by 1 forces a numeric compare. If the card has no such record,
                    ' SaveTypeList replaces FixedSaveTypeList.
                    If typeValue * 1 = 0 Then
                        listItems = Split(SaveTypeList, "|")
                    End If
                End If
                Finally
                ' The recordset is closed and the connection dropped even when reading the count
                ' fails.
                SharedData.PublicObjects.QueryRecordset.Close()
                SharedData.PublicObjects.QueryRecordset = Nothing
                SharedData.PublicObjects.Database.DbDisconnect()
                End Try
            End If

            With txtSaveType
                ' BeginUpdate and EndUpdate stop repainting while the list is rebound.
                .BeginUpdate()
                .DataSource = listItems
                .EndUpdate()
            End With

        Catch lError As Exception
            MsgBox("" + lError.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Function GetBankAccountValue() As Double
        Dim accountId As Object
        Dim accountInfo() As Object
        Dim accountKey As Object
        Dim textParts() As Object
        Dim isEmptyText As Boolean
        Dim comboText As Object
        Try
            With SharedData.PublicObjects.BankWithdrawInfo
                comboText = txtAccountNo_1.Text
                isEmptyText = CommonTools.CommonFunctions.IsEmptyValue(comboText)
                ' Empty text returns the Double default 0.
                If isEmptyText Then Exit Function
                '获取银行账号ID
                textParts = Split(CStr(comboText), "-")
                ' For example, "Bank-Type-123" yields "123".
                accountKey = textParts(2)
                accountId = SharedData.PublicObjects.BankQuery.Get_Account_Id(accountKey)
                accountInfo = Split(CStr(SharedData.PublicObjects.BankQuery.Get_Bank_Account_No_Info(accountId)), "|")
                ' The fourth field of the account info is the value. On any exception a message is
                ' shown and 0 is returned.
                GetBankAccountValue = CDbl(accountInfo(3))
            End With
        Catch lerror As Exception
            MsgBox("" + lerror.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Function

End Class
