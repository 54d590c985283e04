Partial Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents chkType As System.Windows.Forms.CheckBox
    Friend WithEvents cbZCZL As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cbDept As System.Windows.Forms.ComboBox
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents cbFzr As System.Windows.Forms.ComboBox
    Friend WithEvents cbGD As System.Windows.Forms.ComboBox
    Friend WithEvents lblGD As System.Windows.Forms.Label
    Friend WithEvents FormMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spMainData As System.Windows.Forms.SplitContainer
    Friend WithEvents toolstrip7 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents menu2 As System.Windows.Forms.ToolStripMenuItem
End Class
