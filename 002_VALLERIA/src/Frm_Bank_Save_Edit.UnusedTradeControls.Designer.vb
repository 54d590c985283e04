Partial Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbo_Bank_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Bank_1_CODE As System.Windows.Forms.Label
    Friend WithEvents lbl_Bank_1 As System.Windows.Forms.Label
    Friend WithEvents cbo_Oder_By As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Trade_Date As System.Windows.Forms.Label
    Friend WithEvents lbl_Price As System.Windows.Forms.Label
    Friend WithEvents lbl_Voucher_No As System.Windows.Forms.Label
    Friend WithEvents lbl_Cheque_No As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_Fees As System.Windows.Forms.Label
    Friend WithEvents dtp_Trade_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbo_Bank_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Bank_2_CODE As System.Windows.Forms.Label
    Friend WithEvents chk_Fees_Kind As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Bank_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Oder_By As System.Windows.Forms.Label
    Friend WithEvents lbl_Price_UP As System.Windows.Forms.Label
    Friend WithEvents tbc_Custom As System.Windows.Forms.TabControl
    Friend WithEvents pic_Custom_2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Custom_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CacelCustom_01 As System.Windows.Forms.Label
    Friend WithEvents lbl_CacelCustom_02 As System.Windows.Forms.Label
    Friend WithEvents btn_Query_Custom As System.Windows.Forms.Button
    Friend WithEvents tab_Add_Custom As System.Windows.Forms.TabPage
    Friend WithEvents btn_Add_Custom_Old_Add_01 As System.Windows.Forms.Button
    Friend WithEvents txt_Survey_Name_013 As System.Windows.Forms.TextBox
    Friend WithEvents pic_Add_Custom_Old_01 As System.Windows.Forms.PictureBox
    Friend WithEvents openCustomImages As System.Windows.Forms.OpenFileDialog
End Class
