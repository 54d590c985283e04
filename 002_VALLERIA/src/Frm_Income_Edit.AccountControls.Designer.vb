Partial Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TradeWaterType_Cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents JNgGenre_Tb As System.Windows.Forms.TextBox
    Friend WithEvents PrintingReceipt_Cb As System.Windows.Forms.ComboBox
    Friend WithEvents AccountNo_Tb As System.Windows.Forms.TextBox
    Friend WithEvents ListAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SearchCrCardDate As System.Windows.Forms.LinkLabel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Bt_Close As System.Windows.Forms.Button
    Friend WithEvents Bt_OK As System.Windows.Forms.Button
    Friend WithEvents Bt_Cancel As System.Windows.Forms.Button
    Friend WithEvents chinatrust As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Bt_ModifyAccount As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
