Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblDetail1 As System.Windows.Forms.Label
    Friend WithEvents txtDetail1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail2 As System.Windows.Forms.Label
    Friend WithEvents txtDetail2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail3 As System.Windows.Forms.Label
    Friend WithEvents txtDetail3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail4 As System.Windows.Forms.Label
    Friend WithEvents txtDetail4 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail5 As System.Windows.Forms.Label
    Friend WithEvents txtDetail5 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail6 As System.Windows.Forms.Label
    Friend WithEvents txtDetail6 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail7 As System.Windows.Forms.Label
    Friend WithEvents txtDetail7 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail8 As System.Windows.Forms.Label
    Friend WithEvents txtDetail8 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail9 As System.Windows.Forms.Label
    Friend WithEvents txtDetail9 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail10 As System.Windows.Forms.Label
    Friend WithEvents txtDetail10 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail11 As System.Windows.Forms.Label
    Friend WithEvents txtDetail11 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail12 As System.Windows.Forms.Label
    Friend WithEvents txtDetail12 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail13 As System.Windows.Forms.Label
    Friend WithEvents txtDetail13 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail14 As System.Windows.Forms.Label
    Friend WithEvents txtDetail14 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail15 As System.Windows.Forms.Label
    Friend WithEvents txtDetail15 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail16 As System.Windows.Forms.Label
    Friend WithEvents txtDetail16 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail17 As System.Windows.Forms.Label
    Friend WithEvents txtDetail17 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail18 As System.Windows.Forms.Label
    Friend WithEvents txtDetail18 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail19 As System.Windows.Forms.Label
    Friend WithEvents txtDetail19 As System.Windows.Forms.TextBox
End Class
