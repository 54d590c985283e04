Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuPayoutUseTypeStat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPayoutSubjectStat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuIncomeCompareInPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuIncomeSubjectStat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuCalendarDiary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCertificateNoQuery As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuSpeechClockOnTime As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cmTimeSpeech As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents cmMusicPlay As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cmMusicPause As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cmMusicStop As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents cmJALTAZOHelp As System.Windows.Forms.ToolStripMenuItem

End Class
