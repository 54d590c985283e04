Partial Class Frm_Finance_Forecast
    Inherits System.Windows.Forms.Form

    Friend WithEvents 批量选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 批量转单位ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 开单日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 订单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 助记码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 编码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 品名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 供应商 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 执行时间 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 供货时间以次为准 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 状态 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 数量 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 跟单状态 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
End Class
