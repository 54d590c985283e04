' Moves input focus among the tax form's text fields and starts the tax calculation, using
' handlers that share the sender and event-args signature. Every focus change goes through the
' common form helper. When the income box finishes validating, the amount box is range-limited
' and, if numeric, reformatted.
Partial Class Frm_Personnel_Tax_Caculate
    Inherits System.Windows.Forms.Form

    Private Sub GoToFirstField(ByVal d As Object, ByVal e As System.EventArgs)
        Common.FormHelper.ActivateControl(Me, txtFirstField, 0, 0)
    End Sub

    Private Sub Calculate_Handler(ByVal d As Object, ByVal e As System.EventArgs)
        ' Delegates to CalculateTax so any event with this signature can start the calculation.
        CalculateTax()
    End Sub

    Private Sub Amount_Validated(ByVal d As Object, ByVal e As System.EventArgs) Handles txtIncomeAmt.Validated
        ' The amount is limited to 0 through 100000000000 before the check below. Formatting is
        ' skipped when IsNumeric rejects the text, for example when the box is empty.
        Common.FormHelper.ClampValue(txtAmount, 0, 100000000000)
        If IsNumeric(txtAmount.Text) Then
            Common.FormHelper.FormatAmount(txtAmount)
        End If
    End Sub

    Private Sub GoToAmount(ByVal d As Object, ByVal e As System.EventArgs)
        Common.FormHelper.ActivateControl(Me, txtAmount, 0, 0)
    End Sub

    Private Sub GoToSecondField(ByVal d As Object, ByVal e As System.EventArgs)
        Common.FormHelper.ActivateControl(Me, txtSecondField, 0, 0)
    End Sub

    Private Sub ReturnToAmount(ByVal d As Object, ByVal e As System.EventArgs)
        Common.FormHelper.ActivateControl(Me, txtAmount, 0, 0)
    End Sub

    Private Sub ReturnToFirstField(ByVal d As Object, ByVal e As System.EventArgs)
        Common.FormHelper.ActivateControl(Me, txtFirstField, 0, 0)
    End Sub
End Class
