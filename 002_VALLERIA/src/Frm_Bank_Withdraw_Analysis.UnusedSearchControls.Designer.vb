Partial Class Frm_Bank_Withdraw_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents SCsearch As System.Windows.Forms.SplitContainer
    Friend WithEvents SCtree As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBwithdraw As System.Windows.Forms.RadioButton
    Friend WithEvents RBall As System.Windows.Forms.RadioButton
    Friend WithEvents RBvisitor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBPaymentbyVisitor As System.Windows.Forms.RadioButton
    Friend WithEvents RBWithdrawbyVisitor As System.Windows.Forms.RadioButton
    Friend WithEvents RBAllbyVisitor As System.Windows.Forms.RadioButton
    Friend WithEvents RBWithdrawbyEubank As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_BegDateEubank As System.Windows.Forms.Label
    Friend WithEvents dtp_EdpBeginningDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Eubank_To As System.Windows.Forms.Label
    Friend WithEvents Dtp_WdrBeginningDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_EndingDateEubank As System.Windows.Forms.Label
    Friend WithEvents Dtp_WdrEndingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPEndingDateEubank As System.Windows.Forms.DateTimePicker
    Friend WithEvents CBX_memberCode As System.Windows.Forms.CheckBox
    Friend WithEvents TxtUseNumber As System.Windows.Forms.TextBox
    Friend WithEvents CmbWithdrawType As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_OpenMemberListForm As System.Windows.Forms.Button
    Friend WithEvents Btn_FundWithdraw As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
End Class
