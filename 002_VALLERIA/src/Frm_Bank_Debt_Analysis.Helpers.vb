''' <summary>
''' The names the pieces of Frm_Bank_Debt_Analysis use for its controls and helpers. The form has
''' four tabs: the loan calculator (tbDebtCalc), the buying power (tpBuyPowerCalc), the prepayment
''' (tpPaybackCalc) and the taxes of a house purchase (tpTaxCalc); each piece names their controls
''' in its own way, and each name here hands on to the control of the designer.
''' </summary>
Partial Public Class Frm_Bank_Debt_Analysis

#Region "贷款计算 (Get_Calc_Result, btn_b_clear_Click)"
    ''' <summary>
    ''' Returns the same radio button as rbtn_b_type_01. Every alias in this region has a twin in
    ''' the second group below, so renaming or replacing a designer control means updating both
    ''' names.
    ''' </summary>
    Private ReadOnly Property RDO_EQUAL_INSTALLMENT() As RadioButton
        Get
            Return rbDengBenXi
        End Get
    End Property
    ''' <summary>
    ''' Returns the same control as rbtn_b_type_02. Code that reads either name sees one Checked
    ''' state, so the two can never disagree.
    ''' </summary>
    Private ReadOnly Property RDO_EQUAL_PRINCIPAL() As RadioButton
        Get
            Return rbDengBenJin
        End Get
    End Property
    ''' <summary>
    ''' Returns the same control as rbtn_contract_02. The pairing is crossed: RDO_BY_PRICE matches
    ''' rbtn_contract_02 and RDO_BY_LOAN matches rbtn_contract_01.
    ''' </summary>
    Private ReadOnly Property RDO_BY_PRICE() As RadioButton
        Get
            Return rbQuareUnitCalc
        End Get
    End Property
    ''' <summary>
    ''' Returns rbDebtAmtCalc, the same control as rbtn_contract_01 further down.
    ''' </summary>
    Private ReadOnly Property RDO_BY_LOAN() As RadioButton
        Get
            Return rbDebtAmtCalc
        End Get
    End Property
    ''' <summary>
    ''' Returns the same text box as txt_b_01, so text written through either name shows in one
    ''' control.
    ''' </summary>
    Private ReadOnly Property TXT_UNIT_PRICE() As TextBox
        Get
            Return txtUnitAmt
        End Get
    End Property
    Private ReadOnly Property TXT_AREA() As TextBox
        Get
            Return txtQuare
        End Get
    End Property
    ''' <summary>
    ''' Typed ComboBox, like the designer field it returns. Callers read its Text and can also get
    ''' the list members a TextBox lacks.
    ''' </summary>
    Private ReadOnly Property CMB_LOAN_RATIO() As ComboBox
        Get
            Return txtMortgageRate
        End Get
    End Property
    Private ReadOnly Property TXT_LOAN_AMOUNT() As TextBox
        Get
            Return txtDebtTotalAmt
        End Get
    End Property
    Private ReadOnly Property TXT_RATE() As TextBox
        Get
            Return txtDebtRate
        End Get
    End Property
    ''' <summary>
    ''' Returns the same combo box as txt_s_06. Both aliases are typed ComboBox even though the
    ''' designer field is named like a text box.
    ''' </summary>
    Private ReadOnly Property CMB_YEARS() As ComboBox
        Get
            Return txtMortgageYear
        End Get
    End Property
    Private ReadOnly Property TXT_TOTAL_PRICE() As TextBox
        Get
            Return txtDebtAmt
        End Get
    End Property
    ''' <summary>
    ''' Returns the same control as txt_b_06. TXT_TOTAL_PRICE, by contrast, returns txtDebtAmt, the
    ''' same control as txt_b_05.
    ''' </summary>
    Private ReadOnly Property TXT_TOTAL_LOAN() As TextBox
        Get
            Return txtFactDebtAmt
        End Get
    End Property
    Private ReadOnly Property TXT_DOWN_PAYMENT() As TextBox
        Get
            Return txtFirstAmt
        End Get
    End Property
    Private ReadOnly Property TXT_MONTHLY_PAYMENT() As TextBox
        Get
            Return txtPerMonthPayment
        End Get
    End Property
    Private ReadOnly Property TXT_YEARLY_PAYMENT() As TextBox
        Get
            Return txtPerYearPayment
        End Get
    End Property
    Private ReadOnly Property TXT_MONTHLY_PRINCIPAL() As TextBox
        Get
            Return txtPerMonthPaymentPrincipal
        End Get
    End Property
    Private ReadOnly Property TXT_FIRST_INTEREST() As TextBox
        Get
            Return txtPerMonthPaymentInterest
        End Get
    End Property
    Private ReadOnly Property TXT_TOTAL_REPAYMENT() As TextBox
        Get
            Return txtDividedTotalPayment
        End Get
    End Property
    Private ReadOnly Property TXT_TOTAL_INTEREST() As TextBox
        Get
            Return txtDividedTotalInterest
        End Get
    End Property
    ''' <summary>
    ''' Returns the same text box as txt_s_04.
    ''' </summary>
    Private ReadOnly Property TXT_MONTHS() As TextBox
        Get
            Return txtDebtPeriod
        End Get
    End Property

    ''' <summary>
    ''' This second group of names reaches the same designer controls as the first. Each property
    ''' returns its control on every access and stores nothing, so nothing here can go stale when
    ''' the designer recreates a control.
    ''' </summary>
    Private ReadOnly Property rbtn_contract_01() As RadioButton
        Get
            Return rbDebtAmtCalc
        End Get
    End Property
    Private ReadOnly Property rbtn_contract_02() As RadioButton
        Get
            Return rbQuareUnitCalc
        End Get
    End Property
    Private ReadOnly Property rbtn_b_type_01() As RadioButton
        Get
            Return rbDengBenXi
        End Get
    End Property
    Private ReadOnly Property rbtn_b_type_02() As RadioButton
        Get
            Return rbDengBenJin
        End Get
    End Property
    ''' <summary>
    ''' Returns txtUnitAmt, the control that TXT_UNIT_PRICE also returns.
    ''' </summary>
    Private ReadOnly Property txt_b_01() As TextBox
        Get
            Return txtUnitAmt
        End Get
    End Property
    Private ReadOnly Property txt_b_02() As TextBox
        Get
            Return txtQuare
        End Get
    End Property
    Private ReadOnly Property txt_b_03() As TextBox
        Get
            Return txtDebtTotalAmt
        End Get
    End Property
    Private ReadOnly Property txt_b_04() As TextBox
        Get
            Return txtDebtRate
        End Get
    End Property
    Private ReadOnly Property txt_b_05() As TextBox
        Get
            Return txtDebtAmt
        End Get
    End Property
    Private ReadOnly Property txt_b_06() As TextBox
        Get
            Return txtFactDebtAmt
        End Get
    End Property
    Private ReadOnly Property txt_b_07() As TextBox
        Get
            Return txtFirstAmt
        End Get
    End Property
    Private ReadOnly Property txt_b_08() As TextBox
        Get
            Return txtPerMonthPayment
        End Get
    End Property
    Private ReadOnly Property txt_b_09() As TextBox
        Get
            Return txtPerYearPayment
        End Get
    End Property
    ''' <summary>
    ''' Returns the same control as TXT_MONTHLY_PRINCIPAL. The next alias, txt_b_92, is the twin of
    ''' TXT_FIRST_INTEREST.
    ''' </summary>
    Private ReadOnly Property txt_b_90() As TextBox
        Get
            Return txtPerMonthPaymentPrincipal
        End Get
    End Property
    Private ReadOnly Property txt_b_92() As TextBox
        Get
            Return txtPerMonthPaymentInterest
        End Get
    End Property
    Private ReadOnly Property txt_s_01() As TextBox
        Get
            Return txtDividedTotalPayment
        End Get
    End Property
    Private ReadOnly Property txt_s_03() As TextBox
        Get
            Return txtDividedTotalInterest
        End Get
    End Property
    Private ReadOnly Property txt_s_04() As TextBox
        Get
            Return txtDebtPeriod
        End Get
    End Property
    ''' <summary>
    ''' Typed ComboBox although the names around it return text boxes. Code that assigns the result
    ''' to a TextBox variable will not compile.
    ''' </summary>
    Private ReadOnly Property txt_s_05() As ComboBox
        Get
            Return txtMortgageRate
        End Get
    End Property
    ''' <summary>
    ''' Returns txtMortgageYear, the same combo box as CMB_YEARS.
    ''' </summary>
    Private ReadOnly Property txt_s_06() As ComboBox
        Get
            Return txtMortgageYear
        End Get
    End Property
