Partial Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvPayout As System.Windows.Forms.DataGridView
    Friend WithEvents tspb_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tspb_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbdExport As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ttpOMsgBox As System.Windows.Forms.ToolTip
    Friend WithEvents tlsTop As System.Windows.Forms.ToolStrip
    Friend WithEvents sdbPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mitmPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslAXIS_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslMainSplitter3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssb_Print As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmi_Print2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Print5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslMainSplitter4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton

End Class
