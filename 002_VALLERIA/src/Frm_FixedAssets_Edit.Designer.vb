Partial Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Txt_FaName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_FaSpec As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_FaCode As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_FaTypes As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTP_PurchaseAt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmd_FaArea As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmd_FaDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTP_ApproAt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_ApproID As System.Windows.Forms.TextBox
    Friend WithEvents Chk_IsSeal As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Btn_ExecCopy As System.Windows.Forms.Button
    Friend WithEvents Btn_ExcutePost As System.Windows.Forms.Button
    Friend WithEvents Btn_FaCancel As System.Windows.Forms.Button
    Friend WithEvents Btn_FaModify As System.Windows.Forms.Button
End Class
