' Fills a buy-versus-rent comparison form. rent_basic_load runs one query and copies each returned
' row's second column into the input boxes by position. It then calls three calculation chains in
' order (the a_ rent case, the b_ purchase case and the c_ case), followed by text_format_load.
' Inside each chain, later steps read text boxes written by earlier steps, so the statement order
' matters. The shared DataAccess.PubVar recordset and connection are always closed in the Finally
' block.
Partial Public Class Frm_Buy_Or_Rent_House
    Inherits Form

#Region "方法"
    ''' <summary>
    ''' Returns an empty string when any input is null or not numeric. Otherwise it returns the
    ''' future value of a yearly rent that grows at increase_rate_year, rounded to 4 places. For
    ''' example, rate 0.05, 2 years and 1000 a month give 12000·(1.05²−1)/0.05 = 24600.
    ''' </summary>
    Public Function get_total_rent_fee(ByVal increase_rate_year, ByVal rent_year, ByVal month_amt)
        Dim total_rent_fee
        Dim null_count As Boolean
        null_count = Common.PubFunc.is_null_value(rent_year) Or Common.PubFunc.is_null_value(month_amt) Or Common.PubFunc.is_null_value(increase_rate_year)
        If null_count Then
            total_rent_fee = ""
        Else
            ' In VB, Not binds tighter than Or, so this is true when any one of the three inputs
            ' fails IsNumeric.
            null_count = Not IsNumeric(rent_year) Or Not IsNumeric(month_amt) Or Not IsNumeric(increase_rate_year)
            If null_count Then
                total_rent_fee = ""
            Else
                ' The monthly rent is turned into a yearly payment and negated because FV returns
                ' the opposite sign of the payment. With a negative payment the total comes out
                ' positive. The parameters are untyped, so numeric text is converted at run time.
                total_rent_fee = FV(increase_rate_year, rent_year, -month_amt * 12, 0.0, DueDate.EndOfPeriod)
                total_rent_fee = Common.PubFunc.round_value(total_rent_fee, 4)
            End If
        End If
        Return total_rent_fee
    End Function
#End Region

#Region "过程"

    ''' <summary>
    ''' The rent-case results feed each other in order: total rent, then average rent, then loan
    ''' amount, then cost-profit, then monthly profit, then the verdict.
    ''' </summary>
    Private Sub rent_detail_load()
        Dim house_price, pay_first_ratio, earn_cost_profit
        Dim com_ed As Boolean

        for_rent_total_fee.Text = get_total_rent_fee(rent_increase_rate.Text, rent_year_c.Text, a_month_rent.Text)
        a_avg_rent_fee.Text = compute_a_avg_rent(for_rent_total_fee.Text, rent_year_c.Text)
        house_price = a_house_price.Text
        pay_first_ratio = a_pay_first_ratio.Text
        com_ed = IsNumeric(house_price) And IsNumeric(pay_first_ratio)
        If com_ed Then
            ' The loan is the part of the price not paid up front. For example, a price of
            ' 1,000,000 with a first-pay ratio of 0.3 gives 700,000.
            a_loan_amount.Text = Common.PubFunc.round_value(house_price * (1 - pay_first_ratio), 4)
        Else
            a_loan_amount.Text = ""
        End If
        ' This reads the a_loan_amount value written just above. It may be empty if the price or
        ' ratio was not numeric.
        earn_cost_profit = compute_a_earn_cost_profit(a_loan_rate.Text, a_loan_year.Text, a_loan_amount.Text)
        a_earn_cost_profit.Text = earn_cost_profit
        com_ed = IsNumeric(earn_cost_profit)
        If com_ed Then
            ' The monthly figure is only computed when the yearly figure is numeric, so an empty
            ' result passes through as empty.
            a_month_profit.Text = Common.PubFunc.round_value(earn_cost_profit / 12, 4)
        Else
            a_month_profit.Text = ""
        End If
        ' The verdict is taken from the text boxes written above, not from the local variables.
        a_result.Text = get_a_result(a_earn_cost_profit.Text, a_avg_rent_fee.Text)
    End Sub

    ''' <summary>
    ''' get_b_buy_result and get_b_debt_result take no arguments. They depend on every text box
    ''' assigned before them, so a new step must go in before the call that uses it.
    ''' </summary>
    Private Sub buy_detail_load()
        b_first_pay.Text = compute_b_first_pay(buy_house_price.Text, b_loan_ratio.Text)
        b_month_loss.Text = compute_b_month_loss(b_loan_rate.Text, month_loss_ratio.Text)
        ' b_month_loss must already be set, because both the loan amount and the house cost are
        ' derived from it.
        b_loan_amount.Text = compute_b_loan_amount(b_loan_ratio.Text, b_month_loss.Text)
        b_house_cost.Text = compute_b_house_cost(buy_house_price.Text, b_month_loss.Text)
        b_total_cost.Text = compute_b_total_cost(b_loan_amount.Text, b_house_cost.Text)
        b_month_pay.Text = compute_b_month_pay(rent_is_include_initial.Checked, b_total_cost.Text, pay_accumulation_fund.Text, b_loan_amount.Text)
        b_total_interest.Text = compute_b_total_interest(rent_is_include_initial.Checked, b_total_cost.Text, pay_accumulation_fund.Text, b_loan_amount.Text, b_house_cost.Text)
        b_sell_profit.Text = compute_b_sell_profit(b_sell_price.Text, b_total_interest.Text, month_loss_ratio.Text)
        b_buy_result.Text = get_b_buy_result()
        ' The service fee needs b_month_pay, so it must come after compute_b_month_pay.
        b_serve_fee.Text = compute_b_serve_fee(build_area.Text, serve_price_ratio.Text, b_month_pay.Text)
        b_month_total.Text = compute_b_month_total(b_month_pay.Text, b_serve_fee.Text, serve_price_ratio.Text)
        b_debt_result.Text = get_b_debt_result()
    End Sub

    ''' <summary>
    ''' c_interest is computed first because both c_total and the final c_compare read it.
    ''' get_c_result reads the boxes set above it.
    ''' </summary>
    Private Sub c_detail_load()
        c_interest.Text = compute_c_interest(c_invest_amount.Text, build_object_code.Text, pay_bank_interest_percent.Text)
        c_total.Text = compute_c_total(c_invest_amount.Text, build_object_code.Text, c_invest_rate.Text, c_interest.Text)
        c_year_amount.Text = compute_c_year_amount(c_year_ratio.Text, rent_year_c.Text, c_total.Text)
        c_profit.Text = compute_c_profit(c_year_amount.Text, main_rent_head.Text, object_modify_percent.Text)
        c_cost.Text = compute_c_cost(c_year_amount.Text, main_rent_head.Text, object_modify_percent.Text)
        c_net.Text = compute_c_net(main_rent_head.Text, c_cost.Text)
        c_balance.Text = compute_c_balance(c_base_amount.Text, month_rent.Text, c_net.Text)
        c_compare.Text = compute_c_compare(c_balance.Text, c_interest.Text)
        c_result.Text = get_c_result()
    End Sub

    ''' <summary>
    ''' This runs after every box has been filled, so the format is applied to the loaded and
    ''' computed values.
    ''' </summary>
    Private Sub text_format_load()
        Common.PubFunc.set_text_format(a_month_rent)
        Common.PubFunc.set_text_format(a_house_price)
        Common.PubFunc.set_text_format(b_loan_ratio)
        Common.PubFunc.set_text_format(buy_house_price)
        Common.PubFunc.set_text_format(c_year_ratio)
        Common.PubFunc.set_text_format(pay_bank_interest_percent)
        Common.PubFunc.set_text_format(main_rent_head)
        Common.PubFunc.set_text_format(rent_increase_rate)
        Common.PubFunc.set_text_format(a_pay_first_ratio)
        Common.PubFunc.set_text_format(a_loan_rate)
        Common.PubFunc.set_text_format(b_loan_rate)
        Common.PubFunc.set_text_format(b_month_loss)
        Common.PubFunc.set_text_format(pay_accumulation_fund)
        Common.PubFunc.set_text_format(build_area)
        Common.PubFunc.set_text_format(b_sell_price)
        Common.PubFunc.set_text_format(c_invest_amount)
        Common.PubFunc.set_text_format(object_modify_percent)
        Common.PubFunc.set_text_format(c_base_amount)
    End Sub

    Private Sub rent_basic_load()
        Dim sqlstr
        Dim strs()
        Dim str_ss As String
        Try
            sqlstr = StrRes.StrTable.GetStr(372600)
            ' The recordset goes into the shared DataAccess.PubVar.rs, which the Finally block
            ' releases.
            DataAccess.PubVar.rs = DataAccess.PubVar.db.QueryExt(sqlstr)
            If Not DataAccess.PubVar.rs.EOF Then
                str_ss = ""
                Do While Not DataAccess.PubVar.rs.EOF
                    ' Only the second column of each row is kept, with a separator appended after
                    ' it. Row order therefore decides which setting lands in which box.
                    str_ss &= DataAccess.PubVar.rs.Fields(1).Value & StrRes.StrTable.GetStr(372718)
                    DataAccess.PubVar.rs.MoveNext()
                Loop
                ' The assignments below are purely positional. If there are fewer than 27 rows,
                ' indexing raises an exception that is reported by the Catch block.
                strs = Split(str_ss, StrRes.StrTable.GetStr(372724))
                ' The string is converted to Boolean implicitly. Text that cannot be converted
                ' throws and is also caught below.
                rent_is_include_initial.Checked = strs(0)
                serve_price_ratio.Text = strs(1)
                month_loss_ratio.Text = strs(2)
                buy_house_price.Text = strs(3)
                c_base_amount.Text = strs(4)
                object_modify_percent.Text = strs(5)
                c_invest_rate.Text = strs(6)
                a_loan_rate.Text = strs(7)
                build_area.Text = strs(8)
                b_sell_price.Text = strs(9)
                deposit.Text = strs(10)
                pay_accumulation_fund.Text = strs(11)
                a_pay_first_ratio.Text = strs(12)
                a_house_price.Text = strs(13)
                b_loan_rate.Text = strs(14)
                rent_increase_rate.Text = strs(15)
                a_month_rent.Text = strs(16)
                month_rent.Text = strs(17)
                main_rent_head.Text = strs(18)
                c_invest_amount.Text = strs(19)
                c_year_ratio.Text = strs(20)
                a_loan_year.Text = strs(21)
                manege_price.Text = strs(22)
                b_loan_ratio.Text = strs(23)
                pay_bank_interest_percent.Text = strs(24)
                build_object_code.Text = strs(25)
                rent_year_c.Text = strs(26)

                ' The calculations only run when the query returned at least one row, and only
                ' after all inputs are set.
                rent_detail_load()
                buy_detail_load()
                c_detail_load()
                text_format_load()
            End If
        Catch ex As Exception
            ' Any failure in loading or calculating is shown to the user along with the exception
            ' message. It is not rethrown.
            MsgBox(StrRes.StrTable.GetStr(372730) & ex.Message, vbExclamation + vbOKOnly, StrRes.StrTable.GetStr(372766))
        Finally
            ' This runs on success, failure or an empty result. It closes and clears the shared
            ' recordset before the connection is dropped.
            If DataAccess.PubVar.rs IsNot Nothing Then
                DataAccess.PubVar.rs.Close()
                DataAccess.PubVar.rs = Nothing
            End If
            DataAccess.PubVar.db.DbDisconnect()
        End Try

    End Sub

#End Region


End Class