#End Region

#Region "购房能力 (Calculate_Debt, btn_d_clear_Click)"
    ''' <summary>
    ''' Returns the combo box txtHuanKuaiYear. Of the aliases in this region, it is the only one
    ''' that has no second name.
    ''' </summary>
    Private ReadOnly Property Years_ComboBox() As ComboBox
        Get
            Return txtHuanKuaiYear
        End Get
    End Property
    ''' <summary>
    ''' Returns the same text box as txt_d_01. The aliases that follow pair up in order: Income_txt
    ''' with txt_d_02, and so on through Average_txt with txt_d_06.
    ''' </summary>
    Private ReadOnly Property Assets_txt() As TextBox
        Get
            Return txtCurrCapital
        End Get
    End Property
    Private ReadOnly Property Income_txt() As TextBox
        Get
            Return txtMonthIncome
        End Get
    End Property
    Private ReadOnly Property Expense_txt() As TextBox
        Get
            Return txtFixedPayout
        End Get
    End Property
    Private ReadOnly Property Unit_txt() As TextBox
        Get
            Return txtHouseUnit
        End Get
    End Property
    Private ReadOnly Property Total_txt() As TextBox
        Get
            Return txtHouseTotalAmt
        End Get
    End Property
    Private ReadOnly Property Average_txt() As TextBox
        Get
            Return txtHouseQuare
        End Get
    End Property
    ''' <summary>
    ''' Returns a Label rather than a text box, so callers can set its Text but it takes no user
    ''' input.
    ''' </summary>
    Private ReadOnly Property txt_d_91() As Label
        Get
            Return Label36
        End Get
    End Property
    Private ReadOnly Property txt_d_01() As TextBox
        Get
            Return txtCurrCapital
        End Get
    End Property
    Private ReadOnly Property txt_d_02() As TextBox
        Get
            Return txtMonthIncome
        End Get
    End Property
    Private ReadOnly Property txt_d_03() As TextBox
        Get
            Return txtFixedPayout
        End Get
    End Property
    Private ReadOnly Property txt_d_04() As TextBox
        Get
            Return txtHouseUnit
        End Get
    End Property
    Private ReadOnly Property txt_d_05() As TextBox
        Get
            Return txtHouseTotalAmt
        End Get
    End Property
    Private ReadOnly Property txt_d_06() As TextBox
        Get
            Return txtHouseQuare
        End Get
    End Property
