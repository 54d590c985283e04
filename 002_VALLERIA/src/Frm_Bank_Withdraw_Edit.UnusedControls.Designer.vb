Partial Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtField01 As System.Windows.Forms.TextBox
    Friend WithEvents lblField01 As System.Windows.Forms.Label
    Friend WithEvents txtField02 As System.Windows.Forms.TextBox
    Friend WithEvents lblField02 As System.Windows.Forms.Label
    Friend WithEvents lblField03 As System.Windows.Forms.Label
    Friend WithEvents lblField04 As System.Windows.Forms.Label
    Friend WithEvents txtField03 As System.Windows.Forms.TextBox
    Friend WithEvents lblField05 As System.Windows.Forms.Label
    Friend WithEvents txtField04 As System.Windows.Forms.TextBox
    Friend WithEvents cboField01 As System.Windows.Forms.ComboBox
    Friend WithEvents lblField06 As System.Windows.Forms.Label
    Friend WithEvents lblField07 As System.Windows.Forms.Label
    Friend WithEvents txtField05 As System.Windows.Forms.TextBox
    Friend WithEvents lblField08 As System.Windows.Forms.Label
    Friend WithEvents txtField06 As System.Windows.Forms.TextBox
    Friend WithEvents lblField09 As System.Windows.Forms.Label
    Friend WithEvents txtField07 As System.Windows.Forms.TextBox
    Friend WithEvents lblField10 As System.Windows.Forms.Label
    Friend WithEvents txtField08 As System.Windows.Forms.TextBox
    Friend WithEvents lblField11 As System.Windows.Forms.Label
    Friend WithEvents txtField09 As System.Windows.Forms.TextBox
    Friend WithEvents lblField12 As System.Windows.Forms.Label
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents lblField13 As System.Windows.Forms.Label
    Friend WithEvents lblField14 As System.Windows.Forms.Label
    Friend WithEvents lblField15 As System.Windows.Forms.Label
    Friend WithEvents lblField16 As System.Windows.Forms.Label
    Friend WithEvents lblField17 As System.Windows.Forms.Label
    Friend WithEvents lblField18 As System.Windows.Forms.Label
    Friend WithEvents lblField19 As System.Windows.Forms.Label
    Friend WithEvents lblField20 As System.Windows.Forms.Label
    Friend WithEvents lblField21 As System.Windows.Forms.Label
    Friend WithEvents lnkAction01 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAction01 As System.Windows.Forms.Button
End Class
