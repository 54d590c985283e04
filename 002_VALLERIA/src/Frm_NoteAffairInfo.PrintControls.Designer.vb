Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Friend WithEvents Pnl_Replace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mn_Dept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MyPrintDocu As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents btn_PrintPreview As System.Windows.Forms.Button
    Friend WithEvents DescInsert As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_DInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mn_DelRich As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SC_Page As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Stamp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_minCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Exit As System.Windows.Forms.ToolStripButton

End Class
