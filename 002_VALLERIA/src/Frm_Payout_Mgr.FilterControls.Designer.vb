Partial Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_kjr As System.Windows.Forms.Label
    Friend WithEvents txt_kjr As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_fkkhmc As System.Windows.Forms.Label
    Friend WithEvents txt_fkkhmc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_skkhmc As System.Windows.Forms.Label
    Friend WithEvents txt_skkhmc As System.Windows.Forms.TextBox
    Friend WithEvents chk_bhsx As System.Windows.Forms.CheckBox
    Friend WithEvents txt_zy As System.Windows.Forms.TextBox
    Friend WithEvents chk_qrmx As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_ByckhKind As System.Windows.Forms.ComboBox
    Friend WithEvents AddRowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打印 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关闭此页 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全部关闭 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
End Class
