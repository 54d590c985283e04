Partial Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPatientNo As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtMoney As System.Windows.Forms.TextBox
    Friend WithEvents txtInDate As System.Windows.Forms.TextBox
    Friend WithEvents lblInDate As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents pbrPatientPic As System.Windows.Forms.PictureBox
    Friend WithEvents cmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents llbGetPicture As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbDep As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_DictContent As System.Windows.Forms.ComboBox
    Friend WithEvents chkIsTransferCardOtherPlace As System.Windows.Forms.CheckBox
    Friend WithEvents cmbConnectOperNo As System.Windows.Forms.ComboBox
End Class
