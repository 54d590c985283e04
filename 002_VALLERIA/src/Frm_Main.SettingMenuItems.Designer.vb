Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents MenuBankCardSetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Sep42 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents MenuHouseSetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuFixedCategorySetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuHolidaySetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuSystemSetting As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuUserMgr As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuUserRightMgr As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Sep51 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents MenuSystemOperateLog As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuSystemOption As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuAnalysisTool As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuHolidayView As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuDebtCalc As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuHouseBuyCalc As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuRMBUpperLower As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuPersonTaxCalc As System.Windows.Forms.ToolStripMenuItem

End Class
