Partial Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSMI_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMS_List As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Query As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Excel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DC_Depart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_BudPrjName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_BudSubjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_BudSubjectNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_Direct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_Class As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_Controlled As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_OccorYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_OccorMonth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_OccorDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_YearBud As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_BudgetSum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_ErrHelpBudget As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents splitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TB_BudsubjectName As System.Windows.Forms.TextBox
    Friend WithEvents Combo_Cz As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_BudDept As System.Windows.Forms.Label
    Friend WithEvents Lab_BudgetYear As System.Windows.Forms.Label
    Friend WithEvents Text_Year As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text_Percent As System.Windows.Forms.TextBox
    Friend WithEvents Labeltime As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lab_DateTo As System.Windows.Forms.Label
    Friend WithEvents Lab_Hint As System.Windows.Forms.Label
End Class
