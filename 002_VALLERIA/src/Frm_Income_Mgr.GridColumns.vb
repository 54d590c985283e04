' Declares the form's controls as Friend WithEvents fields: context-menu items, text-box grid
' columns, splitters and split containers, filter inputs, labels and two date pickers. Each field
' is Nothing until a control is assigned to it. Because the fields are WithEvents, any procedure
' with a Handles clause on one of them is attached when a control is assigned, and detached from
' the control it replaces. Friend access lets code elsewhere in the same assembly reach the
' controls.
Option Explicit On
Imports ADODB

Partial Public Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu items and the DGV_Person_ContextMenu strip; their Click handlers can bind through
    ''' Handles on these fields.
    ''' </summary>
    Friend WithEvents 手动ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Render手动 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_Person_ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Del_Person_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自动ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Text-box columns for a DataGridView; the columns' order in a grid comes from how they are
    ''' added, not from this list.
    ''' </summary>
    Friend WithEvents 收费ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收费项目ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收费类别 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收费名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收费说明 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 计价单位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收费类型 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 收费金额 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GAP_confirm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REMARK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USE_FLAG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 类别ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debt_Mnt As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Layout controls that divide the form's panes.
    ''' </summary>
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Text and combo inputs with their captions.
    ''' </summary>
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_pizzNOtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_jhs_id As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two separate DateTimePicker fields; nothing here links their values.
    ''' </summary>
    Friend WithEvents DTPselect1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPselect As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label

End Class