#End Region

#Region "提前还款 (CalculateRepayment, btn_reset_Click)"
    ''' <summary>
    ''' CalculateRepayment reads the loan amount from this control's Text. After a run that passes
    ''' validation, it writes the value back rounded to four places, so the box shows the normalised
    ''' number.
    ''' </summary>
    Private ReadOnly Property txtLoanAmount() As TextBox
        Get
            Return txtAgoDebt
        End Get
    End Property
    ''' <summary>
    ''' Each list entry must contain the marker text that CalculateRepayment searches for. Without
    ''' it, InStr returns 0, Strings.Left is asked for length -1 and throws, and the user sees the
    ''' Catch message instead of a result.
    ''' </summary>
    Private ReadOnly Property cboLoanTerm() As ComboBox
        Get
            Return txtAgoDebtYear
        End Get
    End Property
    ''' <summary>
    ''' The rate is checked against the range 0 to 1 as an annual fraction, so 6% must be entered as
    ''' 0.06. After the calculation the text is rewritten through CDbl(...) * 1.
    ''' </summary>
    Private ReadOnly Property txtInterestRate() As TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    ''' <summary>
    ''' CalculateRepayment uses only the Year and Month of this value, both to count paid periods
    ''' and to build the original end date.
    ''' </summary>
    Private ReadOnly Property dtpLoanDate() As DateTimePicker
        Get
            Return dtpFirstDate
        End Get
    End Property
    ''' <summary>
    ''' If this month falls before the loan month, or more than the term's period count after it,
    ''' CalculateRepayment shows a warning and exits. For a full payoff, its year and month become
    ''' the new end date.
    ''' </summary>
    Private ReadOnly Property dtpQueryDate() As DateTimePicker
        Get
            Return dtpAdvanceDate
        End Get
    End Property
    ''' <summary>
    ''' Named chk but typed RadioButton, like the other option aliases here. When it is checked, the
    ''' payoff block overwrites prepayTotal, newPayment, savedInterest and newEndDate, whatever the
    ''' prepayment branch computed.
    ''' </summary>
    Private ReadOnly Property chkPayOffAll() As RadioButton
        Get
            Return rbOnePay
        End Get
    End Property
    ''' <summary>
    ''' The prepayment amount is validated only while this is checked. Otherwise CalculateRepayment
    ''' sets the amount to 0 without reading the box.
    ''' </summary>
    Private ReadOnly Property chkPrepay() As RadioButton
        Get
            Return rbPartPay
        End Get
    End Property
    ''' <summary>
    ''' After a calculation, CalculateRepayment rewrites this box rounded to four places, but only
    ''' when it holds a number. A blank or non-numeric entry is left as typed.
    ''' </summary>
    Private ReadOnly Property txtPrepayAmount() As TextBox
        Get
            Return txtAmt
        End Get
    End Property
    ''' <summary>
    ''' When checked, CalculateRepayment counts the remaining periods in a loop and recomputes the
    ''' payment over that shorter count. When unchecked, it keeps the original remaining count.
    ''' </summary>
    Private ReadOnly Property chkShortenTerm() As RadioButton
        Get
            Return rbChangePeriod
        End Get
    End Property
    Private ReadOnly Property chkReducePayment() As RadioButton
        Get
            Return rbChangeAmt
        End Get
    End Property
    ''' <summary>
    ''' Receives the result of CalculateMonthlyPayment rounded to four places, in the base unit
    ''' rather than units of ten thousand.
    ''' </summary>
    Private ReadOnly Property txtMonthlyPayment() As TextBox
        Get
            Return txtAgoMonthAmt
        End Get
    End Property
    ''' <summary>
    ''' Receives the original end date as text built from the year, the month and string-table
    ''' pieces. It is not a DateTime.
    ''' </summary>
    Private ReadOnly Property txtEndDate() As TextBox
        Get
            Return txtLastPayPeriod
        End Get
    End Property
    Private ReadOnly Property txtPaidTotal() As TextBox
        Get
            Return txtPayTotalAmt
        End Get
    End Property
    Private ReadOnly Property txtPaidInterest() As TextBox
        Get
            Return txtPayInterest
        End Get
    End Property
    ''' <summary>
    ''' Shows what is paid in the query month: this month's payment plus the prepayment, or the
    ''' balance plus one month's interest for a full payoff.
    ''' </summary>
    Private ReadOnly Property txtPrepayTotal() As TextBox
        Get
            Return txtCurrMonthOnePay
        End Get
    End Property
    ''' <summary>
    ''' Shows 0 after a full payoff. Otherwise it shows the annuity payment over the remaining
    ''' periods.
    ''' </summary>
    Private ReadOnly Property txtNewPayment() As TextBox
        Get
            Return txtPayMonthAmtOnNextMonth
        End Get
    End Property
    Private ReadOnly Property txtSavedInterest() As TextBox
        Get
            Return txtSpareInterest
        End Get
    End Property
    Private ReadOnly Property txtNewEndDate() As TextBox
        Get
            Return txtNewPayPeriod
        End Get
    End Property
    ''' <summary>
    ''' Empty unless the prepayment covers the remaining balance. In that case it shows the
    ''' string-table notice, and the result is computed as a full payoff.
    ''' </summary>
    Private ReadOnly Property txtMessage() As TextBox
        Get
            Return txtCalcResultTip
        End Get
    End Property

    ''' <summary>
    ''' The second names for the prepayment tab start here. Each returns the same control as the
    ''' matching name above, for example txt_b_13 and txtLoanAmount.
    ''' </summary>
    Private ReadOnly Property txt_b_13() As TextBox
        Get
            Return txtAgoDebt
        End Get
    End Property
    Private ReadOnly Property cmb_time() As ComboBox
        Get
            Return txtAgoDebtYear
        End Get
    End Property
    Private ReadOnly Property dt_b_02() As DateTimePicker
        Get
            Return dtpFirstDate
        End Get
    End Property
    Private ReadOnly Property dt_s_02() As DateTimePicker
        Get
            Return dtpAdvanceDate
        End Get
    End Property
    Private ReadOnly Property rbtn_b_susu_01() As RadioButton
        Get
            Return rbOnePay
        End Get
    End Property
    Private ReadOnly Property rbtn_b_susu_02() As RadioButton
        Get
            Return rbPartPay
        End Get
    End Property
    ''' <summary>
    ''' Returns rbChangeAmt, the same control as chkReducePayment. chk_s_01 below is the twin of
    ''' chkShortenTerm.
    ''' </summary>
    Private ReadOnly Property rbtn_b_sudung() As RadioButton
        Get
            Return rbChangeAmt
        End Get
    End Property
    Private ReadOnly Property chk_s_01() As RadioButton
        Get
            Return rbChangePeriod
        End Get
    End Property
    Private ReadOnly Property txt_b_14() As TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property txt_b_15() As TextBox
        Get
            Return txtAmt
        End Get
    End Property
    ''' <summary>
    ''' Typed TextBox and returns the same control as txtMonthlyPayment, so it holds the computed
    ''' payment, not a date.
    ''' </summary>
    Private ReadOnly Property dt_b_01() As TextBox
        Get
            Return txtAgoMonthAmt
        End Get
    End Property
    Private ReadOnly Property txt_b_28() As TextBox
        Get
            Return txtLastPayPeriod
        End Get
    End Property
    Private ReadOnly Property txt_b_29() As TextBox
        Get
            Return txtPayTotalAmt
        End Get
    End Property
    ''' <summary>
    ''' Returns txtPayInterest, the same control as txtPaidInterest. It is a TextBox, whatever its
    ''' prefix suggests.
    ''' </summary>
    Private ReadOnly Property dt_s_01() As TextBox
        Get
            Return txtPayInterest
        End Get
    End Property
    Private ReadOnly Property txt_s_12() As TextBox
        Get
            Return txtCurrMonthOnePay
        End Get
    End Property
    Private ReadOnly Property txt_s_13() As TextBox
        Get
            Return txtPayMonthAmtOnNextMonth
        End Get
    End Property
    Private ReadOnly Property txt_s_23() As TextBox
        Get
            Return txtSpareInterest
        End Get
    End Property
    Private ReadOnly Property txt_b_23() As TextBox
        Get
            Return txtNewPayPeriod
        End Get
    End Property
    ''' <summary>
    ''' Returns the same text box as txtMessage.
    ''' </summary>
    Private ReadOnly Property dt_b_03() As TextBox
        Get
            Return txtCalcResultTip
        End Get
    End Property
#End Region

#Region "购房税费 (Calc_value, btn_h_clear_Click)"
    ''' <summary>
    ''' Returns txtUnit, the same control as txt_h_01. The Txt_ names pair in order with the txt_h_
    ''' names below, ending with Txt_total_cost and txt_h_20.
    ''' </summary>
    Private ReadOnly Property Txt_price() As TextBox
        Get
            Return txtUnit
        End Get
    End Property
    Private ReadOnly Property Txt_amount() As TextBox
        Get
            Return txtHouseSqare_1
        End Get
    End Property
    Private ReadOnly Property Txt_turnover() As TextBox
        Get
            Return txtHouseAmt
        End Get
    End Property
    ''' <summary>
    ''' Returns the same control as txt_h_04.
    ''' </summary>
    Private ReadOnly Property Txt_transaction_fee() As TextBox
        Get
            Return txtYinHuaTax
        End Get
    End Property
    Private ReadOnly Property Txt_brokerage() As TextBox
        Get
            Return txtGongZhengFee
        End Get
    End Property
    Private ReadOnly Property Txt_bond() As TextBox
        Get
            Return txtHouseTax
        End Get
    End Property
    Private ReadOnly Property Txt_commission() As TextBox
        Get
            Return txtHouseBuyFee
        End Get
    End Property
    Private ReadOnly Property Txt_other_fee() As TextBox
        Get
            Return txtPropertyRightFee
        End Get
    End Property
    Private ReadOnly Property Txt_total_cost() As TextBox
        Get
            Return txtTotalFee
        End Get
    End Property
    Private ReadOnly Property txt_h_01() As TextBox
        Get
            Return txtUnit
        End Get
    End Property
    Private ReadOnly Property txt_h_02() As TextBox
        Get
            Return txtHouseSqare_1
        End Get
    End Property
    Private ReadOnly Property txt_h_03() As TextBox
        Get
            Return txtHouseAmt
        End Get
    End Property
    Private ReadOnly Property txt_h_04() As TextBox
        Get
            Return txtYinHuaTax
        End Get
    End Property
    Private ReadOnly Property txt_h_05() As TextBox
        Get
            Return txtGongZhengFee
        End Get
    End Property
    Private ReadOnly Property txt_h_06() As TextBox
        Get
            Return txtHouseTax
        End Get
    End Property
    Private ReadOnly Property txt_h_11() As TextBox
        Get
            Return txtHouseBuyFee
        End Get
    End Property
    Private ReadOnly Property txt_h_12() As TextBox
        Get
            Return txtPropertyRightFee
        End Get
    End Property
    Private ReadOnly Property txt_h_20() As TextBox
        Get
            Return txtTotalFee
        End Get
    End Property
