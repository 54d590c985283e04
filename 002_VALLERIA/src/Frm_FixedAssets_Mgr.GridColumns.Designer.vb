Partial Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMS1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents col_zcbh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zcmc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sssx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zcxh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_jbr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_dcsj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_cfdz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sbbh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zcId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zczt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sfjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_yyz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_cffz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitterMain As System.Windows.Forms.Splitter
    Friend WithEvents SCL4 As System.Windows.Forms.SplitContainer
    Friend WithEvents SCR2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cboOrgType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelOrgType As System.Windows.Forms.Label
    Friend WithEvents Txt_sszj As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Txt_Zt As System.Windows.Forms.TextBox
    Friend WithEvents Txt_zyff As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_Mark As System.Windows.Forms.TextBox
End Class
