Partial Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents T_Key As System.Windows.Forms.TextBox
    Friend WithEvents DelNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents T_Display As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Refresh As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SelRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents T_SelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Print As System.Windows.Forms.ToolStripButton
End Class
