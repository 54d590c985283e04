Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents lbImageEnhencement As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuDSA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparatorY As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lb_imgsharp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbImageAdjust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMenuItemNDACR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparatorNDACR As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents imgremoval As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblstartTSH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblResetstartdacr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblpausedacr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparatorA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparatorB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparatorC As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparatorD As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparatorE As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuPrintReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog


End Class
