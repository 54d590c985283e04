<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemRemarkDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortHeightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarnedFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnableFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifierDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifyDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitTitle As System.Windows.Forms.SplitContainer
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents txtIsEnabled As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCategoryName As System.Windows.Forms.TextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataTool As System.Windows.Forms.ToolStrip
    Friend WithEvents DataToolMidify As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolViewWay As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DataToolViewWay_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolViewWay_Text As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolMagnify As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolShrink As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolRecover As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolOutData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolCloseForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripButton
End Class
