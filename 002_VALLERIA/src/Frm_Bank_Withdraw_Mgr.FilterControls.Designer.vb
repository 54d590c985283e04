Partial Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkC As System.Windows.Forms.CheckBox
    Friend WithEvents CbEnd As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CbBegin As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents MnuOk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TbOperator As System.Windows.Forms.TextBox
    Friend WithEvents CbPrjType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CbBank As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TbbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TbbPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MnuResult As System.Windows.Forms.ToolStripMenuItem
End Class
