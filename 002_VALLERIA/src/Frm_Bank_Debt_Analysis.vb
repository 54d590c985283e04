' Declares the form's controls and two private formulas, each returning one period's loan payment
' from a per-period rate, a principal and a period count; the formulas share no state and read no
' controls.
Partial Class Frm_Bank_Debt_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Private Function 等额本金归还(ByVal 利率 As Object, ByVal 本金 As Object, ByVal 期数 As Object, ByVal 已还期数 As Object) As Object
        Dim 每期本金 As Object = 本金 / 期数
        ' The payment shrinks over time because interest is charged only on principal still owed
        ' after 已还期数 equal repayments. With 本金 1200, 期数 12 and 利率 0.01, each repayment is 100, so
        ' the payment is 112 when 已还期数 is 0 and 109 when it is 3.
        Return (本金 - 每期本金 * 已还期数) * 利率 + 每期本金
    End Function

    Private Function 等额本息归还(ByVal 利率 As Object, ByVal 本金 As Object, ByVal 期数 As Object) As Object
        ' Returns a fixed payment for every period: 本金 1000, 利率 0.1, 期数 2 gives 1000*0.1*1.21/0.21
        ' ≈ 576.19. A 利率 of 0 makes this 0/0, which evaluates to NaN.
        Return 本金 * 利率 * Math.Pow(1 + 利率, 期数) / (Math.Pow(1 + 利率, 期数) - 1)
    End Function

End Class
