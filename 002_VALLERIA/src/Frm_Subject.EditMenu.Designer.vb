Partial Class Frm_Subject
    Inherits System.Windows.Forms.Form

    Friend WithEvents 复制ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 剪切ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_JIANG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_ZHENG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_JIAHE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton_YunDongHui As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 卷面设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 试卷切换ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切条ToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_ext As System.Windows.Forms.ToolStripButton
End Class
