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
            ' Any flag other than -1 lands here, including 0. Under late binding a Boolean True
            ' compares equal to -1, so a checked box's value selects amount_a instead.
            rate_adjusted_amount = amount_b * (1 - rate)
            rate_adjusted_amount = RoundValue(rate_adjusted_amount, 4)
        End If
    End Function

    ''' <summary>
    ''' 加权金额：标志为 -1 时为 金额1*系数，否则为 金额2*系数+附加金额
    ''' </summary>
    Private Function weighted_amount(ByVal flag As Object, ByVal amount_a As Object, ByVal factor As Object, ByVal amount_b As Object, ByVal extra As Object) As Object
        ' Starts as "" so that any input failing the checks below leaves the empty no-result value
        ' in place.
        weighted_amount = ""
        ' extra is validated even when flag -1 ignores it, so a blank extra box blanks the result
        ' in both branches.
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
        ' Years are checked before the rate, so zero or negative years return "" before any
        ' division by years can happen.
        If IsErrorValue(loan_amount) Or IsErrorValue(push_house_time) Then
        ElseIf Not IsNumeric(loan_amount) Or Not IsNumeric(push_house_time) Then
        ElseIf push_house_time <= 0 Then
        ElseIf IsErrorValue(rate) Then
            ' A blank or error rate is treated as no interest, and the amount is spread evenly.
            ' For example, 120000 over 10 years gives 120000 / 10 / 12 = 1000 a month.
            push_house_nanner = loan_amount / push_house_time / 12
            push_house_nanner = RoundValue(push_house_nanner, 4)
        ElseIf Not IsNumeric(rate) Then
        ElseIf rate = 0 Then
            ' A rate of exactly 0 takes the same even split as a blank rate. A non-numeric rate is
            ' caught by the branch just above and returns "".
            push_house_nanner = loan_amount / push_house_time / 12
            push_house_nanner = RoundValue(push_house_nanner, 4)
        ElseIf push_house_time <= 0 Then
        Else
            ' Pmt gets a negative present value, so the payment comes back positive. Payments fall
            ' at the end of each month, over years times 12 periods.
            push_house_nanner = Pmt(finance.nominal(rate, 12) / 12, push_house_time * 12, 0, -loan_amount, DueDate.EndOfPeriod)
            ' Pmt gets 0 as present value and -loan_amount as future value. The result is the
            ' end-of-month amount that, compounded at the monthly rate, grows to loan_amount after
            ' years × 12 months. The monthly rate is nominal(rate, 12) / 12, so rate 0.12682503
            ' gives 0.01.
            push_house_nanner = RoundValue(push_house_nanner, 4)
        End If
    End Function

    ''' <summary>
    ''' 基数减去按月分摊的金额 = 基数 - 金额/(年数*12)
    ''' </summary>
    Private Function cq_store_for_year(ByVal amount As Object, ByVal base_amount As Object, ByVal push_house_time As Object) As Object
        cq_store_for_year = ""
        ' Each of the three values is screened for blank, error and non-numeric input, and any
        ' failure leaves the result "".
        If IsErrorValue(amount) Or IsErrorValue(base_amount) Or IsErrorValue(push_house_time) Then
        ElseIf Not IsNumeric(amount) Or Not IsNumeric(base_amount) Or Not IsNumeric(push_house_time) Then
        Else
            ' For example, base 5000, amount 120000 and 10 years give 5000 - 120000 / 120 = 4000.
            cq_store_for_year = base_amount - amount / (push_house_time * 12)
            cq_store_for_year = RoundValue(cq_store_for_year, 4)
        End If
    End Function

    ''' <summary>
    ''' On close a log entry is written first. cdrs returns the shared SystemLogRecord, and this
    ''' form's Name is passed through Get_module_name as the key, with an empty value.
    ''' </summary>
    Private Sub Frm_Buy_Or_Rent_House_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Records the form's module name with an empty value when the form closes.
        cdrs.Insert(cdrs.Get_module_name(Me.Name), "")
        ' Called after the log insert, so the entry is written before any memory release.
        Call OptimizeExcelMem(Me)
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        ' Close raises FormClosed, so the log entry and memory step above also run when this
        ' button is used.
        Me.Close()
    End Sub

    Private Sub bt_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        With Me
            ' Clearing each box also fires its TextChanged handler wherever one is attached, so
            ' results are recomputed during the reset.
            .TextBox1.Text = ""
            ' Sixteen of these boxes have TextChanged handlers below. Each one that held text runs
            ' its range check and Calculate as it empties, so one reset can call Calculate many
            ' times.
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

    Private Sub TextBox51_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox51.TextChanged
        ' The range check runs before Calculate on every edit. Boxes limited to 0..1 take
        ' fractions, and boxes limited to 0..100 take percentages.
        CheckTextRange(TextBox51, 0, 100)
        ' The Boolean from the range check is not used, so Calculate runs next whether or not the
        ' value was within range.
        Calculate()
    End Sub

    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged
        ' The cap for this box is 1000000, while boxes 8, 24 and 42 allow up to 10000000000.
        CheckTextRange(TextBox29, 0, 1000000.0)
        Calculate()
    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        CheckTextRange(TextBox28, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        CheckTextRange(TextBox24, 0, 10000000000.0)
        Calculate()
    End Sub

    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        CheckTextRange(TextBox23, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        CheckTextRange(TextBox17, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox40_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox40.TextChanged
        ' This box alone uses the extended check with extra options. Its range is the same 0..100.
        CheckTextRangeEx(TextBox40, 0, 100, "", False, False)
        Calculate()
    End Sub

    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        CheckTextRange(TextBox20, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox41_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox41.TextChanged
        CheckTextRange(TextBox41, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox42_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox42.TextChanged
        CheckTextRange(TextBox42, 0, 10000000000.0)
        Calculate()
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        CheckTextRange(TextBox8, 0, 10000000000.0)
        Calculate()
    End Sub

    Private Sub TextBox52_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox52.TextChanged
        CheckTextRange(TextBox52, 0, 100)
        Calculate()
    End Sub

    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged
        CheckTextRange(TextBox27, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        CheckTextRange(TextBox22, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        CheckTextRange(TextBox18, 0, 1)
        Calculate()
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        CheckTextRange(TextBox19, 0, 1)
        Calculate()
    End Sub

#Region "Names"
    ' The helpers this window reaches under names of its own.
    Private Class Common
        ''' <summary>
        ''' Routes the names used by the detail loaders, such as round_value and set_text_format, to
        ''' shared helpers with their arguments unchanged.
        ''' </summary>
        Public Class PubFunc
            Public Shared Function is_null_value(ByVal Value As Object) As Boolean
                ' This blank test is what makes get_total_rent_fee return "" for a missing rent,
                ' year or rate.
                Return IsEmptyValue(Value)
            End Function

            ''' <summary>
            ''' The Double result is written into Text properties, so it appears there as the
            ''' number's default string form.
            ''' </summary>
            Public Shared Function round_value(ByVal Value As Object, ByVal Digits As Integer) As Double
                Return RoundValue(Value, Digits)
            End Function

            Public Shared Sub set_text_format(ByVal ctrl As Object)
                ' text_format_load applies this to 18 boxes after their values have been loaded
                ' and the results computed.
                Format_Number(ctrl)
            End Sub
        End Class
    End Class

    Private Class Helpers
        Public Class CommonFunctions
            Public Shared Function IsBlank(ByVal Value As Object) As Boolean
                Return IsEmptyValue(Value)
            End Function

            Public Shared Function RoundValue(ByVal Value As Object, ByVal Digits As Integer) As Double
                ' Qualified with Public_Main because an unqualified RoundValue inside this class
                ' would bind to this same method and call itself.
                Return Public_Main.RoundValue(Value, Digits)
            End Function
        End Class
    End Class

    ' 名义年利率：每年 n 期复利时与实际年利率 rate 相当的名义利率
    Private Class finance
        Public Shared Function nominal(ByVal rate As Object, ByVal n As Object) As Double
            ' Converts an effective rate to the nominal rate for n compounding periods a year. For
            ' example, rate 0.12682503 with n 12 gives 12 × (1.01 − 1) = 0.12, since 1.01^12 ≈
            ' 1.12682503.
            Return n * ((1 + rate) ^ (1 / n) - 1)
        End Function

        Public Class RateFunctions
            Public Class Calculator
                Public Shared Function nominal(ByVal rate As Object, ByVal n As Object) As Double
                    ' Delegates to finance.nominal, so both entry points share one formula.
                    Return finance.nominal(rate, n)
                End Function
            End Class
        End Class
    End Class

    Private Class g_code
        Public Shared Function GroupCode(ByVal id As Integer) As String
            ' Returns the stored text for the given id from StringLookup.HiddenStringTable.
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    Private Class g_common
        ''' <summary>
        ''' These shared fields are set once, when g_common is first used. conn_db has no
        ''' initializer and stays Nothing until something assigns it.
        ''' </summary>
        Public Shared Pub_Conn_Switch As clsDatabaseLink = DatabaseLink
        Public Shared conn_db As ADODB.Recordset
        Public Shared g_module_log As clsSystemLogRecord = SystemLogRecord
    End Class

    Private Class CreateSFObs
        Public Shared Sub CreateSerialNumber(ByVal ctrl As Object, ByVal iMin As Double, ByVal iMax As Double, ByVal sValue As String, ByVal bInteger As Boolean, ByVal bEqual As Boolean)
            ' Runs the same validation as CheckTextRangeEx, but the result is dropped.
            SystemRoutines.modPublic_System.gfValidateNumber(ctrl, iMin, iMax, sValue, bInteger, bEqual)
        End Sub

        Public Shared Sub CreateSellPrice(ByVal ctrl As Object, ByVal iMin As Double, ByVal iMax As Double)
            ' Runs the same range check as CheckTextRange, without returning the result.
            CheckNumberRange(ctrl, iMin, iMax)
        End Sub
    End Class

    Private ReadOnly Property cdrs As clsSystemLogRecord
        Get
            ' Each read returns SystemLogRecord, which FormClosed uses to write its entry.
            Return SystemLogRecord
        End Get
    End Property

    Private Function CheckTextRange(ByVal ctrl As Object, ByVal iMin As Double, ByVal iMax As Double) As Boolean
        ' Returns CheckNumberRange's result. The TextChanged handlers in this file call it and
        ' ignore the value.
        Return CheckNumberRange(ctrl, iMin, iMax)
    End Function

    Private Function CheckTextRangeEx(ByVal ctrl As Object, ByVal iMin As Double, ByVal iMax As Double, ByVal sValue As String, ByVal bInteger As Boolean, ByVal bEqual As Boolean) As Boolean
        ' Passes sValue, bInteger and bEqual through unchanged. TextBox40 calls it with "", False,
        ' False.
        Return SystemRoutines.modPublic_System.gfValidateNumber(ctrl, iMin, iMax, sValue, bInteger, bEqual)
    End Function

    Private Function IsErrorValue(ByVal Value As Object) As Boolean
        ' OrElse skips IsError once a value is blank. Most helpers above treat either case as no
        ' result, while push_house_nanner treats a blank or error rate as zero interest.
        Return IsEmptyValue(Value) OrElse IsError(Value)
    End Function

    Private Sub OptimizeExcelMem(ByVal frm As Form)
        If ModPublic.AutoReleaseMemory = True Then
            ' GC.Collect runs only when the ModPublic.AutoReleaseMemory switch is True. Otherwise
            ' closing does nothing more here.
            GC.Collect()
        End If
    End Sub

    ' 比较的计算：本程序的代码没有留下它的公式 (各个输入框只检查范围)
    Private Sub Calculate()
    End Sub

    Private Sub GetInfoForAutomatic()
    End Sub

    Private Sub InitCommCtr()
    End Sub

    Private Sub RefreshCommCtr()
    End Sub

    Private Sub LoadModuleData()
    End Sub

    Private Sub CreateCFJudgement()
    End Sub

    Private Sub RefreshQueryA()
    End Sub

    Private Sub RefreshQueryB()
    End Sub

    ' 另一种算法的各项结果：其公式不在本程序的代码中
    Private Function compute_a_avg_rent(ByVal ParamArray Values() As Object) As Object
        ' "" is the no-result value. rent_detail_load writes it to a_avg_rent_fee, and
        ' get_a_result then returns "" because that text is not numeric.
        Return ""
    End Function

    Private Function compute_a_earn_cost_profit(ByVal ParamArray Values() As Object) As Object
        ' An empty profit fails the IsNumeric check in rent_detail_load, so a_month_profit is
        ' cleared as well.
        Return ""
    End Function

    Private Function compute_b_first_pay(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_month_loss(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_loan_amount(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_house_cost(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_total_cost(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_month_pay(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_total_interest(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_sell_profit(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_serve_fee(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_b_month_total(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    ''' <summary>
    ''' c_detail_load reads c_interest back into compute_c_total and compute_c_compare, so this
    ''' result reaches both.
    ''' </summary>
    Private Function compute_c_interest(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_c_total(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_c_year_amount(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_c_profit(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_c_cost(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_c_net(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    ''' <summary>
    ''' The balance is passed on to compute_c_compare together with c_interest.
    ''' </summary>
    Private Function compute_c_balance(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

    Private Function compute_c_compare(ByVal ParamArray Values() As Object) As Object
        Return ""
    End Function

#End Region

End Class
