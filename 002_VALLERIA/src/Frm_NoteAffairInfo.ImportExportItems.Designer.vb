Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents 导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Rtb_Text As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
    Friend WithEvents DG_Content As System.Windows.Forms.DataGridView
    Friend WithEvents 关闭CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除该项ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 工具ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents 导入ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents 删除ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents 全部资料保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 删除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
