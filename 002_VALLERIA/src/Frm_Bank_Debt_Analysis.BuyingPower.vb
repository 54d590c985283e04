' Estimates how much a borrower can afford. Set_Input_Mode clears the PC inputs and switches them
' between a one-line layout with number and page fields and a taller scrolling layout without
' those fields, depending on Use_PC_how. Calculate_Debt reads the years, assets, income, expense
' and unit fields as text and checks them in order, stopping at the first bad field and focusing
' it. It then treats the monthly surplus as an annuity payment, takes its present value, adds the
' assets, and writes the total and the total per unit.
Imports System.Math
Partial Public Class Frm_Bank_Debt_Analysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' 切换输入框单行/多行显示
    ''' </summary>
    Private Sub Set_Input_Mode()
        With Me
            ' Both inputs are cleared before each mode switch, so text typed in one layout never
            ' carries over into the other.
            .PC_txt.Text = ""
            .PC_ComboBox.Text = ""

            Dim wb As Boolean
            wb = .Use_PC_how.Checked()

            '隐藏/显示信息
            If wb = True Then

                ' When checked, the inputs get a one-line height of 21 with no scroll bar, and the
                ' number and page fields are shown.
                .PC_txt.Multiline = False
                .PC_txt.Height = 21
                .PC_txt.ScrollBars = ScrollBars.None

                .PC_ComboBox.Multiline = False
                .PC_ComboBox.Height = 21
                .PC_ComboBox.ScrollBars = ScrollBars.None

                .No_lbl.Visible = True '序号标签
                .No_txt.Visible = True
                .Page_lbl.Visible = True
                .Page_txt.Visible = True '页数

            Else

                ' When unchecked, the inputs become 70 tall with vertical scrolling, and the
                ' number and page fields are hidden.
                .PC_txt.Multiline = True
                .PC_txt.Height = 70
                .PC_txt.ScrollBars = ScrollBars.Vertical

                .PC_ComboBox.Multiline = True
                .PC_ComboBox.Height = 70
                .PC_ComboBox.ScrollBars = ScrollBars.Vertical

                .No_lbl.Visible = False '序号标签
                .No_txt.Visible = False
                .Page_lbl.Visible = False
                .Page_txt.Visible = False '页数

            End If

        End With

    End Sub


    ''' <summary>
    ''' 计算贷款额
    ''' </summary>
    Private Sub Calculate_Debt()

        '列出所有变量
        Dim moment_rate '月利率
        Dim month_money '每月结余
        Dim next_interest, moment_interest
        Dim last_money '本金
        Dim income_money, expense_money, unit_value
        Dim date_area '还款期数（月）
        Dim all_money, average_money
        Dim loan_years '还款年数

        ' The fields are read into untyped variables, so they stay strings until the arithmetic
        ' below converts them.
        loan_years = Years_ComboBox.Text
        last_money = Assets_txt.Text
        income_money = Income_txt.Text
        expense_money = Expense_txt.Text
        unit_value = Unit_txt.Text

        Try

            If Mod_Common.IsBlank(loan_years) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Years_ComboBox.Focus()
                Exit Sub
            End If

            loan_years = Strings.Left(loan_years, InStr(loan_years, "") - 1)

            If Not IsNumeric(loan_years) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Years_ComboBox.Focus()
                Exit Sub
            End If

            ' The term in years becomes a count of monthly payments; for example, 20 years gives
            ' 240.
            date_area = loan_years * 12

            moment_rate = 0.00576

            ' Only terms over five years use the higher rate, so exactly 5 years stays at 0.00576.
            If loan_years > 5 Then
                moment_rate = 0.00594
            End If

            If Mod_Common.IsBlank(last_money) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Assets_txt.Text = ""
                Assets_txt.Focus()
                Exit Sub
            End If

            If Not IsNumeric(last_money) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Assets_txt.Text = ""
                Assets_txt.Focus()
                Exit Sub
            End If

            ' CheckRange bounds the field from 0 to 1e13; on failure this branch beeps and exits.
            If Not Mod_Common.CheckRange(Assets_txt, 0, 10000000000000.0) Then
                Beep()
                Exit Sub
            End If '最大数限制

            If Mod_Common.IsBlank(income_money) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Income_txt.Text = ""
                Income_txt.Focus()
                Exit Sub
            End If

            If Not IsNumeric(income_money) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Income_txt.Text = ""
                Income_txt.Focus()
                Exit Sub
            End If

            If Not Mod_Common.CheckRange(Income_txt, 0, 10000000000000.0) Then
                Exit Sub
            End If '最大数限制

            If Mod_Common.IsBlank(expense_money) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Expense_txt.Text = ""
                Expense_txt.Focus()
                Exit Sub
            End If

            If Not IsNumeric(expense_money) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Expense_txt.Text = ""
                Expense_txt.Focus()
                Exit Sub
            End If

            If Not Mod_Common.CheckRange(Expense_txt, 0, 10000000000000.0) Then
                Exit Sub
            End If '最大数限制

            ' Multiplying by 1 forces a numeric comparison; compared as strings, "900" would rank
            ' above "1000".
            If income_money * 1 < expense_money * 1 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Expense_txt.Text = ""
                Expense_txt.Focus()
                Exit Sub
            End If

            If Mod_Common.IsBlank(unit_value) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Unit_txt.Text = ""
                Unit_txt.Focus()
                Exit Sub
            End If

            If Not IsNumeric(unit_value) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Unit_txt.Text = ""
                Unit_txt.Focus()
                Exit Sub
            End If

            If Not Mod_Common.CheckRange(Unit_txt, 0, 1000000000.0) Then
                Exit Sub
            End If '最大数限制

            month_money = income_money - expense_money

            next_interest = (1 + moment_rate) ^ date_area - 1

            moment_interest = moment_rate * (1 + moment_rate) ^ date_area

            ' Math.Round rounds the loan part to whole units, using banker's rounding at .5,
            ' before the assets text is added as a number.
            all_money = Round(month_money * next_interest / moment_interest) + last_money

            Total_txt.Text = Mod_Common.RoundValue(all_money, 4)

            ' A unit value of zero yields an average of 0 rather than a division by zero.
            If unit_value = 0 Then
                average_money = 0
            Else
                average_money = all_money / unit_value
            End If

            Average_txt.Text = Mod_Common.RoundValue(average_money, 4)

        Catch ex As Exception
            ' Any conversion or arithmetic error is reported here; Total_txt may already hold its
            ' new value when a later step fails.
            MsgBox("计算时出现错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try


    End Sub

End Class
