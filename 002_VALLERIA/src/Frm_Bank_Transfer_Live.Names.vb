Partial Public Class Frm_Bank_Transfer_Live
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window (and Frm_Bank_Save_Edit, which fills it) use for its
    ' controls (declared in Frm_Bank_Transfer_Live.vb) and for the program's objects and routines.

#Region "由存款窗口填写"
    ' 转存的定期存款编号
    Public Property AccountId() As String
        Get
            ' Save_Transfer_Data puts m_AccountId into both M_Bank_Save_Info update statements, so
            ' the calling window must set AccountId before 确定 is clicked.
            Return m_AccountId
        End Get
        Set(ByVal value As String)
            m_AccountId = value
        End Set
    End Property

#End Region

#Region "Frm_Bank_Transfer_Live.SaveTransfer.vb"

    ' 确定：转入所选的活期账户
    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        ' All the work, including the user prompts and the early exits, happens in
        ' Save_Transfer_Data.
        Save_Transfer_Data()
    End Sub
#End Region

#Region "Frm_Bank_Transfer_Live.FormEvents.vb"
    Private ReadOnly Property CmbAccount As System.Windows.Forms.ComboBox
        Get
            Return txtCardNoLive
        End Get
    End Property
    Private ReadOnly Property DtpStartDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    ''' <summary>
    ''' CmbPeriod returns the TextBox txtSavePeriod. Main passes its text through
    ''' Get_Bank_Save_Period before using it as the interval.
    ''' </summary>
    Private ReadOnly Property CmbPeriod As System.Windows.Forms.TextBox
        Get
            Return txtSavePeriod
        End Get
    End Property
    Private ReadOnly Property TxtPrincipal As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property TxtFinishDate As System.Windows.Forms.TextBox
        Get
            Return txtEndDate
        End Get
    End Property
    Private ReadOnly Property TxtPaidInterest As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest
        End Get
    End Property
    Private ReadOnly Property TxtInterest As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterestLive
        End Get
    End Property
    Private ReadOnly Property TxtTotal As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFVLive
        End Get
    End Property
    Private ReadOnly Property TxtNetInterest As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterestLive
        End Get
    End Property
    Private ReadOnly Property TxtNetTotal As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFVLive
        End Get
    End Property
    Private ReadOnly Property TxtDifference As System.Windows.Forms.TextBox
        Get
            Return txtLossOfInterest
        End Get
    End Property
    Private ReadOnly Property TxtSavedValue As System.Windows.Forms.LinkLabel
        Get
            Return LinkLabel_Amt
        End Get
    End Property

    ' 定期存款的存款类型
    Private ReadOnly Property Save_Mode As String
        Get
            ' Main passes this save type as the mode for the fixed-term Get_Current_FV calls.
            Return txtSaveType.Text
        End Get
    End Property

    Private ReadOnly Property Interest_Tax_Rate As Double
        Get
            ' The rate is read again on every access, so a change to currentBankTaxRate affects
            ' the next calculation.
            Return SystemRoutines.AppRoutines.currentBankTaxRate
        End Get
    End Property

    Private ReadOnly Property BankSaveInfo As clsBankSaveInfo
        Get
            ' This is the same object that Save_Transfer_Data reaches directly through
            ' SharedState.GlobalDefinitions.
            Return SharedState.GlobalDefinitions.BankSaveInfo
        End Get
    End Property

    Private Function Round_Num(ByVal Value As Object, ByVal Digits As Integer) As Double
        Return RoundValue(Value, Digits)
    End Function

    Private Function Str_Is_Number(ByVal Value As Object) As Boolean
        ' OPEN_BANK_DEP stops when this returns True for the account text.
        Return IsNumeric(Value)
    End Function

    ' 活期账户列表
    Private Sub Init_Form()
        ' Load runs this before Main, so Main reads the account combo after it has been filled.
        SystemRoutines.AppRoutines.FillComboFromSql(txtCardNoLive, "BankLiveAccountList", True)
    End Sub

    Private Sub Main_Compute()
        ' The statistic button recalculates through here, while Load calls Main directly.
        Main()
    End Sub

    Private Sub DestroyObject(ByVal frm As Form)
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
    End Sub
#End Region

End Class
