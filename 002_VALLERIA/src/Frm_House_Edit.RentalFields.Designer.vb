Partial Class Frm_House_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txt_HouseItem1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txt_HouseItem As System.Windows.Forms.TextBox
    Friend WithEvents txt_ContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Txt_School As System.Windows.Forms.TextBox
    Friend WithEvents txt_HouseBZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Pub_Number As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txt_Contact As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Cobox_Units As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents DTP_Occupy As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cobox_Property As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents DTP_EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txt_Rent As System.Windows.Forms.TextBox
    Friend WithEvents Chk_SafeguardA As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_SafeguardB As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Pledge As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txt_Examiner As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txt_TA_content As System.Windows.Forms.TextBox

End Class
