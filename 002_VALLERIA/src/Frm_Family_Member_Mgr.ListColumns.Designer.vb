Partial Class Frm_Family_Member_Mgr
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem_Age As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Lastest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cms_Sort As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 号序 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 姓名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 性别 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 身份证 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 病案号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 家庭号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 成员号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 出生日期 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 联系电话 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 籍贯 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitPage As System.Windows.Forms.Splitter
    Friend WithEvents DataSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents telephone As System.Windows.Forms.Label
    Friend WithEvents txttelephone As System.Windows.Forms.TextBox
    Friend WithEvents idno As System.Windows.Forms.Label
    Friend WithEvents txtbirth As System.Windows.Forms.DateTimePicker
End Class
