' Designer-generated partial declaration of the calendar diary window. It pairs a Dispose override
' that releases the designer component container with the form's WithEvents control fields: a
' split container, two grids, month navigation buttons, year and month selectors, a context menu
' and a folder browser dialog. It also holds month-level state fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched; the Nothing check covers forms that never created a component
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and Friend exposes them to other
    ''' code in the same assembly.
    ''' </summary>
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The grid column fields are typed as plain text columns, so each column shows its bound value
    ''' as text.
    ''' </summary>
    Friend WithEvents ModifyDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifierDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemRemarkDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnableFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarnedFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortHeightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdNextMonth As System.Windows.Forms.Button
    Friend WithEvents cmdPrevMonth As System.Windows.Forms.Button
    Friend WithEvents lbCurrMonth As System.Windows.Forms.Label
    Friend WithEvents cmdCurrMonth As System.Windows.Forms.Button
    Friend WithEvents lbTime As System.Windows.Forms.Label
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmDiaryInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdDiaryOutput As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents nudSelectYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSelectMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataView_Diary As System.Windows.Forms.DataGridView
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmOpenCurrDayPayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmOpenCurrDayIncome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    '主要数据
    Dim iCurrDayOfMonth As Object '当月天数
    ''' <summary>
    ''' Declared As Object, so whatever value is assigned is stored late-bound rather than checked
    ''' as an Integer.
    ''' </summary>
    Dim iFirstDayofMonth As Object '本月第一天的星期
    '内控制
    Private ignoreEvent As Boolean
    ''' <summary>
    ''' One As clause covers both names, so sYearD and eYearD are both Public Object fields readable
    ''' from outside the form.
    ''' </summary>
    Public sYearD, eYearD As Object

End Class
