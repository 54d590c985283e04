Partial Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_allbilldist As System.Windows.Forms.RadioButton
    Friend WithEvents rb_alleconomy As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbwc_d As System.Windows.Forms.RadioButton
    Friend WithEvents rbwc_w As System.Windows.Forms.RadioButton
    Friend WithEvents rbPayoutAnaysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbSEstemeal As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtp_etime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_stime6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtp_eyear As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_syear As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMutil As System.Windows.Forms.CheckBox
    Friend WithEvents cb_company As System.Windows.Forms.ComboBox
    Friend WithEvents LabCompany As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents chk_is_fix As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_voyage As System.Windows.Forms.Label
    Friend WithEvents txt_voyageno As System.Windows.Forms.TextBox
    Friend WithEvents Cb_time As System.Windows.Forms.ComboBox
    Friend WithEvents LabType As System.Windows.Forms.Label
    Friend WithEvents BtnNsearch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