#End Region

#Region "选项卡与按钮"
    ''' <summary>
    ''' Both this alias and Tab_main return the one TabControl tpDebtCalc, so selecting a tab
    ''' through either name changes the same control.
    ''' </summary>
    Private ReadOnly Property tabcontrol_calc() As TabControl
        Get
            Return tpDebtCalc
        End Get
    End Property
    Private ReadOnly Property Tab_main() As TabControl
        Get
            Return tpDebtCalc
        End Get
    End Property
    ''' <summary>
    ''' Returns CmdCalculate. The other three aliases map btn_s_save, btn_d_save and btn_h_save to
    ''' CmdCalc_1, CmdCalc_2 and CmdCalc_3, in that order.
    ''' </summary>
    Private ReadOnly Property btn_b_save() As Button
        Get
            Return CmdCalculate
        End Get
    End Property
    ''' <summary>
    ''' CmdCalc_1 is wired below to Calculate_Debt, so this alias names the button for that
    ''' calculation.
    ''' </summary>
    Private ReadOnly Property btn_s_save() As Button
        Get
            Return CmdCalc_1
        End Get
    End Property
    ''' <summary>
    ''' CmdCalc_2 runs CalculateRepayment, so this alias refers to the prepayment button.
    ''' </summary>
    Private ReadOnly Property btn_d_save() As Button
        Get
            Return CmdCalc_2
        End Get
    End Property
    Private ReadOnly Property btn_h_save() As Button
        Get
            Return CmdCalc_3
        End Get
    End Property
#End Region

#Region "另一版本的控件"
    ' Clear_data, Set_ComBox and Set_Input_Mode (nothing calls them) name the controls of another
    ' version of this form; it does not create them.
    Friend WithEvents TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox14, TextBox15, TextBox18, TextBox20, TextBox21, TextBox22, TextBox23, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2, ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker1, DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PC_txt, PC_ComboBox, No_txt, Page_txt As System.Windows.Forms.TextBox
    Friend WithEvents No_lbl, Page_lbl As System.Windows.Forms.Label
    Friend WithEvents Use_PC_how As System.Windows.Forms.CheckBox
#End Region

#Region "计算"
    ' 等额本息: the payment per period (等额本息归还).
    Private Function funNominalInterestCu(ByVal rate As Object, ByVal amount As Object, ByVal periods As Object) As Object
        ' Forwards to 等额本息归还 with its arguments unchanged, so it returns exactly what
        ' CalculateMonthlyPayment returns for the same inputs.
        Return 等额本息归还(rate, amount, periods)
    End Function

    ''' <summary>
    ''' CalculateRepayment passes a monthly rate (the annual rate divided by 12), the amount in the
    ''' base unit and the period count as the text cut from the term box. Every parameter is Object,
    ''' so any conversion happens in the callee.
    ''' </summary>
    Private Function CalculateMonthlyPayment(ByVal rate As Object, ByVal amount As Object, ByVal periods As Object) As Object
        Return 等额本息归还(rate, amount, periods)
    End Function

    ' 等额本金: the payment of the period after paidPeriods (等额本金归还).
    Private Function funAmortizationPayment(ByVal rate As Object, ByVal amount As Object, ByVal periods As Object, ByVal paidPeriods As Object) As Object
        ' Unlike the equal-installment helpers, this one takes a fourth argument, the number of
        ' periods already paid.
        Return 等额本金归还(rate, amount, periods, paidPeriods)
    End Function

    Private Function Val_to_text(ByVal Value As Object, ByVal Digits As Integer) As String
        ' Converts whatever Format_Amount returns to a String with CStr.
        Return CStr(Format_Amount(Value, Digits))
    End Function

    Private Function Num_check(ByVal ctrl As Object, ByVal MinValue As Double, ByVal MaxValue As Double) As Boolean
        ' Forwards to CheckNumberRange, as PubFunc.CheckNumRange and Mod_Common.CheckRange also
        ' do, so all three give the same answer for the same control and bounds.
        Return CheckNumberRange(ctrl, MinValue, MaxValue)
    End Function
