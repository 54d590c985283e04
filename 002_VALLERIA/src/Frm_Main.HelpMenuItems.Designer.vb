Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuRestoreAllWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep83 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCascade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPlayBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPauseBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStopBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep91 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuWelcome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuJALTAZOHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuContactUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep92 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuResgister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAboutUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JALTAZO_Notify As System.Windows.Forms.NotifyIcon
End Class
