' Turns the loan inputs on the form into repayment figures for either an equal-installment or an
' equal-principal mortgage, and writes every result back into the form's text boxes.
' Get_Calc_Result first validates the inputs for the chosen mode and stops at the first bad field,
' showing a message and moving focus to that field. It then derives the loan total and fills in
' the payment fields. The loan total goes into TXT_TOTAL_LOAN first, and later steps read it back
' from that box, so the order of those writes matters. All locals are Object, so control text is
' converted implicitly during arithmetic, and any conversion error lands in the single Catch.
Partial Public Class Frm_Bank_Debt_Analysis
    Inherits System.Windows.Forms.Form

#Region "---------------------------按钮事件---------------------------"
    Public Sub Get_Calc_Result()

        Dim monthlyRate As Object
        Dim monthDetail As Object
        Dim yearDetail As Object
        Dim monthlyPay As Object
        Dim payAmount As Object
        Dim periodPay As Object
        Dim yearPay As Object
        Dim isEqualInstallment As Object
        Dim isEqualPrincipal As Object
        Dim isByPrice As Object
        Dim isByLoan As Object
        Dim unitPrice As Object
        Dim area As Object
        Dim loanRatio As Object
        Dim loanAmount As Object
        Dim rate As Object
        Dim years As Object
        Dim monthIndex As Object
        Dim yearIndex As Object

        ' Validation below tests these captured copies, but the range checks receive the controls
        ' themselves.
        With Me
            isEqualInstallment = .RDO_EQUAL_INSTALLMENT.Checked   '等额本息
            isEqualPrincipal = .RDO_EQUAL_PRINCIPAL.Checked       '等额本金
            isByPrice = .RDO_BY_PRICE.Checked                     '按单价、面积计算
            isByLoan = .RDO_BY_LOAN.Checked                       '按贷款总额计算
            unitPrice = .TXT_UNIT_PRICE.Text
            area = .TXT_AREA.Text
            loanRatio = .CMB_LOAN_RATIO.Text
            loanAmount = .TXT_LOAN_AMOUNT.Text
            rate = .TXT_RATE.Text
            years = .CMB_YEARS.Text
        End With

        Try
            If CBool(isByPrice) Then
                '单价
                If PubTools.PubFunc.IsNullValue(unitPrice) Then
                    MsgBox("请输入单价", MsgBoxStyle.Exclamation, "提示")
                    TXT_UNIT_PRICE.Text = ""
                    TXT_UNIT_PRICE.Focus()
                    Exit Sub
                End If
                If Not IsNumeric(unitPrice) Then
                    MsgBox("单价必须为数字", MsgBoxStyle.Exclamation, "提示")
                    TXT_UNIT_PRICE.Text = ""
                    TXT_UNIT_PRICE.Focus()
                    Exit Sub
                End If
                If Not PubTools.PubFunc.CheckNumRange(TXT_UNIT_PRICE, 0.0#, 10000000000000.0#) Then
                    Exit Sub
                End If

                '面积
                If PubTools.PubFunc.IsNullValue(area) Then
                    MsgBox("请输入面积", MsgBoxStyle.Exclamation, "提示")
                    TXT_AREA.Text = ""
                    TXT_AREA.Focus()
                    Exit Sub
                End If
                If Not IsNumeric(area) Then
                    MsgBox("面积必须为数字", MsgBoxStyle.Exclamation, "提示")
                    TXT_AREA.Text = ""
                    TXT_AREA.Focus()
                    Exit Sub
                End If
                If Not PubTools.PubFunc.CheckNumRange(TXT_AREA, 0.0#, 1000000000.0#) Then
                    Exit Sub
                End If
            End If

            If CBool(isByLoan) Then
                '贷款总额
                If PubTools.PubFunc.IsNullValue(loanAmount) Then
                    MsgBox("请输入贷款总额", MsgBoxStyle.Exclamation, "提示")
                    TXT_LOAN_AMOUNT.Text = ""
                    TXT_LOAN_AMOUNT.Focus()
                    Exit Sub
                End If
                If Not IsNumeric(loanAmount) Then
                    MsgBox("贷款总额必须为数字", MsgBoxStyle.Exclamation, "提示")
                    TXT_LOAN_AMOUNT.Text = ""
                    TXT_LOAN_AMOUNT.Focus()
                    Exit Sub
                End If
                If Not PubTools.PubFunc.CheckNumRange(TXT_LOAN_AMOUNT, 0.0#, 10000000000000.0#) Then
                    Exit Sub
                End If
            End If

            '利率
            If PubTools.PubFunc.IsNullValue(rate) Then
                MsgBox("请输入利率", MsgBoxStyle.Exclamation, "提示")
                TXT_RATE.Text = ""
                TXT_RATE.Focus()
                Exit Sub
            End If
            If Not IsNumeric(rate) Then
                MsgBox("利率必须为数字", MsgBoxStyle.Exclamation, "提示")
                TXT_RATE.Text = ""
                TXT_RATE.Focus()
                Exit Sub
            End If
            ' The bounds 0 and 1, together with the interest formulas below that use the rate
            ' directly, mean the rate is entered as a fraction: 4.9% is typed as 0.049.
            If Not PubTools.PubFunc.CheckNumWithNull(TXT_RATE, 0.0#, 1.0#, "", False, False) Then
                Exit Sub
            End If

            With Me
                If CBool(isByLoan) Then
                    ' A loan total typed in this mode is scaled by 10000, so 150 becomes
                    ' 1,500,000, while the price-based totals below are not scaled.
                    loanAmount = loanAmount * 10000
                Else
                    loanAmount = 0
                End If

                ' Only the first character of the ratio text is kept, and it is later divided by
                ' 10, so a leading 7 means 70% of the price is borrowed.
                loanRatio = Strings.Left(CStr(loanRatio), 1)
                ' Years is the text before "年". If that character is missing, InStr returns 0,
                ' Left gets a length of -1 and throws, and the Catch reports the error.
                years = Strings.Left(CStr(years), InStr(CStr(years), "年") - 1)

                If CBool(isByLoan) Then
                    .TXT_TOTAL_PRICE.Text = "-"
                    .TXT_TOTAL_LOAN.Text = CStr(PubTools.PubFunc.RoundNum(loanAmount, 4))
                    .TXT_DOWN_PAYMENT.Text = "-"
                Else
                    '房款总额
                    .TXT_TOTAL_PRICE.Text = CStr(PubTools.PubFunc.RoundNum(unitPrice * area, 4))
                    '贷款总额
                    .TXT_TOTAL_LOAN.Text = CStr(PubTools.PubFunc.RoundNum(unitPrice * area * loanRatio / 10, 4))
                    '首付
                    .TXT_DOWN_PAYMENT.Text = CStr(PubTools.PubFunc.RoundNum(unitPrice * area * (1 - loanRatio / 10), 4))
                End If

                monthlyRate = RateTools.RateFunc.Converter.nominal(rate, 12)
                If PubTools.PubFunc.IsNullValue(monthlyRate) Then
                    monthlyRate = 0
                Else
                    monthlyRate = monthlyRate / 12
                End If

                monthlyPay = 0
                payAmount = 0
                monthDetail = ""
                yearDetail = ""

                ' Every formula below uses the rounded loan total read back from TXT_TOTAL_LOAN as
                ' its principal.
                If CBool(isEqualInstallment) Then
                    '等额本息还款
                    monthlyPay = funNominalInterestCu(rate / 12, .TXT_TOTAL_LOAN.Text, years * 12)
                    ' The same function called with the annual rate and the year count gives the
                    ' yearly payment.
                    payAmount = funNominalInterestCu(rate, .TXT_TOTAL_LOAN.Text, years)
                    .TXT_MONTHLY_PAYMENT.Text = CStr(PubTools.PubFunc.RoundNum(monthlyPay, 4))
                    .TXT_YEARLY_PAYMENT.Text = CStr(PubTools.PubFunc.RoundNum(payAmount, 4))
                    ' The loan is spread evenly over all months, so 1,400,000 over 20 years gives
                    ' 1400000/240 ≈ 5833.3333.
                    .TXT_MONTHLY_PRINCIPAL.Text = CStr(PubTools.PubFunc.RoundNum(.TXT_TOTAL_LOAN.Text / years / 12, 4))
                    ' First-month interest is the loan total times the monthly rate.
                    .TXT_FIRST_INTEREST.Text = CStr(PubTools.PubFunc.RoundNum(CDbl(.TXT_TOTAL_LOAN.Text) * CDbl(rate) / 12, 4))
                    ' The unrounded monthly payment is multiplied by the month count; total
                    ' interest then subtracts the loan from this rounded repayment text.
                    .TXT_TOTAL_REPAYMENT.Text = CStr(PubTools.PubFunc.RoundNum(monthlyPay * years * 12, 4))
                    .TXT_TOTAL_INTEREST.Text = CStr(PubTools.PubFunc.RoundNum(CDbl(.TXT_TOTAL_REPAYMENT.Text) - CDbl(.TXT_TOTAL_LOAN.Text), 4))
                Else
                    '等额本金还款，按月生成明细
                    For monthIndex = 0 To years * 12 - 1
                        periodPay = funAmortizationPayment(rate / 12, .TXT_TOTAL_LOAN.Text, years * 12, monthIndex)
                        payAmount = payAmount + periodPay
                        monthDetail = monthDetail & (monthIndex + 1 & "月-" & PubTools.PubFunc.RoundNum(periodPay, 4) & "-还款" & Environment.NewLine)
                    Next

                    '按年生成明细
                    For yearIndex = 0 To years - 1
                        yearPay = funAmortizationPayment(rate, .TXT_TOTAL_LOAN.Text, years, yearIndex)
                        yearDetail = yearDetail & (yearIndex + 1 & "年-" & PubTools.PubFunc.RoundNum(yearPay, 4) & "-累积" & Environment.NewLine)
                    Next

                    .TXT_MONTHLY_PAYMENT.Text = CStr(monthDetail)
                    .TXT_YEARLY_PAYMENT.Text = CStr(yearDetail)
                    ' These two fields have no single value in this mode, so they are blanked.
                    .TXT_MONTHLY_PRINCIPAL.Text = ""
                    .TXT_FIRST_INTEREST.Text = ""
                    ' Total repayment here is the sum of the unrounded monthly payments.
                    .TXT_TOTAL_REPAYMENT.Text = CStr(PubTools.PubFunc.RoundNum(payAmount, 4))
                    .TXT_TOTAL_INTEREST.Text = CStr(PubTools.PubFunc.RoundNum(CDbl(.TXT_TOTAL_REPAYMENT.Text) - CDbl(.TXT_TOTAL_LOAN.Text), 4))
                End If

                ' Re-displays the rate as a Double, so text such as "0.0490" becomes "0.049".
                .TXT_RATE.Text = CStr(CDbl(.TXT_RATE.Text) * 1.0#)
                ' Years is still text, and multiplying it by 12 converts it, so 20 years shows as
                ' "240月".
                .TXT_MONTHS.Text = CStr(years * 12 & "月")
            End With

        Catch ex As Exception
            ' Fields written before an error keep their new values, so the form can show a mix of
            ' old and new results.
            MsgBox("计算结果时出错，" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

#End Region

End Class
