' Provides the numeric helpers the buy-or-rent form uses for its figures: comparisons, sums,
' differences, products, a compound growth factor and loan payments through Pmt. Every helper
' follows one pattern. If any argument is blank or non-numeric, it returns an empty string.
' Otherwise it computes with late-bound Object arithmetic and passes the result through RoundValue
' with 4. The two payment helpers also return the empty string when the period count is zero or
' less. Callers must therefore handle either a number or an empty string coming back.
Partial Public Class Frm_Buy_Or_Rent_House
    Inherits Form

    Private Function GreaterOfValueAndProduct(ByVal value As Object, _
                ByVal factor1 As Object, _
                ByVal factor2 As Object) As Object

        ' Starts as an empty string so that every rejected input path returns it unchanged.
        Dim result As Object = ""
        Dim larger As Object

        ' The empty If and ElseIf branches are the rejection cases: blank or non-numeric input
        ' falls through to the Return with result still empty. Or evaluates every check rather
        ' than stopping at the first true one.
        If Helpers.CommonFunctions.IsBlank(value) Or _
                Helpers.CommonFunctions.IsBlank(factor1) Or _
                Helpers.CommonFunctions.IsBlank(factor2) Then
        ElseIf Not IsNumeric(value) Or _
                Not IsNumeric(factor1) Or _
                Not IsNumeric(factor2) Then
        Else
            ' Multiplying by 1 forces numeric conversion, so a numeric string such as "100" is
            ' compared as a number rather than as text. Example: value 100 with factors 3 and 40
            ' gives a product of 120, so 120 is returned.
            If value * 1 >= factor1 * factor2 Then
                larger = value
            Else
                larger = factor1 * factor2
            End If
            result = larger
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function SubtractValues(ByVal firstValue As Object, _
                 ByVal secondValue As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(firstValue) Or _
                Helpers.CommonFunctions.IsBlank(secondValue) Then
        ElseIf Not IsNumeric(firstValue) Or _
                Not IsNumeric(secondValue) Then
        Else
            result = firstValue * 1 - secondValue * 1
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function CalculatePayment(ByVal rate As Object, _
                 ByVal periods As Object, _
                 ByVal principal As Object) As Object

        Dim result As Object = ""

        ' Beyond the blank and numeric checks, a periods value of zero or less is rejected so Pmt
        ' never receives it.
        If Helpers.CommonFunctions.IsBlank(rate) Or _
                Helpers.CommonFunctions.IsBlank(periods) Or _
                Helpers.CommonFunctions.IsBlank(principal) Then
        ElseIf Not IsNumeric(rate) Or _
                Not IsNumeric(periods) Or _
                Not IsNumeric(principal) Then
        ElseIf periods <= 0 Then
        Else
            ' Principal is negated because Pmt treats money received as positive and money paid
            ' out as negative, so the payment comes back positive. Rate and periods must use the
            ' same period unit. Example: rate 0.01, 12 periods and principal 1000 give about
            ' 88.8488.
            result = Pmt(rate, periods, -principal)
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function MonthlyDifference(ByVal firstValue As Object, _
                 ByVal secondValue As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(firstValue) Or _
                Helpers.CommonFunctions.IsBlank(secondValue) Then
        ElseIf Not IsNumeric(firstValue) Or _
                Not IsNumeric(secondValue) Then
        Else
            ' Example: 1200 and 600 give (1200 - 600) / 12 = 50.
            result = (firstValue * 1 - secondValue * 1) / 12
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function CalculateMonthlyPayment(ByVal annualRate As Object, _
                 ByVal years As Object, _
                 ByVal principal As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(annualRate) Or _
                Helpers.CommonFunctions.IsBlank(years) Or _
                Helpers.CommonFunctions.IsBlank(principal) Then
        ElseIf Not IsNumeric(annualRate) Or _
                Not IsNumeric(years) Or _
                Not IsNumeric(principal) Then
        ElseIf years <= 0 Then
        Else
            ' Annual inputs are turned into monthly ones. The value returned by nominal with 12 is
            ' divided by 12 to get the per-month rate, and years times 12 gives the payment count,
            ' so 30 years means 360 payments.
            result = Pmt(Finance.RateFunctions.Calculator.nominal(annualRate, 12) / 12, years * 12, -principal)
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function AddValues(ByVal firstValue As Object, _
                 ByVal secondValue As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(firstValue) Or _
                Helpers.CommonFunctions.IsBlank(secondValue) Then
        ElseIf Not IsNumeric(firstValue) Or _
                Not IsNumeric(secondValue) Then
        Else
            ' Without the * 1, two numeric strings such as "1" and "2" would be concatenated to
            ' "12" under late binding. Multiplying first makes the addition numeric, giving 3.
            result = firstValue * 1 + secondValue * 1
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function CompoundFactor(ByVal rate As Object, _
                 ByVal periods As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(rate) Or _
                Helpers.CommonFunctions.IsBlank(periods) Then
        ElseIf Not IsNumeric(rate) Or _
                Not IsNumeric(periods) Then
        Else
            ' Example: rate 0.05 over 2 periods gives 1.05 ^ 2 = 1.1025. Periods is not
            ' range-checked here, so negative or fractional values go straight to the power
            ' operator.
            result = (1 + rate) ^ periods
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function MultiplyValues(ByVal firstValue As Object, _
                 ByVal secondValue As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(firstValue) Or _
                Helpers.CommonFunctions.IsBlank(secondValue) Then
        ElseIf Not IsNumeric(firstValue) Or _
                Not IsNumeric(secondValue) Then
        Else
            ' No * 1 is needed because the * operator always converts its operands to numbers.
            result = firstValue * secondValue
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function MultiplyAmounts(ByVal firstValue As Object, _
                 ByVal secondValue As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(firstValue) Or _
                Helpers.CommonFunctions.IsBlank(secondValue) Then
        ElseIf Not IsNumeric(firstValue) Or _
                Not IsNumeric(secondValue) Then
        Else
            ' Computes exactly what MultiplyValues does.
            result = firstValue * secondValue
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

    Private Function SumValues(ByVal firstValue As Object, _
                 ByVal secondValue As Object) As Object

        Dim result As Object = ""

        If Helpers.CommonFunctions.IsBlank(firstValue) Or _
                Helpers.CommonFunctions.IsBlank(secondValue) Then
        ElseIf Not IsNumeric(firstValue) Or _
                Not IsNumeric(secondValue) Then
        Else
            ' Same as AddValues, including the * 1 that keeps numeric strings from being
            ' concatenated.
            result = firstValue * 1 + secondValue * 1
            result = Helpers.CommonFunctions.RoundValue(result, 4)
        End If

        Return result
    End Function

End Class
