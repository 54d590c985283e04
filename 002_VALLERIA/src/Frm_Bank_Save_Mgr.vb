' Declares the controls of a bank-deposit management form as WithEvents fields, so event handlers
' with Handles clauses can bind to them. The controls are query inputs (bank name and address,
' card number and type, deposit type, depositor, enabled state, remark, periods and a date range),
' the query, reset and clear buttons, and a data toolbar for add, modify, delete, refresh, record
' navigation, zoom, export and close. Results can appear in a DataGridView or a RichTextBox, with
' context menus for switching views and for copying. The form also exposes one public flag to
' outside code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the component container
        ' throws, so the form's own handles are still released.
        Try
            ' When disposing is False, the call comes from finalization, and managed components
            ' must not be touched; components is Nothing when the form never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The disposing flag is passed on unchanged so the base form follows the same
            ' managed/unmanaged split.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' DataContextMenu and its two items, ContextTableView and ContextTextView, mirror the
    ''' DataToolViewWay_Table and DataToolViewWay_Text items on the toolbar.
    ''' </summary>
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These typed text columns belong to a grid, with one column per data field.
    ''' </summary>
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
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitTitle As System.Windows.Forms.SplitContainer
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the txt prefix, txtSavePerson, txtSaveType, txtIsEnabled and txtCardType are
    ''' ComboBox controls, so code reads them through combo box members rather than a plain text
    ''' box.
    ''' </summary>
    Friend WithEvents txtSavePerson As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two date pickers bound a date range, and cbDateInclude is a check box placed alongside
    ''' them.
    ''' </summary>
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEndPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtStartPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtSaveType As System.Windows.Forms.ComboBox
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtIsEnabled As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CopyContextMenu holds the select-all, copy and zoom items; the magnify, shrink and recovery
    ''' entries parallel the DataToolMagnify, DataToolShrink and DataToolRecover buttons.
    ''' </summary>
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCardType As System.Windows.Forms.ComboBox
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents LabelReturnInfo As System.Windows.Forms.Label
    Friend WithEvents DataTool As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The name DataToolMidify is spelled this way, so any Handles clause or reference must use
    ''' that exact spelling.
    ''' </summary>
    Friend WithEvents DataToolMidify As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolViewWay As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DataToolViewWay_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolViewWay_Text As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' DataToolFirst, DataToolPreview, DataToolNext and DataToolLast are the record-navigation
    ''' buttons.
    ''' </summary>
    Friend WithEvents DataToolFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolMagnify As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolShrink As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolRecover As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolOutData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataToolCloseForm As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' rtbDataView and DataView are the text and table presentations of the data.
    ''' </summary>
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Out_Dg is a folder picker, so it returns a directory path rather than a file name.
    ''' </summary>
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' This field is Public, so code outside the form can set it, and it holds False until
    ''' assigned.
    ''' </summary>
    Public isNotLiveSave As Boolean
End Class
