Partial Public Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

    Private mdbName As String
    Private mHaveNewImage As Boolean
    Private mAllowUnchecked As Integer

    Private memberName As String

    Private Sub InitialComboBoxes()
        Dim strMemberDefault As String
        Dim strAccountDefault As String
        Dim bolIsNew As Boolean

        strMemberDefault = ""
        strAccountDefault = ""

        ' An empty mdbName means a new entry, and a non-empty one means editing that record.
        bolIsNew = IsEmptyValue(mdbName)

        If bolIsNew Then
            strMemberDefault = ""
            strAccountDefault = ""
        End If

        SetupComboBox(txtBankName, "", False, False, "", True)
        SetupComboBox(txtNumber, "", False, False, "", True)
        SetupComboBox(txtCheckAccount, "", False, False, "", True)
        ReadComboBoxItems(txtMemberName, "", strMemberDefault)
        SetupComboBox(BankAccountComboBoxEdit, "", True, False, strAccountDefault, True)
    End Sub

    Public Sub UpdateComboItem()

        Dim accountID As String
        Dim bolIsNew As Boolean

        accountID = ""
        bolIsNew = IsEmptyValue(mdbName)
        If bolIsNew Then
            accountID = ""
        End If
        ReadComboBoxItems(txtMemberName, "", accountID)
    End Sub

    Private Sub InitialLable()
        Dim strAccountId As String
        Dim bolIsEdit As Boolean

        Try
            InitialComboBoxes()

            txtCheckStatus.Text = ""

            mAllowUnchecked = 0

            bolIsEdit = Not IsEmptyValue(mdbName)

            If bolIsEdit Then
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

                AcceptButton = btnUpdate

                ' This runs last in edit mode because it can close the form.
                ReadOldData()
            Else
                With Me
                    .Text = ""
                    .dtpIncomeDate.Value = Today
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
                    .dtpBankWithdrawDate.Text = ""
                    .BankWithdrawSummary.Text = ""
                    .txtSummaryEtc.Text = ""

                    .dtpIncomeDate.Enabled = True
                    .btnAdd.Enabled = True
                    .btnClear.Enabled = True

                    mHaveNewImage = False

                    strAccountId = Ac_Bank.Get_Account_Id("交通銀行")
                    .BankAccountComboBoxEdit.Text = BankWithdrawInfo.Get_BankSave_Account_No_Disp("", strAccountId)
                    .BankAccountComboBoxEdit.Visible = True
                    .lblBankAccount.Visible = True
                    .txtCheckStatus.Visible = True

                    .txtSummary.Text = ""

                    .PictureBox1.ImageLocation = ""
                    voucherRelativePath = ""

                    .CheckBoxEdit.Checked = False
                    .CheckBoxEdit.Visible = True

                    .pnlAccountNo.Visible = False

                    .AcceptButton = .btnAdd
                End With
            End If

            ' Both modes open on the first tab unless an earlier step threw.
            MainTabControl.SelectTab(0)

        Catch ex As Exception
            MsgBox("載入「收入編輯頁面」發生錯誤！" & ex.Message, MsgBoxStyle.Exclamation, "發生錯誤")

        End Try

    End Sub

    Private Sub ReadOldData()
        Dim strBufferData() As Object
        Dim bolNotFound As Boolean
        Dim oldDataText As String
        Dim imagePhysicalPath As String

        Try
            bolNotFound = Not CommSqlStr.In_Db("", "mdbName", Me.mdbName)

            ' A missing record closes the form, and Return stops any field from being read from
            ' it.
            If bolNotFound Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Return
            End If

            oldDataText = CommSqlStr.GetInfo("", "bankname", "mdbname", Me.mdbName)
            strBufferData = Split(oldDataText, "<:>")

            ' The stored record is split on "<:>" and read by position: index 0 is never read, and
            ' fields 1 to 15 fill the controls. A record with fewer than 16 parts throws here or
            ' below, and the Catch reports it with only the earlier fields filled.
            Me.dtpIncomeDate.Value = strBufferData(1)
            Me.txtBankName.Text = strBufferData(2)
            Me.txtSubjectCode.Text = strBufferData(3)

            Me.txtSubject.Text = SubjectClass.GetSubjectViewText(strBufferData(3))

            Me.txtValue.Text = FillZero(strBufferData(4), 4)
            Me.txtType.Text = strBufferData(5)

            UpdateTypeDisplay()

            Me.txtNumber.Text = strBufferData(6)
            Me.txtCheckAccount.Text = strBufferData(7)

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

            imagePhysicalPath = GetVoucherFullPath(strBufferData(15))
            PictureBox1.ImageLocation = imagePhysicalPath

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

                bolIsEmpty = IsEmptyValue(accountText)

                If bolIsEmpty Then
                    Return dblBalance
                End If

                arrAccountText = Split(accountText, "")
                ' The account text must split into at least three parts. Otherwise the index
                ' throws and the Catch returns 0.
                accountPart = arrAccountText(2)
                accountId = Ac_Bank.Get_Account_Id(accountPart)

                arrAccountInfo = Split(Ac_Bank.Get_Bank_Account_No_Info(accountId), "")
                ' The balance is the fourth part of the account info and is converted from Object
                ' to Double on assignment.
                dblBalance = arrAccountInfo(3)
            End With

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

        Return dblBalance
    End Function

End Class
