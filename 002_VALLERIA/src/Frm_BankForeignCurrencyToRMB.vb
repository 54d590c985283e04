''' <summary>
''' Converts a foreign-currency amount into a result amount by multiplying it by an exchange rate
''' the user types, recalculating on every edit to either box.
''' </summary>
Public Class Frm_BankForeignCurrencyToRMB
    ''' <summary>
    ''' Untyped field that should be set before the form loads, since loading copies it into the
    ''' amount box.
    ''' </summary>
    Public ForeignCurrencyAmt
    Private Sub LoadFrm()
        With Me
            ' Setting this text raises TextChanged, so CalcResult runs while the rate is still
            ' empty and leaves the result blank.
            .txtAmt.Text = ForeignCurrencyAmt
            .txtExchangeRate.Text = ""
            .txtResultAmt.Text = ""
        End With
    End Sub

    Private Sub Frm_BankForeignCurrencyToRMB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFrm()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CalcResult()
        Dim A, B As String
        A = txtAmt.Text
        B = txtExchangeRate.Text
        ' The result is cleared first, so any failed check below leaves it empty rather than
        ' stale.
        txtResultAmt.Text = ""
        If Not (IsNumeric(A)) Then Exit Sub
        If Not (IsNumeric(B)) Then Exit Sub
        If Not (CheckNumberRange(Me.txtAmt, 0, 10000000000000)) Then Exit Sub
        If Not (CheckNumberRange(Me.txtExchangeRate, 0, 10000000000000)) Then Exit Sub
        ' For example, 1.23456 times 2 gives 2.46912, which is shown as 2.4691.
        txtResultAmt.Text = Math.Round(CDbl(A) * CDbl(B), 4)
    End Sub

    Private Sub txtAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.TextChanged
        CalcResult()
    End Sub

    Private Sub txtExchangeRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExchangeRate.TextChanged
        CalcResult()
    End Sub

    Private Sub Frm_BankForeignCurrencyToRMB_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub
End Class
