Partial Class Frm_Bank_Card_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmsBank As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtpcktax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Card As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Acct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Company As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpenBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dharName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Isused As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsEncp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsAllot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SSplit1 As System.Windows.Forms.Splitter
    Friend WithEvents SC_Center As System.Windows.Forms.SplitContainer
    Friend WithEvents SC_Right As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents BtnRef3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Search As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DictMgr As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Now_Valid As System.Windows.Forms.ToolStripMenuItem
End Class
