Partial Class Frm_Income_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    Friend WithEvents 单位经营分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 经营收支执行情况ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 费用发生金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 人员经费金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 人员经费比重 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收支结余 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收入 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 支出总额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收入预算执行率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 医保住院收入 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 科目编码 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 科目名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 时间段内累计金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 占总费用比率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 现场检查 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitterZY_XJKS As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainerZY_XJKS As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBoxZY_XJKS_Compare As System.Windows.Forms.GroupBox
    Friend WithEvents RadioKeShiZhuYuan As System.Windows.Forms.RadioButton
    Friend WithEvents RadioKeShiMenZhen As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNone As System.Windows.Forms.RadioButton
    Friend WithEvents RichTextBoxKSZY_XJKS As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStripTXT As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 提交科室对比ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 执行率分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 本期累计收支执行情况ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收支分析比较ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
