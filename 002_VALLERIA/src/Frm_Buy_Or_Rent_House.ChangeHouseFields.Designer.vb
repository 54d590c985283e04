Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtNewHousePrice As System.Windows.Forms.TextBox
    Friend WithEvents txtFillNewHouseAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtOldHouseAmtSold As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents txtChangeHouseDebtBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtAnnualPayment As System.Windows.Forms.TextBox
    Friend WithEvents txtSurplusDebtYear As System.Windows.Forms.TextBox
    Friend WithEvents txtNowDebtYearRate As System.Windows.Forms.TextBox
    Friend WithEvents txtPresentDebtBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtNowHouseActAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtChangeYear As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMonthAmt_1 As System.Windows.Forms.TextBox
End Class
