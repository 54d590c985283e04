Partial Public Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mdbName is the key of the income record being edited, and an empty value means a new entry.
    ''' mHaveNewImage is False for a new entry and comes from stored field 10 when editing.
    ''' mAllowUnchecked is reset to 0 on each initialisation.
    ''' </summary>
    Private mdbName As String
    Private mHaveNewImage As Boolean
    Private mAllowUnchecked As Integer

    ''' <summary>
    ''' memberName holds the member name looked up from the id in stored field 8.
    ''' </summary>
    Private memberName As String

    Private Sub InitialComboBoxes()
        Dim strMemberDefault As String
        Dim strAccountDefault As String
        Dim bolIsNew As Boolean

        ' Both defaults are empty whether the entry is new or edited, so every list below is
        ' filled with no default text.
        strMemberDefault = ""
        strAccountDefault = ""

        ' An empty mdbName means a new entry, and a non-empty one means editing that record.
        bolIsNew = IsEmptyValue(mdbName)

        If bolIsNew Then
            strMemberDefault = ""
            strAccountDefault = ""
        End If

        ' The property names differ from the lists they receive: txtBankName gets the income
        ' projects, txtNumber the units and txtCheckAccount the income sources. Only the account
        ' list adds a blank entry.
        SetupComboBox(txtBankName, "IncomeProject", False, False, "", True)
        SetupComboBox(txtNumber, "Unit", False, False, "", True)
        SetupComboBox(txtCheckAccount, "IncomeSource", False, False, "", True)
        ReadComboBoxItems(txtMemberName, "FamilyMember", strMemberDefault)
        SetupComboBox(BankAccountComboBoxEdit, "BankLiveAccountList", True, False, strAccountDefault, True)
    End Sub

    Public Sub UpdateComboItem()

        Dim accountID As String
        Dim bolIsNew As Boolean

        ' accountID is empty in both cases, so the member list is refilled without a default.
        accountID = ""
        bolIsNew = IsEmptyValue(mdbName)
        If bolIsNew Then
            accountID = ""
        End If
        ReadComboBoxItems(txtMemberName, "FamilyMember", accountID)
    End Sub

    ' 成员编辑窗口关闭后刷新成员下拉框
    Public Sub fun_refresh_all()
        ' fun_refresh_all reloads only the member list. The other combo boxes keep their items.
        UpdateComboItem()
    End Sub

    Private Sub InitialLable()
        Dim strAccountId As String
        Dim bolIsEdit As Boolean

        Try
            ' The lists are filled first so that the texts set below, and those read from the
            ' stored record, land in lists that already hold their items.
            InitialComboBoxes()

            txtCheckStatus.Text = ""

            mAllowUnchecked = 0

            bolIsEdit = Not IsEmptyValue(mdbName)

            If bolIsEdit Then
                ' In edit mode the date, add and clear controls are locked, and the account
                ' chooser and its label are hidden. AcceptButton points at cmd_Cancel, so pressing
                ' Enter cancels instead of adding.
                Me.Text = "編輯收入資料"

                dtpIncomeDate.Enabled = False
                btnAdd.Enabled = False
                btnClear.Enabled = False

                BankAccountComboBoxEdit.Text = ""
                BankAccountComboBoxEdit.Visible = False
                lblBankAccount.Visible = False
                txtCheckStatus.Visible = False

                CheckBoxEdit.Checked = False
                CheckBoxEdit.Visible = False

                pnlAccountNo.Visible = True

                AcceptButton = cmd_Cancel

                ' This runs last in edit mode because it can close the form.
                ReadOldData()
            Else
                With Me
                    .Text = ""
                    .dtpIncomeDate.Value = Today
                    ' The integer 1 is converted to the text "1" on assignment.
                    .txtType.Text = 1

                    .txtSubjectCode.Text = ""
                    .txtSubject.Text = ""
                    .txtValue.Text = ""

                    ' This runs after txtType is set so the display follows the type.
                    UpdateTypeDisplay()

                    .txtBankName.Text = ""
                    .txtNumber.Text = ""
                    .txtMemberName.Text = ""
                    .txtCheckAccount.Text = ""
                    .cmbBookCode.Text = ""
                    .txtSerial.Text = ""
                    ' dtpBankWithdrawDate is a TextBox (txt_Remark1), not a date picker, so an
                    ' empty text is accepted.
                    .dtpBankWithdrawDate.Text = ""
                    .BankWithdrawSummary.Text = ""
                    .txtSummaryEtc.Text = ""

                    .dtpIncomeDate.Enabled = True
                    .btnAdd.Enabled = True
                    .btnClear.Enabled = True

                    mHaveNewImage = False

                    ' No default account is set up, so a new entry starts without one.
                    strAccountId = ""
                    .BankAccountComboBoxEdit.Text = ""
                    .BankAccountComboBoxEdit.Visible = True
                    .lblBankAccount.Visible = True
                    .txtCheckStatus.Visible = True

                    .txtSummary.Text = ""

                    .picVoucher.ImageLocation = ""
                    voucherRelativePath = ""

                    .CheckBoxEdit.Checked = False
                    .CheckBoxEdit.Visible = True

                    .pnlAccountNo.Visible = False

                    ' In new mode Enter triggers btnAdd, which is cmd_OK.
                    .AcceptButton = .btnAdd
                End With
            End If

            ' Both modes open on the first tab unless an earlier step threw.
            TabMain.SelectTab(0)

        Catch ex As Exception
            ' Any failure reports its message here, and the remaining steps, including the tab
            ' selection, are skipped.
            MsgBox("載入「收入編輯頁面」發生錯誤！" & ex.Message, MsgBoxStyle.Exclamation, "發生錯誤")

        End Try

    End Sub

    Private Sub ReadOldData()
        Dim strBufferData() As Object
        Dim bolNotFound As Boolean
        Dim oldDataText As String
        Dim imagePhysicalPath As String

        Try
            ' The record is looked up by mdbName in TableIncome under KeyIncome before any field
            ' is read.
            bolNotFound = Not CommSqlStr.In_Db(TableIncome, KeyIncome, Me.mdbName)

            ' A missing record closes the form, and Return stops any field from being read from
            ' it.
            If bolNotFound Then
                MsgBox("要修改的收入记录已不存在!", MsgBoxStyle.Exclamation, "系统信息")
                Close()
                Return
            End If

            oldDataText = CommSqlStr.GetInfo(TableIncome, KeyIncome, FieldsIncome, Me.mdbName)
            ' The record text is split on the "|" character, and the parts are then read by
            ' position.
            strBufferData = Split(oldDataText, "|")

            ' The stored record is split on "<:>" and read by position: index 0 is never read, and
            ' fields 1 to 15 fill the controls. A record with fewer than 16 parts throws here or
            ' below, and the Catch reports it with only the earlier fields filled.
            Me.dtpIncomeDate.Value = strBufferData(1)
            Me.txtBankName.Text = strBufferData(2)
            Me.txtSubjectCode.Text = strBufferData(3)

            ' The subject's display text is derived from the code in field 3, not stored
            ' separately.
            Me.txtSubject.Text = SubjectClass.GetSubjectViewText(strBufferData(3))

            ' The amount in field 4 is formatted with 4 digits before it is shown.
            Me.txtValue.Text = FillZero(strBufferData(4), 4)
            Me.txtType.Text = strBufferData(5)

            ' The display is refreshed after txtType is filled, so it follows the stored type.
            UpdateTypeDisplay()

            Me.txtNumber.Text = strBufferData(6)
            Me.txtCheckAccount.Text = strBufferData(7)

            ' Field 8 holds a member id, which is turned into a name before it goes into the combo
            ' box.
            memberName = DocumentClass.Get_Member_Name(strBufferData(8))
            Me.txtMemberName.Text = memberName
            Me.cmbBookCode.Text = strBufferData(9)

            Me.txtSerial.Text = strBufferData(11)
            Me.dtpBankWithdrawDate.Text = strBufferData(12)
            BankWithdrawSummary.Text = strBufferData(13)
            Me.txtSummaryEtc.Text = strBufferData(14)

            ' Edit mode takes the image flag from stored field 10, and CBool throws if that text
            ' is not a boolean value.
            mHaveNewImage = CBool(strBufferData(10))

            Me.txtSummary.Text = ""

            ' The relative path is kept for later use, while the picture box is given the full
            ' path.
            voucherRelativePath = strBufferData(15)

            ' GetVoucherFullPath turns the stored relative path into the absolute path the picture
            ' box loads.
            imagePhysicalPath = GetVoucherFullPath(strBufferData(15))
            picVoucher.ImageLocation = imagePhysicalPath

        Catch ex As Exception
            MsgBox("讀取資料時發生錯誤！" & ex.Message, MsgBoxStyle.Exclamation, "發生錯誤")

        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when no account text is chosen or when any step fails, after the error message
    ''' box.
    ''' </summary>
    Private Function GetBankBalance() As Double
        Dim accountId As Object
        Dim arrAccountInfo() As Object
        Dim accountPart As Object
        Dim arrAccountText() As Object
        Dim bolIsEmpty As Boolean
        Dim accountText As Object
        Dim dblBalance As Double = 0

        Try
            With BankWithdrawInfo
                accountText = BankAccountComboBoxEdit.Text

                ' An empty account text returns 0 at once, without a message box.
                bolIsEmpty = IsEmptyValue(accountText)

                If bolIsEmpty Then
                    Return dblBalance
                End If

                ' The account text is split on "-", and the third part is the key passed to
                ' Get_Account_Id. Text "a-b-c" gives "c", and "a-b-c-d" also gives "c".
                arrAccountText = Split(accountText, "-")
                ' The account text must split into at least three parts. Otherwise the index
                ' throws and the Catch returns 0.
                accountPart = arrAccountText(2)
                accountId = Ac_Bank.Get_Account_Id(accountPart)

                ' The account info is split on "|", and its fourth part is taken as the balance.
                arrAccountInfo = Split(Ac_Bank.Get_Bank_Account_No_Info(accountId), "|")
                ' The balance is the fourth part of the account info and is converted from Object
                ' to Double on assignment.
                dblBalance = arrAccountInfo(3)
            End With

        Catch ex As Exception
            MsgBox("读取账户余额时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")

        End Try

        Return dblBalance
    End Function

    ''' <summary>
    ''' These read-only names map onto the designer controls. Their types follow the controls, so
    ''' pnlAccountNo is a Label and dtpBankWithdrawDate is a TextBox.
    ''' </summary>
    Private ReadOnly Property txtCheckStatus() As LinkLabel
        Get
            Return LinkLabel1
        End Get
    End Property
    Private ReadOnly Property btnAdd() As Button
        Get
            Return cmd_OK
        End Get
    End Property
    Private ReadOnly Property btnClear() As Button
        Get
            Return cmd_Ok3
        End Get
    End Property
    Private ReadOnly Property BankAccountComboBoxEdit() As ComboBox
        Get
            Return cmb_ReceiveWay
        End Get
    End Property
    Private ReadOnly Property lblBankAccount() As Label
        Get
            Return Lb_ReceiveWay
        End Get
    End Property
    Private ReadOnly Property CheckBoxEdit() As CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property
    Private ReadOnly Property pnlAccountNo() As Label
        Get
            Return Lb_dot1
        End Get
    End Property
    Private ReadOnly Property txtType() As TextBox
        Get
            Return txt_managerR
        End Get
    End Property
    Private ReadOnly Property txtSubjectCode() As TextBox
        Get
            Return txt_ID
        End Get
    End Property
    Private ReadOnly Property txtValue() As TextBox
        Get
            Return txtAmt
        End Get
    End Property
    Private ReadOnly Property txtBankName() As ComboBox
        Get
            Return cmb_Object
        End Get
    End Property
    Private ReadOnly Property txtNumber() As ComboBox
        Get
            Return cmb_wayRemark
        End Get
    End Property
    Private ReadOnly Property txtMemberName() As ComboBox
        Get
            Return txtFamilyMember
        End Get
    End Property
    Private ReadOnly Property txtCheckAccount() As ComboBox
        Get
            Return cmb_Project_type
        End Get
    End Property
    Private ReadOnly Property cmbBookCode() As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property txtSerial() As TextBox
        Get
            Return txt_Flow
        End Get
    End Property
    Private ReadOnly Property dtpBankWithdrawDate() As TextBox
        Get
            Return txt_Remark1
        End Get
    End Property
    Private ReadOnly Property BankWithdrawSummary() As TextBox
        Get
            Return txt_Handler
        End Get
    End Property
    Private ReadOnly Property txtSummaryEtc() As TextBox
        Get
            Return txt_Operator
        End Get
    End Property
    ''' <summary>
    ''' txtSummaryEtc and txtSummary both return txt_Operator, so text written through one name is
    ''' read through the other.
    ''' </summary>
    Private ReadOnly Property txtSummary() As TextBox
        Get
            Return txt_Operator
        End Get
    End Property

    ''' <summary>
    ''' These fields are taken from the program-wide objects when the form is created, before any
    ''' method here runs. CommSqlStr serves the record lookups, SubjectClass the subject texts,
    ''' DocumentClass the member names and Ac_Bank the account lookups.
    ''' </summary>
    Private Ac_Bank As clsBankSaveInfo = BankSaveInfo
    Private CommSqlStr As clsIncomeInfo = IncomeInfo
    Private SubjectClass As clsTree = TreeHelper
    Private DocumentClass As clsFamilyMember = FamilyMember

    Private Sub SetupComboBox(ByVal ctrl As Object, ByVal sqlName As String, ByVal addBlank As Boolean, ByVal selectFirst As Boolean, ByVal defaultText As String, ByVal readOnlyList As Boolean)
        ' SetupComboBox passes all six arguments unchanged: the list's SQL name, whether to add a
        ' blank entry, whether to select the first item, the default text and whether the list is
        ' read-only.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, sqlName, addBlank, selectFirst, defaultText, readOnlyList)
    End Sub

    Private Sub ReadComboBoxItems(ByVal ctrl As Object, ByVal sqlName As String, ByVal defaultText As String)
        ' ReadComboBoxItems fixes the list options to no blank entry, no first-item selection and
        ' a read-only list. Only the default text varies.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, sqlName, False, False, defaultText, True)
    End Sub

    Private Sub UpdateTypeDisplay()
        ' The type display is refreshed by recalculating the amount.
        Calc_Amount()
    End Sub

    Private Function FillZero(ByVal value As Object, ByVal digits As Integer) As Object
        ' FillZero formats the value with the given number of digits through Format_Number.
        Return Format_Number(value, digits)
    End Function

    Private Function GetVoucherFullPath(ByVal relativePath As Object) As Object
        ' GetVoucherFullPath resolves a relative voucher path through the shared routine.
        Return SystemRoutines.AppRoutines.GetVoucherAbsolutePath(relativePath)
    End Function
End Class
