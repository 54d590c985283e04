Partial Class Frm_Main_SuspensionWindow
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tsmi_RTP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMS_Menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi_TimingShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Mp4VlCplayer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsmi_RaptorEmergencyWaringRelease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsmi_RTP_Query As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tsmi_ShutdownM As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Tsmi_DloadFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tsmi_BackupSQLData As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Tsmi_TestTips As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
End Class
