Partial Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents btnChargeback As System.Windows.Forms.Button
    Friend WithEvents EdtChargeback As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblSubTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotle As System.Windows.Forms.Label
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents cmsSearchName As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiClearSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsExcel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportDatas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents deletedeleteDatas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCopyDatas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbContent As System.Windows.Forms.RichTextBox
    Friend WithEvents dgvIncome As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbBuy_Medicine_Select_All As System.Windows.Forms.RadioButton
End Class
