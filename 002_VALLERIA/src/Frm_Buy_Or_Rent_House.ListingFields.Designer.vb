Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtMj As System.Windows.Forms.TextBox
    Friend WithEvents LblMj As System.Windows.Forms.Label
    Friend WithEvents txtTs As System.Windows.Forms.TextBox
    Friend WithEvents LblTs As System.Windows.Forms.Label
    Friend WithEvents TxtTy As System.Windows.Forms.TextBox
    Friend WithEvents LblTy As System.Windows.Forms.Label
    Friend WithEvents TxtZx As System.Windows.Forms.TextBox
    Friend WithEvents LblZx As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    Friend WithEvents TxtYf As System.Windows.Forms.TextBox
    Friend WithEvents LblYf As System.Windows.Forms.Label
    Friend WithEvents TxtLc As System.Windows.Forms.TextBox
    Friend WithEvents LblLc As System.Windows.Forms.Label
    Friend WithEvents TxtFh As System.Windows.Forms.TextBox
    Friend WithEvents LblFh As System.Windows.Forms.Label
    Friend WithEvents TxtZount As System.Windows.Forms.TextBox
    Friend WithEvents LblZount As System.Windows.Forms.Label
    Friend WithEvents TxtTjs As System.Windows.Forms.TextBox
    Friend WithEvents LblTjs As System.Windows.Forms.Label
    Friend WithEvents TxtPriceZount As System.Windows.Forms.TextBox
    Friend WithEvents LblPriceZount As System.Windows.Forms.Label
    Friend WithEvents TxtPricedj As System.Windows.Forms.TextBox
    Friend WithEvents LblPricedw As System.Windows.Forms.Label
End Class
