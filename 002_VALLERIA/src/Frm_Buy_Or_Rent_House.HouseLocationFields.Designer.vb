Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHuxing As System.Windows.Forms.TextBox
    Friend WithEvents chkTiao As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblZhangdanzhuangtai As System.Windows.Forms.Label
    Friend WithEvents txtDidian As System.Windows.Forms.TextBox
    Friend WithEvents lblFanghao As System.Windows.Forms.Label
    Friend WithEvents txtMianji As System.Windows.Forms.TextBox
    Friend WithEvents lblDanwei As System.Windows.Forms.Label
    Friend WithEvents txtFenghao As System.Windows.Forms.TextBox
    Friend WithEvents lblChuzulu As System.Windows.Forms.Label
    Friend WithEvents txtChuzulv As System.Windows.Forms.TextBox
    Friend WithEvents lblJinSuoDingJin As System.Windows.Forms.Label
    Friend WithEvents txtJinSuoDingJin As System.Windows.Forms.TextBox
    Friend WithEvents fpbox As System.Windows.Forms.GroupBox
    Friend WithEvents lblGezhang As System.Windows.Forms.Label
    Friend WithEvents txtGezhang As System.Windows.Forms.TextBox
    Friend WithEvents lblFanghao2 As System.Windows.Forms.Label
    Friend WithEvents txtFanghao2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFangdong As System.Windows.Forms.Label
    Friend WithEvents txtFangdong As System.Windows.Forms.TextBox
    Friend WithEvents lblZulin As System.Windows.Forms.Label
    Friend WithEvents txtZulin As System.Windows.Forms.TextBox
    Friend WithEvents lblFanggongmianji As System.Windows.Forms.Label
    Friend WithEvents txtFanggongmianji As System.Windows.Forms.TextBox
    Friend WithEvents lblShengumianji As System.Windows.Forms.Label
    Friend WithEvents txtShengumianji As System.Windows.Forms.TextBox
    Friend WithEvents lblZhuangxiudengji As System.Windows.Forms.Label
    Friend WithEvents txtZhuangxiudengji As System.Windows.Forms.TextBox
    Friend WithEvents lblZhuangxiuneirong As System.Windows.Forms.Label
End Class
