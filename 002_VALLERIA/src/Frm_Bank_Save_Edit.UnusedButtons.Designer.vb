Partial Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_cx_ben As System.Windows.Forms.Button
    Friend WithEvents txt_chk_bianhao As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents btn_mrk_bank As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txt_yl As System.Windows.Forms.TextBox
    Friend WithEvents txt_bwsm As System.Windows.Forms.TextBox
    Friend WithEvents txt_zy As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txt_glcs As System.Windows.Forms.TextBox
    Friend WithEvents txt_shr As System.Windows.Forms.TextBox
    Friend WithEvents txt_lrr As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_9 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tp2_11 As System.Windows.Forms.TextBox
End Class
