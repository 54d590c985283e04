' Fills in the deposit edit form's derived figures: interest, fee, net amounts and profit rates,
' both as of now and at maturity. Calculate_Profit_Rate reads the rate, period, amount, start date
' and deposit type, has the shared ModGlobal.g_BankSaveInfo object work out current and maturity
' values, and writes them to read-only text boxes. It applies the global fee rate to the interest.
' Calculate_Fee reads those displayed interest and value texts back and recomputes only the fee
' and net figures from the rate typed in the fee box. It therefore depends on
' Calculate_Profit_Rate having filled them first.
Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When False, Calculate_Profit_Rate returns at once.
    ''' </summary>
    Dim InnerChangeFlag As Boolean

    '计算收益率
    Private Sub Calculate_Profit_Rate()
        Dim m_money As Object
        Dim m_adjust_value As String = ""
        Dim m_fee, m_interest, m_period As Object
        Dim m_tmp As Double = 0
        Dim m_fv_fee, m_fv, m_bank_adjust, m_start_date As Object
        Dim m_bank_save_info As clsBankSaveInfo
        Dim m_rate As Object

        ' Exits before the outputs are cleared, so they keep their previous values.
        If Not InnerChangeFlag Then Exit Sub

        With Me
            .Text_Current_FV.Text = ""
            .Text_Current_Interest.Text = ""
            .Text_Fee_Rate.Text = ""
            .Text_Current_Fee.Text = ""
            .Text_Current_Net_Interest.Text = ""
            .Text_Current_Net.Text = ""
            .Text_Current_Profit_Rate.Text = ""
            .Text_Current_Year_Rate.Text = ""
            .Text_FV.Text = ""
            .Text_FV_Interest.Text = ""
            .Text_FV_Fee.Text = ""
            .Text_FV_Net_Interest.Text = ""
            .Text_FV_Net.Text = ""
            .Text_FV_Profit_Rate.Text = ""
            .Text_FV_Year_Rate.Text = ""
        End With

        Try
            m_rate = Me.Text_Interest_Rate.Text
            m_start_date = Me.Pick_Start_Time.Value
            '银行存单的期数
            m_period = ModGlobal.g_BankSaveInfo.Get_Bank_Save_Period(Me.Text_Bank_Save.Text)
            m_bank_adjust = Me.ComboBox_Bank_Adjust.Text
            m_money = Me.Text_Save_Money.Text
            m_adjust_value = Me.Text_Adjust_Value.Text

            ' For a periodic deposit ("零存整取") with no numeric per-period amount, the deposit
            ' amount itself is used as the per-period amount.
            If m_bank_adjust = "零存整取" And Not IsNumeric(m_adjust_value) Then
                m_adjust_value = m_money
            End If

            ' Outputs are already cleared here, so a missing rate, period or amount leaves every
            ' result blank.
            If ModPublic.Is_Empty(m_rate) Or ModPublic.Is_Empty(m_period) Or ModPublic.Is_Empty(m_money) Then Exit Sub

            '利率带有%时，去掉%再除以100
            If Not IsNumeric(m_rate) Then
                m_rate = Strings.Left(m_rate, Len(m_rate) - 1)
                If IsNumeric(m_rate) Then
                    m_rate = m_rate / 100
                End If
            End If

            If Not IsNumeric(m_rate) Or Not IsNumeric(m_period) Or Not IsNumeric(m_money) Then Exit Sub

            m_bank_save_info = ModGlobal.g_BankSaveInfo
            m_money = CDbl(m_money)

            '计算当前的本息
            m_fv = m_bank_save_info.Get_Current_FV(m_rate, m_start_date, m_period, m_money, m_adjust_value, m_bank_adjust)
            ' Current figures use the deposit amount as the principal, whatever the deposit type.
            m_tmp = m_money
            Me.Text_Current_FV.Text = ModPublic.Round_Num(m_fv, 4)
            m_interest = m_bank_save_info.Get_Interest(m_fv, m_tmp)
            Me.Text_Current_Interest.Text = ModPublic.Round_Num(m_interest, 4)
            ' The global fee rate is shown here so that Calculate_Fee can read it back and reuse
            ' it.
            Me.Text_Fee_Rate.Text = FormatPercent(ModGlobal.g_Fee_Rate, 4)
            m_fee = m_interest * ModGlobal.g_Fee_Rate
            Me.Text_Current_Fee.Text = ModPublic.Round_Num(m_fee, 4)
            Me.Text_Current_Net_Interest.Text = ModPublic.Round_Num(m_interest - m_fee, 4)
            Me.Text_Current_Net.Text = ModPublic.Round_Num(m_fv * 1 - m_fee * 1, 4)
            ' Profit rate is interest measured against the value, while the year rate below is
            ' interest measured against the principal.
            Me.Text_Current_Profit_Rate.Text = FormatPercent(m_bank_save_info.Get_Profit_Rate(m_interest, m_fv), 4)
            Me.Text_Current_Year_Rate.Text = FormatPercent(m_bank_save_info.Get_Profit_Rate(m_interest, m_tmp), 4)

            '计算期满的本息
            m_fv = m_bank_save_info.Get_FV(m_rate, m_period, m_money, m_adjust_value, m_bank_adjust)
            Me.Text_FV.Text = ModPublic.Round_Num(m_fv, 4)
            ' For a periodic deposit ("零存整取") the principal base is the per-period amount times
            ' the periods, e.g. 1000 × 12 = 12000.
            If m_bank_adjust = "零存整取" Then
                m_tmp = m_adjust_value * m_period
            Else
                m_tmp = m_money
            End If
            m_interest = m_bank_save_info.Get_Interest(m_fv, m_tmp)
            Me.Text_FV_Interest.Text = ModPublic.Round_Num(m_interest, 4)
            m_fv_fee = m_interest * ModGlobal.g_Fee_Rate
            Me.Text_FV_Fee.Text = ModPublic.Round_Num(m_fv_fee, 4)
            Me.Text_FV_Net_Interest.Text = ModPublic.Round_Num(m_interest - m_fv_fee, 4)
            Me.Text_FV_Net.Text = ModPublic.Round_Num(m_fv * 1 - m_fv_fee * 1, 4)
            Me.Text_FV_Profit_Rate.Text = FormatPercent(m_bank_save_info.Get_Profit_Rate(m_interest, m_fv), 4)
            Me.Text_FV_Year_Rate.Text = FormatPercent(m_bank_save_info.Get_Profit_Rate(m_interest, m_tmp), 4)

            ' Only drops this local reference. The global object stays in use.
            m_bank_save_info = Nothing
        Catch ex As Exception
            ' Any failure shows a message, and outputs not yet written stay blank.
            MsgBox("计算定期金额对应的收益时发生错误。错误提示:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    '按费率重新计算费用
    Private Sub Calculate_Fee()
        Dim m_current_fv, m_current_interest, m_fee, m_fee_rate, m_fv, m_fv_interest, m_fv_fee As Object

        ' Values are captured before the boxes are cleared, including the fee rate box, which is
        ' itself rewritten below.
        m_current_interest = Me.Text_Current_Interest.Text
        m_fv_interest = Me.Text_FV_Interest.Text
        m_current_fv = Me.Text_Current_FV.Text
        m_fv = Me.Text_FV.Text
        m_fee_rate = Me.Text_Fee_Rate.Text

        Me.Text_Fee_Rate.Text = ""
        Me.Text_Current_Fee.Text = ""
        Me.Text_Current_Net_Interest.Text = ""
        Me.Text_Current_Net.Text = ""
        Me.Text_FV_Fee.Text = ""
        Me.Text_FV_Net_Interest.Text = ""
        Me.Text_FV_Net.Text = ""

        ' An empty fee rate leaves the fee and net boxes blank, but the interest and value boxes
        ' are kept.
        If ModPublic.Is_Empty(m_fee_rate) Then Exit Sub

        Try
            '费率带有%时，去掉%再除以100
            If Not IsNumeric(m_fee_rate) Then
                m_fee_rate = Strings.Left(m_fee_rate, Len(m_fee_rate) - 1)
                If IsNumeric(m_fee_rate) Then
                    m_fee_rate = m_fee_rate / 100
                End If
            End If

            '费率须在0到1之间
            If Not ModPublic.Check_Range(Me.Text_Fee_Rate, 0, 1, m_fee_rate, False, False) Then Exit Sub

            Me.Text_Fee_Rate.Text = FormatPercent(m_fee_rate, 4)

            ' The interest is the displayed rounded text. For interest 100 and rate 20%, the fee
            ' is 20, net interest is 80, and a value of 1100 nets 1080.
            m_fee = m_current_interest * m_fee_rate
            Me.Text_Current_Fee.Text = ModPublic.Round_Num(m_fee, 4)
            Me.Text_Current_Net_Interest.Text = ModPublic.Round_Num(m_current_interest - m_fee, 4)
            ' Both operands are text from the boxes; multiplying by 1 turns them into numbers
            ' before subtracting.
            Me.Text_Current_Net.Text = ModPublic.Round_Num(m_current_fv * 1 - m_fee * 1, 4)

            m_fv_fee = m_fv_interest * m_fee_rate
            Me.Text_FV_Fee.Text = ModPublic.Round_Num(m_fv_fee, 4)
            Me.Text_FV_Net_Interest.Text = ModPublic.Round_Num(m_fv_interest - m_fv_fee, 4)
            Me.Text_FV_Net.Text = ModPublic.Round_Num(m_fv * 1 - m_fv_fee * 1, 4)
        Catch ex As Exception
            MsgBox("计算利润率时发生错误。错误提示" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

End Class
