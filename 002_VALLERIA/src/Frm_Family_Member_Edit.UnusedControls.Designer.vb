Partial Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tpg_info As System.Windows.Forms.TabPage
    Friend WithEvents tpg_return As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbxOfficeN As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents tbxMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tbxPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbxWechat As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbxMember As System.Windows.Forms.TextBox
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_xianka As System.Windows.Forms.Button
    Friend WithEvents ChkInfectionSource As System.Windows.Forms.CheckBox
    Friend WithEvents CboMainCareFamily As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents tbxFrist As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbxNote As System.Windows.Forms.TextBox
    Friend WithEvents tpg_other As System.Windows.Forms.TabPage

End Class
