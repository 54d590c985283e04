Partial Class Frm_House_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents T_Tel_System As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents T_System_TelNum As System.Windows.Forms.TextBox
    Friend WithEvents CmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmsItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmsItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmsItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmsItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmsItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents TsButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TsDropItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDropItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsButton4 As System.Windows.Forms.ToolStripButton
End Class