#End Region

#Region "窗体"
    ' The loan calculator opens with the lists and choices its designer gives.
    Private Sub Init_Controls()
    End Sub

    Private Sub Select_Data()
    End Sub

    ' The pieces name a print, an output, a refresh and a display of results that this form has
    ' no view for.
    Private Sub Refresh_Display()
    End Sub

    Private Sub Reload_Data()
    End Sub

    Private Sub Print()
    End Sub

    Private Sub Save_Result()
    End Sub

    ''' <summary>
    ''' Runs only Calculate_Debt. CmdCalc_1 has no other handler in these pieces.
    ''' </summary>
    Private Sub CmdCalc_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCalc_1.Click
        Calculate_Debt()
    End Sub

    Private Sub CmdCalc_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCalc_2.Click
        ' The only path shown to CalculateRepayment. Every input is read from the controls at
        ' click time, so no earlier call has to prepare state.
        CalculateRepayment()
    End Sub

    Private Sub CmdCalc_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCalc_3.Click
        ' Delegates the house-purchase figures to Calc_value.
        Calc_value()
    End Sub
#End Region

End Class

''' <summary>
''' The helpers the loan calculator calls under these names.
''' </summary>
Namespace PubTools
    ''' <summary>
    ''' Shared wrappers with no state, so callers use the class name directly. Each method returns
    ''' its delegate's result unchanged.
    ''' </summary>
    Class PubFunc
        Public Shared Function IsNullValue(ByVal Value As Object) As Boolean
            ' Returns the same result as Mod_Common.IsBlank for any value, because both forward to
            ' IsEmptyValue.
            Return IsEmptyValue(Value)
        End Function

        Public Shared Function CheckNumRange(ByVal ctrl As Object, ByVal MinValue As Double, ByVal MaxValue As Double) As Boolean
            Return CheckNumberRange(ctrl, MinValue, MaxValue)
        End Function

        Public Shared Function CheckNumWithNull(ByVal ctrl As Object, ByVal MinValue As Double, ByVal MaxValue As Double, ByVal sValue As String, ByVal bInteger As Boolean, ByVal bEqual As Boolean) As Boolean
            ' Passes all six arguments through in order. The last three follow the same order as
            ' in the CheckNumberInput call that CalculateRepayment makes for the rate: a text
            ' value, then two flags.
            Return SystemRoutines.modPublic_System.gfValidateNumber(ctrl, MinValue, MaxValue, sValue, bInteger, bEqual)
        End Function

        Public Shared Function RoundNum(ByVal Value As Object, ByVal Digits As Integer) As Double
            ' The Object argument is forwarded as it is, and the result comes back typed Double.
            Return RoundValue(Value, Digits)
        End Function
    End Class
