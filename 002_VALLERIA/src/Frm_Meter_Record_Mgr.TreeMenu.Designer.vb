Partial Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox65 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents Label409 As System.Windows.Forms.Label
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label408 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 全部展开SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全部折叠SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 刷新RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer25 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip64 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton129 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton130 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator272 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton131 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton16 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem96 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem97 As System.Windows.Forms.ToolStripMenuItem
End Class
