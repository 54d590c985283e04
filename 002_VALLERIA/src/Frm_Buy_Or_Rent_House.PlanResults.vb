' Partial form class that turns entered amounts into result text and figures for a buy-versus-rent
' comparison. The public get_ functions check that their arguments or the form's text boxes are
' present, return an empty string if any is missing, and otherwise return a fixed message. The
' private helpers wrap the Visual Basic financial functions Pmt and FV and some simple arithmetic.
' Each helper returns an empty string on missing or non-numeric input and otherwise a Double
' rounded to four decimals, so callers must handle both result types.
Partial Public Class Frm_Buy_Or_Rent_House
    Inherits Form

    Public Function get_a_result(ByVal buy_annual_amt, ByVal rent_annual_amt)

        If IsNothing(buy_annual_amt) Or IsNothing(rent_annual_amt) Then Return ""
        If Not IsNumeric(buy_annual_amt) Or Not IsNumeric(rent_annual_amt) Then Return ""
        If IsError(buy_annual_amt) Or IsError(rent_annual_amt) Then Return ""
        ' Multiplying by 1 forces a numeric comparison, so the strings "900" and "1000" compare as
        ' numbers rather than as text. Equal amounts fall through to the final message.
        If ((buy_annual_amt * 1) < (rent_annual_amt * 1)) Then Return "买房比租房划算"
        Return "[unreadable]"
    End Function

    Public Function get_b_debt_result()
        If IsNothing(b_pay_debt_type.Text) Then Return ""
        Return "[unreadable]"
    End Function

    Public Function get_b_buy_result()
        With Me
            If IsNothing(.b_h_total_a_amt.Text) Or IsNothing(.b_name_a_amt.Text) Or IsNothing(.middle_relationship_amt.Text) Or _
                IsNothing(.b_down_pmt_amt.Text) Or IsNothing(.b_closing_costs_amt.Text) Or IsNothing(.b_moving_amt.Text) Or _
                IsNothing(.b_renovation_amt.Text) Or IsNothing(.lowest_price_amt.Text) Or IsNothing(.highest_price_amt.Text) Then Return ""
        End With

        Return "[unreadable]"
    End Function

    Public Function get_c_result()
        With Me
            If IsNothing(.c_closing_costs.Text) Or IsNothing(.c_r_e_tax.Text) Or IsNothing(.c_homeowners_ins.Text) Or IsNothing(.c_estimate_monthly_repairs.Text) Or _
                IsNothing(.c_monthly_mortgage_insurance_allowance.Text) Or IsNothing(.c_expected_monthly_rate_of_appreciation.Text) Or IsNothing(.c_rent_used.Text) Or _
                IsNothing(.c_expected_monthly_rate_of_return_on_investments.Text) Or IsNothing(.monthly_difference_amt.Text) Then Return ""
        End With

        Return "[unreadable]"
    End Function


    Private Function divide_and_check(ByVal first_item, ByVal second_item)
        Dim cur_result = ""
        If IsNothing(first_item) Or IsNothing(second_item) Then Return cur_result
        If Not IsNumeric(first_item) Or Not IsNumeric(second_item) Then Return cur_result

        ' There is no zero check, so under Double division a zero divisor gives Infinity or NaN
        ' instead of an empty string. For example, 1 and 3 give 0.3333.
        cur_result = first_item / second_item
        cur_result = Math.Round(CDbl(cur_result), 4)
        Return cur_result
    End Function


    Private Function get_pmt_result(ByVal rate_val, ByVal nper_val, ByVal pv_val)
        Dim pmt_val = ""
        If IsNothing(rate_val) Or IsNothing(nper_val) Or IsNothing(pv_val) Then Return pmt_val
        If (Not IsNumeric(rate_val)) Or (Not IsNumeric(nper_val)) Or (Not IsNumeric(pv_val)) Then Return pmt_val
        ' Zero or negative period counts return an empty string before Pmt is called.
        If (nper_val <= 0) Then Return pmt_val

        ' The present value is negated so the payment comes out positive. The rate is per period.
        ' For example, rate 0.01, 12 periods and 1200 give about 106.6185.
        pmt_val = Pmt(rate_val, nper_val, -pv_val, 0, DueDate.EndOfPeriod)
        pmt_val = Math.Round(CDbl(pmt_val), 4)
        Return pmt_val
    End Function

    Private Function get_pmt_result_2(ByVal rate_val, ByVal nper_val, ByVal pv_val)
        Dim pmt_val = ""
        If IsNothing(rate_val) Or IsNothing(nper_val) Or IsNothing(pv_val) Then Return pmt_val
        If (Not IsNumeric(rate_val)) Or (Not IsNumeric(nper_val)) Or (Not IsNumeric(pv_val)) Then Return pmt_val
        If (nper_val <= 0) Then Return pmt_val

        pmt_val = Pmt(rate_val, nper_val, -pv_val, 0, DueDate.EndOfPeriod)
        pmt_val = Math.Round(CDbl(pmt_val), 4)

        Return pmt_val
    End Function

    Private Function get_fv_result(ByVal rate_val, ByVal nper_val, ByVal pmt_val, ByVal pv_val)
        Dim fv_val = ""
        If IsNothing(rate_val) Or IsNothing(nper_val) Or IsNothing(pmt_val) Or IsNothing(pv_val) Then Return fv_val
        If (Not IsNumeric(rate_val)) Or (Not IsNumeric(nper_val)) Or (Not IsNumeric(pmt_val)) Or (Not IsNumeric(pv_val)) Then Return fv_val

        ' Both payment and present value are negated so deposits produce a positive future value.
        ' For example, rate 0, 10 periods, payment 100 and present value 0 give 1000.
        fv_val = FV(rate_val, nper_val, -pmt_val, -pv_val, DueDate.EndOfPeriod)
        fv_val = Math.Round(CDbl(fv_val), 4)

        Return fv_val
    End Function

    Private Function get_nper_result(ByVal pmt_val, ByVal p_val, ByVal i_val)
        Dim n_val = ""
        If IsNothing(pmt_val) Or IsNothing(i_val) Then Return n_val
        If (Not IsNumeric(pmt_val)) Or (Not IsNumeric(i_val)) Then Return n_val

        ' For example, 500 and 120 give 380.
        n_val = pmt_val * 1 - i_val * 1
        n_val = Math.Round(CDbl(n_val), 4)

        Return n_val
    End Function

    Private Function get_down_pmt_amt_result(ByVal pv_val, ByVal pmt_val, ByVal rate_val)
        Dim down_pmt_amt
        Dim result_val = ""
        If IsNothing(pv_val) Or IsNothing(pmt_val) Or IsNothing(rate_val) Then Return result_val
        If (Not IsNumeric(pv_val)) Or (Not IsNumeric(pmt_val)) Or (Not IsNumeric(rate_val)) Then Return result_val
        ' The down payment is how far pv_val falls short of pmt_val times rate_val, floored at
        ' zero. For example, 20000 against 200000 at 0.2 gives 20000, and 50000 against the same
        ' gives 0.
        If ((pv_val * 1) >= (pmt_val * rate_val)) Then
            down_pmt_amt = 0
        Else
            down_pmt_amt = pmt_val * rate_val - pv_val * 1
        End If
        result_val = down_pmt_amt
        result_val = Math.Round(CDbl(result_val), 4)
        Return result_val
    End Function
End Class
