Partial Class Frm_Subject
    Inherits System.Windows.Forms.Form

#Region "Windows 窗体设计器生成的代码"

    Friend WithEvents mi_addSub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mi_UpdateSub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mi_delSub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mi_up As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIsStandard As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSubName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIsLong As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnShortSub As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBGErC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOrderByerC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnErCSub As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIsAllErC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnIsOnlyShowAD5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSjType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtjdoh As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbJdoh1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJdoh2 As System.Windows.Forms.RadioButton
    Friend WithEvents cboJdohLen As System.Windows.Forms.ComboBox
    Friend WithEvents lblJdohLen As System.Windows.Forms.Label
    Friend WithEvents cbxJdohNext As System.Windows.Forms.ComboBox
    Friend WithEvents lblJdohNext As System.Windows.Forms.Label
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents txtPrompt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

#End Region
End Class
