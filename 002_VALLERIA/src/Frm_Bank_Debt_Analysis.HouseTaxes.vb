' Calculates trading costs from a price and a quantity typed into two text boxes. It checks each
' input in turn, then writes turnover, transaction fee, brokerage, margin, a tiered quantity fee
' and their sum back to the form's output boxes. A separate routine resets every input and output
' control and returns to the first tab. Another fills four combo boxes with fixed item lists.
' Closing the form writes a log entry through Module_log. The calculation and the reset share the
' same Txt_ output boxes, so clearing empties whatever the last calculation wrote.
Partial Public Class Frm_Bank_Debt_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation runs on price first, then on amount; the first failing check clears that box,
    ''' focuses it and leaves, so nothing is computed or shown until both pass. Any exception raised
    ''' later is caught and shown with its message.
    ''' </summary>
    Private Sub Calc_value()
        ' Price and total are late-bound Object values, so the raw text can be multiplied
        ' directly; VB converts numeric strings to Double at run time.
        Dim aPrice, aTotal As Object
        Dim aFee As Integer, aBrokerage As Double
        Dim aAmount As Object
        ' Declared Integer, so the margin is rounded to a whole number on assignment: 300.0 stays
        ' 300, while 333.3 becomes 333.
        Dim aBondAmount As Integer
        Dim aTransactionCost As Object
        aBondAmount = 0
        aFee = 0
        aBrokerage = 0
        '取得输入值
        With Me
            aPrice = .Txt_price.Text
            aAmount = .Txt_amount.Text
        End With
        Try
            '数据校验============================================================
            '单价
            If Is_empty(aPrice) Then
                MsgBox("请输入【单价】！", MsgBoxStyle.Exclamation, "VALLERIA")
                Txt_price.Text = ""
                Txt_price.Focus()
                Exit Sub
            End If

            If Not IsNumeric(aPrice) Then
                MsgBox("你输入的【单价】无效，注意里面是要纯数字才能继续运行", MsgBoxStyle.Exclamation, "VALLERIA")
                Txt_price.Text = ""
                Txt_price.Focus()
                Exit Sub
            End If

            ' Price must pass Num_check against the range 0 to 10000000000000; a False result ends
            ' the method before any output is written.
            If Not Num_check(Txt_price, 0, 10000000000000.0) Then
                Exit Sub
            End If

            '数量
            If Is_empty(aAmount) Then
                MsgBox("请输入【数量】！", MsgBoxStyle.Exclamation, "VALLERIA")
                Txt_amount.Text = ""
                Txt_amount.Focus()
                Exit Sub
            End If

            If Not IsNumeric(aAmount) Then
                MsgBox("你输入的【数量】无效，注意里面是要纯数字才能继续运行", MsgBoxStyle.Exclamation, "VALLERIA")
                Txt_amount.Text = ""
                Txt_amount.Focus()
                Exit Sub
            End If

            If Not Num_check(Txt_amount, 0, 1000000000.0) Then
                Exit Sub
            End If

            '数值运算============================================================
            '成交金额
            aTotal = aPrice * aAmount
            '交易费
            aTransactionCost = aTotal * 0.0005
            ' Multiplying by 1 turns the text into numbers, so the comparisons below are numeric
            ' rather than string comparisons.
            aPrice = aPrice * 1
            aAmount = aAmount * 1

            '保证金
            If aPrice <= 9432 Then
                aBondAmount = aTotal * 0.015
            ElseIf aPrice > 9432 Then
                aBondAmount = aTotal * 0.03
            End If

            '按数量计费
            If aAmount <= 120 Then
                aFee = 500
            ElseIf 120 < aAmount <= 5000 Then
                aFee = 1500
            End If

            ' Amounts above 5000 overwrite the earlier value with 5000, so the fee tiers are: up
            ' to 120 gives 500, above 120 up to 5000 gives 1500, and above 5000 gives 5000.
            If aAmount > 5000 Then
                aFee = 5000
            End If

            '经纪费
            aBrokerage = aTotal * 0.003

            '显示运算结果============================================================
            With Me
                ' The entered values are shown again through Val_to_text with 4 as the second
                ' argument, the same call used for every output box.
                .Txt_price.Text = Val_to_text(.Txt_price.Text * 1, 4)
                .Txt_amount.Text = Val_to_text(.Txt_amount.Text * 1, 4)
                '成交金额
                .Txt_turnover.Text = Val_to_text(aTotal, 4)
                '交易费
                .Txt_transaction_fee.Text = Val_to_text(aTransactionCost, 4)
                '经纪费
                .Txt_brokerage.Text = Val_to_text(aBrokerage, 4)
                '保证金
                .Txt_bond.Text = Val_to_text(aBondAmount, 4)
                ' Commission shows the same brokerage value, and the total below adds brokerage
                ' twice; price 100 and amount 200 give 10 + 60 + 300 + 60 + 1500 = 1930.
                .Txt_commission.Text = Val_to_text(aBrokerage, 4)
                .Txt_other_fee.Text = Val_to_text(aFee, 4)
                '合计
                .Txt_total_cost.Text = Val_to_text(aTransactionCost + aBrokerage + aBondAmount + aBrokerage + aFee, 4)
            End With

            ' After each successful calculation the total box turns red on white and read-only;
            ' Clear_data empties its text but leaves these properties as they are.
            With Txt_total_cost
                .ForeColor = Color.Red
                .BackColor = Color.White
                .ReadOnly = True
            End With

        Catch ex As Exception
            MsgBox("计算时出现未知错误，系统无法继续运行" & ex.Message, MsgBoxStyle.Exclamation, "VALLERIA")
        End Try
    End Sub

    Private Sub Clear_data()
        With Me
            .Tab_main.SelectTab(0)
            .RadioButton1.Checked = True
            .RadioButton2.Checked = False
            .RadioButton3.Checked = True
            .RadioButton4.Checked = False
            .TextBox1.Text = ""
            .TextBox2.Text = ""
            ' The combo boxes get placeholder text instead of a selected item.
            .ComboBox1.Text = "请选择"
            .TextBox3.Text = ""
            .ComboBox2.Text = "请选择"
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
            .ComboBox3.Text = "请选择"
            .TextBox15.Text = ""
            .TextBox16.Text = ""
            .TextBox17.Text = ""
            .TextBox18.Text = ""
            .TextBox19.Text = ""
            .TextBox20.Text = ""
            .TextBox21.Text = ""
            .ComboBox4.Text = "请选择"
            .TextBox22.Text = ""
            ' Both date pickers return to today's date.
            .DateTimePicker1.Value = Today
            .DateTimePicker2.Value = Today
            .RadioButton5.Checked = True
            .RadioButton6.Checked = False
            .TextBox23.Text = ""
            .RadioButton7.Checked = True
            .RadioButton8.Checked = False
            .TextBox24.Text = ""
            .TextBox25.Text = ""
            .TextBox26.Text = ""
            .TextBox27.Text = ""
            .TextBox28.Text = ""
            .TextBox29.Text = ""
            .TextBox30.Text = ""
            .TextBox31.Text = ""
            .TextBox32.Text = ""
            .Txt_price.Text = ""
            .Txt_amount.Text = ""
            .Txt_turnover.Text = ""
            .Txt_transaction_fee.Text = ""
            .Txt_brokerage.Text = ""
            .Txt_bond.Text = ""
            .Txt_commission.Text = ""
            .Txt_other_fee.Text = ""
            .Txt_total_cost.Text = ""
        End With
        Tab_main.SelectTab(0)
    End Sub

    Private Sub Set_ComBox()
        Dim aFileds As Object()
        Dim aValues As Object()

        '将查询结果填入ComBox
        With ComboBox1
            ' BeginUpdate and EndUpdate hold off repainting while the list is bound; the items are
            ' the split strings, in order.
            .BeginUpdate()
            aFileds = Split("项目1,项目2,项目3", ",")
            .DataSource = aFileds
            .EndUpdate()
        End With

        With ComboBox2
            .BeginUpdate()
            ' ComboBox2, 3 and 4 get the same two items, each from its own Split call, so each box
            ' is bound to a separate array.
            aValues = Split("选项1,选项2", ",")
            .DataSource = aValues
            .EndUpdate()
        End With

        With ComboBox3
            .BeginUpdate()
            aValues = Split("选项1,选项2", ",")
            .DataSource = aValues
            .EndUpdate()
        End With

        With ComboBox4
            .BeginUpdate()
            aValues = Split("选项1,选项2", ",")
            .DataSource = aValues
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Logs a close entry under the module name that Module_log.Get_module_name derives from the
    ''' form's Name.
    ''' </summary>
    Private Sub Frm_Bank_Debt_Analysis_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Module_log.Insert(Module_log.Get_module_name(Me.Name), "关闭")
    End Sub
End Class
