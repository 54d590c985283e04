' Prepares the payout editing form in one of two modes, chosen by whether payoutId holds a value:
' editing an existing record or entering a new one. InitializeEditor fills the lists first. It
' then either locks the date, add and reset controls and calls LoadPayoutRecord, or blanks the
' inputs and shows the bank account controls for a new entry. LoadPayoutRecord pulls one delimited
' record from the database and spreads its fields across the inputs, while GetBankBalance reads a
' balance for the account chosen in the combo. The read-only properties give the designer's
' generically named controls the names the rest of the code uses.
Imports System.Drawing.Imaging

Partial Public Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loaded from field 10 of the stored record in edit mode and reset to False for a new entry.
    ''' </summary>
    Private isConfirmed As Boolean
    ''' <summary>
    ''' Set to True as the first step of InitializeEditor, so it stays True even if a later setup
    ''' step fails.
    ''' </summary>
    Private isInitialized As Boolean
    ''' <summary>
    ''' Reset to 0 each time InitializeEditor runs.
    ''' </summary>
    Private editState As Integer
    ''' <summary>
    ''' Holds the member name looked up from field 8 of the loaded record; LoadPayoutRecord is the
    ''' only code here that assigns it.
    ''' </summary>
    Private memberName As String

    Private Sub InitializeEditor()
        Dim accountId As String
        Try
            isInitialized = True
            lblBalance.Text = "余额"
            editState = 0
            ' Runs before either branch, so the lists are filled before the branch writes texts
            ' into the combo boxes.
            InitializeLists()
            ' A non-empty payoutId means an existing record is edited; an empty one means a new
            ' entry.
            If Not CommonFunctions.IsEmptyValue(payoutId) Then
                Text = "修改支出记录"
                dtpPayoutDate.Enabled = False
                btnAdd.Enabled = False
                btnReset.Enabled = False
                ' In edit mode the account combo is blanked and hidden along with its label and
                ' balance, so GetBankBalance would find empty text and return 0.
                cboBankAccount.Text = ""
                cboBankAccount.Visible = False
                lblBankAccount.Visible = False
                lblBalance.Visible = False
                btnDelete.Visible = True
                chkContinue.Checked = False
                chkContinue.Visible = False
                ' Enter triggers the update button in edit mode and the add button for a new
                ' entry.
                AcceptButton = btnUpdate
                ' Runs last, after the edit-mode layout is in place; if the record is gone, this
                ' call closes the form.
                LoadPayoutRecord()
            Else
                With Me
                    .Text = "新增支出记录"
                    .dtpPayoutDate.Value = Today
                    ' A new entry starts with a bill count of 1 and today's date.
                    .txtBillCount.Text = CStr(1)
                    .txtSubjectCode.Text = ""
                    .txtSubjectName.Text = ""
                    .txtAmount.Text = ""
                    ' Recalculates with the amount blank and the bill count already at 1.
                    UpdateAmountDisplay()
                    .txtVoucherNo.Text = ""
                    .txtPayee.Text = ""
                    .txtMemberName.Text = ""
                    .txtSummary.Text = ""
                    .txtPaymentMethod.Text = ""
                    .txtInvoiceNo.Text = ""
                    .txtReceiver.Text = ""
                    .txtRemark.Text = ""
                    .txtOperator.Text = ""
                    .dtpPayoutDate.Enabled = True
                    isConfirmed = False
                    ' A new entry starts on the default account, looked up by key and then turned
                    ' into the combo's display text.
                    ' No default account is set up, so a new entry starts without one.
                    accountId = ""
                    .cboBankAccount.Text = ""
                    .cboBankAccount.Visible = True
                    .lblBankAccount.Visible = True
                    .lblBalance.Visible = True
                    .txtVoucherFile.Text = ""
                    .picVoucher.ImageLocation = ""
                    ' Cleared together with the file box and the picture, so no voucher path from
                    ' before remains.
                    voucherRelativePath = ""
                    .chkContinue.Checked = False
                    .chkContinue.Visible = True
                    .btnDelete.Visible = False
                    .btnAdd.Enabled = True
                    .btnReset.Enabled = True
                    .AcceptButton = .btnAdd
                End With
            End If
            ' Both modes open on the first tab.
            tabMain.SelectTab(0)
        Catch ex As Exception
            ' Any failure stops setup at that point, and controls already set keep their values.
            MsgBox("载入支出编辑窗口时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
            Exit Sub
        End Try
    End Sub

    Private Sub LoadPayoutRecord()
        Dim fields() As Object
        Dim recordText As String
        Dim imagePath As String
        Try
            ' The record's existence is checked first; if it is missing, the form closes and
            ' nothing is read.
            If Not APPDbManager.DbHelper.In_Db(StringTable.GetText(647604), StringTable.GetText(647624), payoutId) Then
                MsgBox("要修改的支出记录已不存在!", MsgBoxStyle.Exclamation, "系统信息")
                Close()
                Return
            End If
            recordText = APPDbManager.DbHelper.GetInfo(StringTable.GetText(647684), StringTable.GetText(647704), StringTable.GetText(647726), payoutId)
            ' The record comes back as one delimited string, and fields are read by position from
            ' index 1 to 15, with index 0 never used. A record with fewer parts raises an index
            ' error that the Catch reports, leaving the earlier fields already filled.
            fields = Split(recordText, StringTable.GetText(648042))
            dtpPayoutDate.Value = CDate(fields(1))
            txtVoucherNo.Text = CStr(fields(2))
            txtSubjectCode.Text = CStr(fields(3))
            ' The name box shows the view text derived from the subject code, not a stored name.
            txtSubjectName.Text = APPDbManager.SubjectInfo.GetSubjectViewText(CStr(fields(3)))
            txtAmount.Text = CStr(CommonFunctions.FormatDecimal(fields(4), 4))
            txtBillCount.Text = CStr(fields(5))
            ' Called only after both amount and bill count are set, so the calculation sees the
            ' loaded values.
            UpdateAmountDisplay()
            txtPayee.Text = CStr(fields(6))
            txtSummary.Text = CStr(fields(7))
            ' Field 8 is passed to the member lookup, and the resulting name is both shown and
            ' kept in memberName.
            memberName = CStr(APPDbManager.MemberInfo.Get_Member_Name(fields(8)))
            txtMemberName.Text = memberName
            txtPaymentMethod.Text = CStr(fields(9))
            txtInvoiceNo.Text = CStr(fields(11))
            txtReceiver.Text = CStr(fields(12))
            txtRemark.Text = CStr(fields(13))
            txtOperator.Text = CStr(fields(14))
            isConfirmed = CBool(fields(10))
            ' The file box stays empty for a stored record; the voucher is kept as a relative path
            ' and resolved to a full path only for the picture box.
            txtVoucherFile.Text = ""
            voucherRelativePath = CStr(fields(15))
            imagePath = CStr(CommonFunctions.GetVoucherFullPath(CStr(fields(15))))
            picVoucher.ImageLocation = imagePath
        Catch ex As Exception
            MsgBox("读取支出记录时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when the combo is empty or when any step fails, because the function value is
    ''' assigned only at the last step.
    ''' </summary>
    Private Function GetBankBalance() As Double
        Dim accountId As Object
        Dim balanceInfo() As Object
        Dim accountNo As Object
        Dim accountParts() As Object
        Dim isEmpty As Boolean
        Dim accountText As Object
        Try
            With APPDbManager.BankWithdraw
                accountText = cboBankAccount.Text
                isEmpty = CommonFunctions.IsEmptyValue(accountText)
                If isEmpty Then
                    Exit Function
                End If
                ' The combo text is split and its third part is taken as the account number. Text
                ' that splits into only two parts makes index 2 throw, so the error is shown and 0
                ' is returned.
                accountParts = Split(CStr(accountText), StringTable.GetText(648100))
                accountNo = accountParts(2)
                accountId = APPDbManager.AccountInfo.Get_Account_Id(accountNo)
                ' The account's info string is split, and its fourth part is converted to the
                ' balance.
                balanceInfo = Split(CStr(APPDbManager.AccountInfo.Get_Bank_Account_No_Info(accountId)), StringTable.GetText(648106))
                GetBankBalance = CDbl(balanceInfo(3))
            End With
        Catch ex As Exception
            MsgBox("读取账户余额时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try
    End Function

    ''' <summary>
    ''' These read-only properties only rename designer controls; repointing one changes the control
    ''' behind every use of that name in the form.
    ''' </summary>
    Private ReadOnly Property lblBalance() As LinkLabel
        Get
            Return LinkLabel1
        End Get
    End Property
    Private ReadOnly Property btnAdd() As Button
        Get
            Return Button5
        End Get
    End Property
    Private ReadOnly Property btnUpdate() As Button
        Get
            Return Button6
        End Get
    End Property
    Private ReadOnly Property btnReset() As Button
        Get
            Return Button7
        End Get
    End Property
    Private ReadOnly Property btnDelete() As Button
        Get
            Return cmdDelete
        End Get
    End Property
    Private ReadOnly Property cboBankAccount() As ComboBox
        Get
            Return ComboBox1
        End Get
    End Property
    Private ReadOnly Property lblBankAccount() As Label
        Get
            Return Label3
        End Get
    End Property
    Private ReadOnly Property chkContinue() As CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property
    Private ReadOnly Property txtBillCount() As TextBox
        Get
            Return TextBox1
        End Get
    End Property
    Private ReadOnly Property txtSubjectCode() As TextBox
        Get
            Return TextBox11
        End Get
    End Property
    Private ReadOnly Property txtSubjectName() As TextBox
        Get
            Return TextBox5
        End Get
    End Property
    Private ReadOnly Property txtVoucherNo() As ComboBox
        Get
            Return ComboBox5
        End Get
    End Property
    Private ReadOnly Property txtPayee() As ComboBox
        Get
            Return txtUnit
        End Get
    End Property
    Private ReadOnly Property txtMemberName() As ComboBox
        Get
            Return ComboBox4
        End Get
    End Property
    Private ReadOnly Property txtSummary() As ComboBox
        Get
            Return ComboBox2
        End Get
    End Property
    Private ReadOnly Property txtPaymentMethod() As TextBox
        Get
            Return TextBox3
        End Get
    End Property
    Private ReadOnly Property txtInvoiceNo() As TextBox
        Get
            Return TextBox10
        End Get
    End Property
    Private ReadOnly Property txtReceiver() As TextBox
        Get
            Return TextBox9
        End Get
    End Property
    Private ReadOnly Property txtOperator() As TextBox
        Get
            Return TextBox7
        End Get
    End Property
    Private ReadOnly Property txtVoucherFile() As TextBox
        Get
            Return txtFilePath
        End Get
    End Property

    ''' <summary>
    ''' Wraps Calc_Amount, so callers recalculate after setting the amount or bill count.
    ''' </summary>
    Private Sub UpdateAmountDisplay()
        Calc_Amount()
    End Sub

    ''' <summary>
    ''' Wraps InitComboBoxes; InitializeEditor calls it before filling any field.
    ''' </summary>
    Private Sub InitializeLists()
        InitComboBoxes()
    End Sub

End Class
