Partial Class Frm_System_Option
    Inherits System.Windows.Forms.Form

    Friend WithEvents Btn_Yszd_G2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Yszd_G1 As System.Windows.Forms.Button
    Friend WithEvents Vp_Yszd As System.Windows.Forms.TabPage
    Friend WithEvents Vp_LyJmQd As System.Windows.Forms.TabPage
    Friend WithEvents Vp_JyLBkz As System.Windows.Forms.TabPage
    Friend WithEvents Tct_Option As System.Windows.Forms.TabControl
    Friend WithEvents Gp_JyjmDtfwz As System.Windows.Forms.GroupBox
    Friend WithEvents Ck_JyjmDtfwz As System.Windows.Forms.CheckBox
    Friend WithEvents Ck_RycjglRcj_R11C4 As System.Windows.Forms.CheckBox
    Friend WithEvents Gp_JyLbkz_LbxxYbID As System.Windows.Forms.GroupBox
    Friend WithEvents Lb_JyLbkz_YbIDqzbh As System.Windows.Forms.Label
    Friend WithEvents Nmd_JyLbkz_QZBH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_JyLbkz_YBXH As System.Windows.Forms.Label
    Friend WithEvents Lb_JyLbkz_YBQZDQ As System.Windows.Forms.Label
    Friend WithEvents Nmd_JyLbkz_ID As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_JyLbkz_YBSBD As System.Windows.Forms.Label
    Friend WithEvents Lb_JyLbkz_YBIDS As System.Windows.Forms.Label
    Friend WithEvents Nmd_JyLbkz_S As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_JyLbkz_YbzjID As System.Windows.Forms.Label
    Friend WithEvents Btn_JyLbkz_SX As System.Windows.Forms.Button
    Friend WithEvents Btn_JyLbkz_Copy As System.Windows.Forms.Button
    Friend WithEvents Gp_JyLbkz_YBZT As System.Windows.Forms.GroupBox
    Friend WithEvents Lb_JyLbkz_Tjjsz As System.Windows.Forms.Label
    Friend WithEvents Gp_JyLbkz_LbmcZwlr As System.Windows.Forms.GroupBox
    Friend WithEvents Tb_JyLbkz_ZWG As System.Windows.Forms.TextBox
    Friend WithEvents Lb_JyLbkz_LBMC As System.Windows.Forms.Label
    Friend WithEvents Lb_JyLbkz_ZWLR As System.Windows.Forms.Label
    Friend WithEvents Lb_JyLbkz_JYSJ As System.Windows.Forms.Label
    Friend WithEvents Gp_JyLbkz_SsksCjzd As System.Windows.Forms.GroupBox
    Friend WithEvents Lb_JyLbkz_Sskscjzd As System.Windows.Forms.Label
    Friend WithEvents Cbb_JyLbkz_SsksCjzd As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_JyLbkz_CblDyz As System.Windows.Forms.Label
    Friend WithEvents Nmd_JyLbkz_Cbl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_JyLbkz_ZWG As System.Windows.Forms.Label
End Class