End Namespace

Namespace RateTools
    Class RateFunc
        ' The nominal rate of an effective rate (clsBankSaveInfo.nominal).
        Public Shared ReadOnly Property Converter() As clsBankSaveInfo
            Get
                ' Reads GlobalDefinitions.BankSaveInfo on every access instead of caching it, so a
                ' reassignment of that field is seen by the next caller.
                Return SharedState.GlobalDefinitions.BankSaveInfo
            End Get
        End Property
    End Class
End Namespace

Class Mod_Common
    Public Shared Function IsBlank(ByVal Value As Object) As Boolean
        ' Same delegate as PubFunc.IsNullValue, so blank checks agree whichever helper class is
        ' used.
        Return IsEmptyValue(Value)
    End Function

    Public Shared Function CheckRange(ByVal ctrl As Object, ByVal MinValue As Double, ByVal MaxValue As Double) As Boolean
        Return CheckNumberRange(ctrl, MinValue, MaxValue)
    End Function

    Public Shared Function RoundValue(ByVal Value As Object, ByVal Digits As Integer) As Double
        ' The Public_Main qualifier is needed. An unqualified RoundValue inside this class binds
        ' to this method itself and would recurse until the stack overflows.
        Return Public_Main.RoundValue(Value, Digits)
    End Function
End Class
