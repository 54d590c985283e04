Partial Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents cbxIsDisplayTitle As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip_Category As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_Rmv_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Add_SubCategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Add_OtherLevel_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Seperate_Line As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Rmv_OtherLevel_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_Balance As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RadionPeriod_Year As System.Windows.Forms.RadioButton
    Friend WithEvents RadionPeriod_Month As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip_Budget As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtn_saveTitle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtn_addSubTitle As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_saveFormat As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton_Report As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MenuItem_PrintAllBudget As System.Windows.Forms.ToolStripMenuItem
End Class
