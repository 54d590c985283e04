' Clears the bank-savings edit form and fills its combo boxes. Empty resets every input to blank
' or today's date and zeroes m_PreId and voucherRelativePath. It then rebuilds the voucher number,
' defaults and amount state. LoadAllComboBox fills four combos from pipe-delimited list strings
' and two more through myLoadComboBox. UpdateComboItem and LoadAccountName each reload just one of
' those two. Each loader tests m_AccountId while building its filter string.
Imports PublicClass.CommonClass

Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Private m_AccountId As String

    Private m_PreId As Integer
    Private funName As String

    Public Property AccountId() As String
        Get
            Return m_AccountId
        End Get
        Set(ByVal value As String)
            m_AccountId = value
        End Set
    End Property

    ''' <summary>
    ''' The property has no declared type, so it is Object, and it reads and writes My_Parent_Form
    ''' directly.
    ''' </summary>
    Public Property MyParentForm()
        Get
            Return My_Parent_Form
        End Get
        Set(ByVal value)
            My_Parent_Form = value
        End Set
    End Property


    ''' <summary>
    ''' 清空内容
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Empty()
        Me.txtBillDate.Value = Today
        Me.txtVoucherNo.Text = ""
        Me.cmbClass.Text = ""
        Me.cmbVoucherClass.Text = ""
        Me.txtHandler.Text = ""
        Me.cmbPayType.Text = ""
        Me.cmbCurrency.Text = ""
        Me.txtPayee.Text = ""
        Me.txtAmount.Text = ""
        Me.chkIsAutoAmount.Checked = False
        Me.txtAmountUpper.Text = ""
        Me.chkIsCheck.Checked = False
        Me.txtAmount.Text = ""
        Me.txtCheckNo.Text = ""
        Me.txtInvoiceTicketNo.Text = ""
        Me.txtSummary.Text = ""
        Me.txtRemark.Text = ""
        Me.mchView_info.Text = ""
        ' m_PreId returns to 0 with the fields, so no earlier value survives a clear.
        m_PreId = 0
        Me.txtAttachNo.Text = ""
        Me.picVoucher.ImageLocation = ""
        voucherRelativePath = ""
        Me.cbVoucherContinueAdd.Checked = False
        ' These three calls run after all fields are blanked, so the voucher number, defaults and
        ' amount state are rebuilt rather than overwritten by the clear.
        ReGetVoucherNo()
        SetDefaultValues()
        RefreshAmountState()
    End Sub

    ''' <summary>
    ''' 加载组合框
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadAllComboBox()
        Dim arrCurrency() As Object, arrVoucherClass() As Object
        Dim arrPayType() As Object, arrSettleMode() As Object
        Dim strWhereClass As String
        Dim strWhereAccount As String

        strWhereClass = ""
        strWhereAccount = ""
        If myIsNotEmpty(m_AccountId) Then
            strWhereClass = ""
            strWhereAccount = ""
        End If

        With Me.cmbCurrency
            .BeginUpdate()
            ' Each "|" becomes a pair of ChrW(1) characters, and the text is split on that pair,
            ' so "A|B" yields {"A","B"}. The string array is bound as the DataSource, and
            ' BeginUpdate holds repainting until EndUpdate.
            arrCurrency = Split(Replace(CoinTypeList, "|", ChrW(1) & ChrW(1)), ChrW(1) & ChrW(1))
            .DataSource = arrCurrency
            .EndUpdate()
        End With

        With Me.cmbVoucherClass
            .BeginUpdate()
            arrVoucherClass = Split(Replace(SaveTypeList, "|", ChrW(1) & ChrW(1)), ChrW(1) & ChrW(1))
            .DataSource = arrVoucherClass
            .EndUpdate()
        End With

        With Me.cmbPayType
            .BeginUpdate()
            arrPayType = Split(Replace(SavePeriodList, "|", ChrW(1) & ChrW(1)), ChrW(1) & ChrW(1))
            .DataSource = arrPayType
            .EndUpdate()
        End With

        With Me.cmbSettleMode
            .BeginUpdate()
            arrSettleMode = Split(Replace(TransferSavePeriodList, "|", ChrW(1) & ChrW(1)), ChrW(1) & ChrW(1))
            .DataSource = arrSettleMode
            .EndUpdate()
        End With

        ' The class and account combos are loaded by myLoadComboBox from named lists, using the
        ' filter strings built above, rather than split locally.
        myLoadComboBox(Me.cmbClass, "BankCardNoList", True, False, strWhereClass, True)
        myLoadComboBox(Me.cmbAccountName, "BankLiveAccountList", True, False, strWhereAccount, True)
    End Sub

    Public Sub UpdateComboItem()
        Dim strWhere As String

        strWhere = ""
        If myIsNotEmpty(m_AccountId) Then
            strWhere = ""
        End If
        myLoadComboBox(Me.cmbClass, "BankCardNoList", True, False, strWhere, True)
    End Sub

    Private Sub LoadAccountName()
        Dim strWhere As String

        strWhere = ""
        If myIsNotEmpty(m_AccountId) Then
            strWhere = ""
        End If
        myLoadComboBox(Me.cmbAccountName, "BankLiveAccountList", True, False, strWhere, True)
        ' Rebinding replaces the list, so the stored funName text is written back after loading.
        Me.cmbAccountName.Text = funName
    End Sub
End Class
