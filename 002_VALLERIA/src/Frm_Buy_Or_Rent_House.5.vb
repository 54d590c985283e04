Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Buy_Or_Rent_House

    ''' <summary>
    ''' 按利率折算金额：标志为 -1 时取第一个金额，否则取第二个金额，乘以 (1-利率)
    ''' </summary>
    Private Function rate_adjusted_amount(ByVal flag As Object, ByVal amount_a As Object, ByVal rate As Object, ByVal amount_b As Object) As Object
        ' An empty string marks "no result" for error or non-numeric input. Callers get either ""
        ' or a rounded number.
        rate_adjusted_amount = ""
        ' Every input must be valid, even the amount this flag leaves unused. Otherwise the result
        ' stays "".
        If IsErrorValue(amount_a) Or IsErrorValue(rate) Or IsErrorValue(amount_b) Then
        ElseIf Not IsNumeric(amount_a) Or Not IsNumeric(rate) Or Not IsNumeric(amount_b) Then
        ElseIf flag = -1 Then
            ' For example, 100000 at rate 0.3 gives 100000 * (1 - 0.3) = 70000, rounded to 4
            ' places.
            rate_adjusted_amount = amount_a * (1 - rate)
            rate_adjusted_amount = RoundValue(rate_adjusted_amount, 4)
        Else
            rate_adjusted_amount = amount_b * (1 - rate)
            rate_adjusted_amount = RoundValue(rate_adjusted_amount, 4)
        End If
    End Function

    ''' <summary>
    ''' 加权金额：标志为 -1 时为 金额1*系数，否则为 金额2*系数+附加金额
    ''' </summary>
    Private Function weighted_amount(ByVal flag As Object, ByVal amount_a As Object, ByVal factor As Object, ByVal amount_b As Object, ByVal extra As Object) As Object
        weighted_amount = ""
        If IsErrorValue(amount_a) Or IsErrorValue(factor) Or IsErrorValue(amount_b) Or IsErrorValue(extra) Then
        ElseIf Not IsNumeric(amount_a) Or Not IsNumeric(factor) Or Not IsNumeric(amount_b) Or Not IsNumeric(extra) Then
        ElseIf flag = -1 Then
            ' For example, 2000 with factor 12 gives 24000.
            weighted_amount = amount_a * factor
            weighted_amount = RoundValue(weighted_amount, 4)
        Else
            ' Multiplying extra by 1 makes it a number, so the sum is arithmetic even when extra
            ' holds numeric text.
            weighted_amount = amount_b * factor + extra * 1
            weighted_amount = RoundValue(weighted_amount, 4)
        End If
    End Function

    ''' <summary>
    ''' 计算每月等额金额，利率为0或无效时按金额平均分摊到每月
    ''' </summary>
    ''' <param name="rate">年利率</param>
    ''' <param name="loan_amount">金额</param>
    ''' <param name="push_house_time">年数</param>
    Private Function push_house_nanner(ByVal rate As Object, ByVal loan_amount As Object, ByVal push_house_time As Object) As Object
        push_house_nanner = ""
        If IsErrorValue(loan_amount) Or IsErrorValue(push_house_time) Then
        ElseIf Not IsNumeric(loan_amount) Or Not IsNumeric(push_house_time) Then
        ElseIf IsErrorValue(rate) Then
            push_house_nanner = loan_amount / push_house_time / 12
            push_house_nanner = RoundValue(push_house_nanner, 4)
        ElseIf Not IsNumeric(rate) Then
        ElseIf rate = 0 Then
            push_house_nanner = loan_amount / push_house_time / 12
            push_house_nanner = RoundValue(push_house_nanner, 4)
        ElseIf push_house_time <= 0 Then
        Else
            ' Pmt gets a negative present value, so the payment comes back positive. Payments fall
            ' at the end of each month, over years times 12 periods.
            push_house_nanner = Pmt(finance.nominal(rate, 12) / 12, push_house_time * 12, 0, -loan_amount, DueDate.EndOfPeriod)
            push_house_nanner = RoundValue(push_house_nanner, 4)
        End If
    End Function

    ''' <summary>
    ''' 基数减去按月分摊的金额 = 基数 - 金额/(年数*12)
    ''' </summary>
    Private Function cq_store_for_year(ByVal amount As Object, ByVal base_amount As Object, ByVal push_house_time As Object) As Object
        cq_store_for_year = ""
        If IsErrorValue(amount) Or IsErrorValue(base_amount) Or IsErrorValue(push_house_time) Then
        ElseIf Not IsNumeric(amount) Or Not IsNumeric(base_amount) Or Not IsNumeric(push_house_time) Then
        Else
            ' For example, base 5000, amount 120000 and 10 years give 5000 - 120000 / 120 = 4000.
            cq_store_for_year = base_amount - amount / (push_house_time * 12)
            cq_store_for_year = RoundValue(cq_store_for_year, 4)
        End If
    End Function

    Private Sub Frm_Buy_Or_Rent_House_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Records the form's module name with an empty value when the form closes.
        cdrs.Insert(cdrs.Get_module_name(Me.Name), "")
        Call OptimizeExcelMem(Me)
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub bt_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Me
            ' Clearing each box also fires its TextChanged handler wherever one is attached, so
            ' results are recomputed during the reset.
            .TextBox1.Text = ""
            .TextBox2.Text = ""
            .TextBox3.Text = ""
            .TextBox4.Text = ""
            .TextBox5.Text = ""
            .TextBox6.Text = ""
            .TextBox7.Text = ""
            .TextBox8.Text = ""
            .TextBox9.Text = ""
            .TextBox10.Text = ""
            .TextBox11.Text = ""
            .TextBox12.Text = ""
            .TextBox13.Text = ""
            .TextBox14.Text = ""
            .TextBox15.Text = ""
            .TextBox16.Text = ""
            .TextBox17.Text = ""
            .TextBox18.Text = ""
            .TextBox19.Text = ""
            .TextBox20.Text = ""
            .TextBox21.Text = ""
            .TextBox22.Text = ""
            .TextBox23.Text = ""
            .TextBox24.Text = ""
            .TextBox25.Text = ""
            .TextBox26.Text = ""
            .TextBox27.Text = ""
            .TextBox28.Text = ""
            .TextBox29.Text = ""
            .TextBox30.Text = ""
            .TextBox31.Text = ""
            .TextBox32.Text = ""
            .TextBox33.Text = ""
            .TextBox34.Text = ""
            .TextBox35.Text = ""
            .TextBox36.Text = ""
            .TextBox37.Text = ""
            .TextBox38.Text = ""
            .TextBox39.Text = ""
            .TextBox40.Text = ""
            .TextBox41.Text = ""
            .TextBox42.Text = ""
            .TextBox43.Text = ""
            .TextBox44.Text = ""
            .TextBox45.Text = ""
            .TextBox46.Text = ""
            .TextBox47.Text = ""
            .TextBox48.Text = ""
            .TextBox49.Text = ""
            .TextBox50.Text = ""
            .TextBox51.Text = ""
            .TextBox52.Text = ""
            ' The check box is reset along with the fifty-two text boxes.
            .CheckBox1.Checked = False
        End With
    End Sub

    Private Sub TextBox51_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The range check runs before Calculate on every edit. Boxes limited to 0..1 take
        ' fractions, and boxes limited to 0..100 take percentages.
        CheckTextRange(TextBox51, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox29, 0, 1000000.0)
        Calculate()
    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox28, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox24, 0, 10000000000.0)
        Calculate()
    End Sub

    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox23, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox17, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox40_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This box alone uses the extended check with extra options. Its range is the same 0..100.
        CheckTextRangeEx(TextBox40, 0, 100, "", False, False)
        Calculate()
    End Sub

    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox20, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox41_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox41, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox42_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox42, 0, 10000000000.0)
        Calculate()
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox8, 0, 10000000000.0)
        Calculate()
    End Sub

    Private Sub TextBox52_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox52, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox27, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox22, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox18, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTextRange(TextBox19, 0, 1)
        Calculate()
    End Sub

End Class
