' Works out an early-repayment analysis for an amortizing loan from the values on this form and
' writes the results back into its output boxes. CalculateRepayment snapshots the inputs,
' validates them, then rebuilds the repayment history month by month up to the query date. From
' there it applies an optional prepayment, either by shortening the term or by lowering the
' payment, or settles the whole balance. Most locals are late-bound Object values, so text is
' converted to numbers implicitly during arithmetic.
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class Frm_Bank_Debt_Analysis
    Inherits System.Windows.Forms.Form

    Private Sub CalculateRepayment()
        Dim prepayTotal, savedInterest, payOffAll, prepay, shortenTerm, message, totalPeriods, inputText, loanAmount, termText, rate, loanDate, queryDate, prepayAmount, newEndDate, remainingPeriods, newPayment, paidPrincipal, accumulated, paidPeriods, paidTotal, monthlyPayment, endDate, paidInterest, period As Object
        Dim reducePayment As Object

        ' Inputs are read once here, and all later calculations use these copies rather than the
        ' controls.
        With Me
            loanAmount = .txtLoanAmount.Text
            termText = .cboLoanTerm.Text
            rate = .txtInterestRate.Text
            loanDate = .dtpLoanDate.Value
            queryDate = .dtpQueryDate.Value
            payOffAll = .chkPayOffAll.Checked
            prepay = .chkPrepay.Checked
            prepayAmount = .txtPrepayAmount.Text
            shortenTerm = .chkShortenTerm.Checked
            reducePayment = .chkReducePayment.Checked
        End With

        Try
            ' Each field is rejected if it is blank, not numeric or out of range. The first two
            ' cases clear and focus the box before leaving, so no output box is touched.
            If Utilities.CommonFunctions.IsBlank(loanAmount) Then
                MsgBox(TextResources.StringTable.GetText(292814), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(292838))
                txtLoanAmount.Text = ""
                txtLoanAmount.Focus()
                Exit Sub
            ElseIf Not IsNumeric(loanAmount) Then
                MsgBox(TextResources.StringTable.GetText(292854), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(292878))
                txtLoanAmount.Text = ""
                txtLoanAmount.Focus()
                Exit Sub
            ElseIf Not Utilities.CommonFunctions.CheckNumberRange(txtLoanAmount, 0.0, 10000000000000.0) Then
                Exit Sub
            End If

            If Utilities.CommonFunctions.IsBlank(rate) Then
                MsgBox(TextResources.StringTable.GetText(292894), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(292916))
                txtInterestRate.Text = ""
                txtInterestRate.Focus()
                Exit Sub
            ElseIf Not IsNumeric(rate) Then
                MsgBox(TextResources.StringTable.GetText(292932), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(292954))
                txtInterestRate.Text = ""
                txtInterestRate.Focus()
                Exit Sub
            ElseIf Not Utilities.CommonFunctions.CheckNumberInput(txtInterestRate, 0.0, 1.0, "", False, False) Then
                Exit Sub
            End If

            ' The prepayment amount is checked only when prepayment is selected. Otherwise its
            ' text is ignored and treated as zero.
            If prepay Then
                If Utilities.CommonFunctions.IsBlank(prepayAmount) Then
                    MsgBox(TextResources.StringTable.GetText(292970), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(293000))
                    txtPrepayAmount.Text = ""
                    txtPrepayAmount.Focus()
                    Exit Sub
                ElseIf Not IsNumeric(prepayAmount) Then
                    MsgBox(TextResources.StringTable.GetText(293016), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(293046))
                    txtPrepayAmount.Text = ""
                    txtPrepayAmount.Focus()
                    Exit Sub
                ElseIf Not Utilities.CommonFunctions.CheckNumberRange(txtPrepayAmount, 0.0, 10000000000000.0) Then
                    Exit Sub
                End If
            End If

            ' The period count is the part of the term text after a string-table marker, trimmed
            ' of a fixed three characters at the end. It stays text until the arithmetic below
            ' converts it.
            totalPeriods = Mid(termText, InStr(termText, TextResources.StringTable.GetText(293062)) + 1, Len(termText) - InStr(termText, TextResources.StringTable.GetText(293068)) - 3)
            termText = Strings.Left(termText, InStr(termText, TextResources.StringTable.GetText(293074)) - 1)

            ' Entered amounts are multiplied by 10000 before any calculation. For example, 100
            ' becomes 1,000,000.
            loanAmount = loanAmount * 10000
            If Not CBool(prepay) OrElse Utilities.CommonFunctions.IsBlank(prepayAmount) Then
                prepayAmount = 0
            Else
                prepayAmount = prepayAmount * 10000
            End If

            ' Annual rate to monthly rate, for example 0.06 becomes 0.005.
            rate = rate / 12

            ' Whole months between the loan month and the query month. Days are ignored. A loan in
            ' January 2020 queried in March 2021 gives 24255 minus 24241, which is 14.
            paidPeriods = Year(queryDate) * 12 + Month(queryDate) - (Year(loanDate) * 12 + Month(loanDate))

            ' Multiplying by 1 forces a numeric comparison, since totalPeriods is still a string.
            If paidPeriods * 1 < 0 Or paidPeriods * 1 > totalPeriods * 1 Then
                MsgBox(TextResources.StringTable.GetText(293080), MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(293132))
                Exit Sub
            End If

            monthlyPayment = CalculateMonthlyPayment(rate, loanAmount, totalPeriods)
            ' The final payment month is built from a month index. For a January 2020 loan over
            ' 240 periods the index is 24479, which gives month 11 + 1 = 12. The quotient 2039.92
            ' is passed to the late-bound Math member to form the year part.
            endDate = NewLateBinding.LateGet(Nothing, GetType(Math), TextResources.StringTable.GetText(293148), New Object() {(Year(loanDate) * 12 + Month(loanDate) + totalPeriods - 2) / 12}, Nothing, Nothing, Nothing) & TextResources.StringTable.GetText(293162) & ((Year(loanDate) * 12 + Month(loanDate) + totalPeriods - 2) Mod 12 + 1) & TextResources.StringTable.GetText(293168)
            paidTotal = monthlyPayment * paidPeriods

            paidInterest = 0
            paidPrincipal = 0
            prepayTotal = 0
            newPayment = 0
            savedInterest = 0
            newEndDate = ""
            message = ""

            ' Replays the schedule. Each month's interest is the outstanding balance times the
            ' monthly rate, and the rest of the fixed payment reduces principal. With 1,000,000 at
            ' 0.005, month one's interest is 5000.
            For period = 1 To paidPeriods
                paidInterest = paidInterest + (loanAmount - paidPrincipal) * rate
                paidPrincipal = paidPrincipal + monthlyPayment - (loanAmount - paidPrincipal) * rate
            Next

            If prepay Then
                ' If the prepayment plus this month's payment covers the remaining balance and one
                ' month of interest, the loan is treated as fully repaid by the pay-off branch
                ' below.
                If prepayAmount + monthlyPayment >= (loanAmount - paidPrincipal) * (1 + rate) Then
                    message = TextResources.StringTable.GetText(293174)
                Else
                    ' This month's regular payment is applied to principal before the prepayment
                    ' is added.
                    paidPrincipal = paidPrincipal + monthlyPayment - (loanAmount - paidPrincipal) * rate
                    prepayTotal = monthlyPayment + prepayAmount
                    If shortenTerm Then
                        accumulated = paidPrincipal + prepayAmount
                        remainingPeriods = 0
                        ' Steps forward at the old payment until the accumulated principal passes
                        ' the loan amount. This counts how many more months the reduced balance
                        ' needs.
                        Do While accumulated <= loanAmount
                            accumulated = accumulated + (monthlyPayment - (loanAmount - accumulated) * rate)
                            remainingPeriods = remainingPeriods + 1
                        Loop
                        ' The final step overshoots and is dropped. A minimum of 1 keeps the
                        ' denominator on the next line nonzero, since 1 + rate raised to 0, minus
                        ' 1, is 0.
                        remainingPeriods = remainingPeriods - 1
                        If remainingPeriods < 1 Then remainingPeriods = 1
                        ' Annuity payment on the balance left after the prepayment, spread over
                        ' the shortened period count.
                        newPayment = (loanAmount - paidPrincipal - prepayAmount) * (rate * Math.Pow(1 + rate, remainingPeriods)) / (Math.Pow(1 + rate, remainingPeriods) - 1)
                        ' Saving is the original total of all payments minus what has been paid so
                        ' far, this month's outlay and the new schedule's total.
                        savedInterest = monthlyPayment * totalPeriods - paidTotal - prepayTotal - newPayment * remainingPeriods
                        newEndDate = NewLateBinding.LateGet(Nothing, GetType(Math), TextResources.StringTable.GetText(293212), New Object() {(Year(queryDate) * 12 + Month(queryDate) + remainingPeriods - 2) / 12}, Nothing, Nothing, Nothing) & TextResources.StringTable.GetText(293226) & ((Year(queryDate) * 12 + Month(queryDate) + remainingPeriods - 2) Mod 12 + 1) & TextResources.StringTable.GetText(293232)
                    Else
                        ' Keeps the original end date and spreads the reduced balance over the
                        ' periods that remain, which lowers the payment.
                        newPayment = (loanAmount - paidPrincipal - prepayAmount) * (rate * Math.Pow(1 + rate, totalPeriods - paidPeriods)) / (Math.Pow(1 + rate, totalPeriods - paidPeriods) - 1)
                        savedInterest = monthlyPayment * totalPeriods - paidTotal - prepayTotal - newPayment * (totalPeriods - paidPeriods)
                        newEndDate = endDate
                    End If
                End If
            End If

            ' A full pay-off overrides any prepayment result. The outlay is the remaining balance
            ' plus one month's interest, and the loan ends in the query month.
            If payOffAll Or message <> "" Then
                prepayTotal = (loanAmount - paidPrincipal) * (1 + rate)
                newPayment = 0
                savedInterest = monthlyPayment * totalPeriods - paidTotal - prepayTotal
                newEndDate = Year(queryDate) & TextResources.StringTable.GetText(293238) & Month(queryDate) & TextResources.StringTable.GetText(293244)
            End If

            With Me
                inputText = .txtLoanAmount.Text
                ' Input boxes are rewritten in normalized numeric form. Multiplying by 1 converts
                ' the text through late binding.
                .txtLoanAmount.Text = CStr(Utilities.CommonFunctions.RoundNumber(inputText * 1, 4))
                .txtInterestRate.Text = CStr(CDbl(.txtInterestRate.Text) * 1)
                inputText = .txtPrepayAmount.Text
                ' The prepayment box is reformatted only when it holds a number, because it may
                ' legitimately be empty.
                If Not Utilities.CommonFunctions.IsBlank(inputText) AndAlso IsNumeric(inputText) Then
                    .txtPrepayAmount.Text = CStr(Utilities.CommonFunctions.RoundNumber(inputText * 1, 4))
                End If
                ' Outputs are rounded to 4 places and are shown in the scaled units used above.
                .txtMonthlyPayment.Text = CStr(Utilities.CommonFunctions.RoundNumber(monthlyPayment, 4))
                .txtEndDate.Text = CStr(endDate)
                .txtPaidTotal.Text = CStr(Utilities.CommonFunctions.RoundNumber(paidTotal, 4))
                .txtPaidInterest.Text = CStr(Utilities.CommonFunctions.RoundNumber(paidInterest, 4))
                .txtPrepayTotal.Text = CStr(Utilities.CommonFunctions.RoundNumber(prepayTotal, 4))
                .txtNewPayment.Text = CStr(Utilities.CommonFunctions.RoundNumber(newPayment, 4))
                .txtSavedInterest.Text = CStr(Utilities.CommonFunctions.RoundNumber(savedInterest, 4))
                .txtNewEndDate.Text = CStr(newEndDate)
                .txtMessage.Text = CStr(message)
            End With

        Catch ex As Exception  'Exception 為錯誤控制變數，將被給予系統產生的錯誤訊息
            ' Any runtime failure during conversion or calculation is reported with the exception
            ' text appended.
            MsgBox(TextResources.StringTable.GetText(293250) & ex.Message, MsgBoxStyle.Exclamation, TextResources.StringTable.GetText(293286))
        End Try
    End Sub

End Class
