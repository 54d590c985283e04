' Declares the designer half of a Windows Forms form: fields for its split panels, option groups,
' date pickers, input boxes, buttons, context menus, result views and file dialogs. Each control
' is declared WithEvents, so handlers in the other half of the partial class can bind to it with
' Handles clauses. The Dispose override releases the designer's component container before handing
' off to the base form.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is still disposed, freeing its window handle,
        ' even if releasing the container throws.
        Try
            ' components stays Nothing when the designer created no container-owned items.
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each of these fields is Nothing until the designer's initialization code creates the
    ''' control, so handlers must not run before then.
    ''' </summary>
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These radio buttons are Public rather than Friend, so code outside the assembly that holds a
    ''' form instance can read or set which option is checked.
    ''' </summary>
    Public WithEvents rbCurve As System.Windows.Forms.RadioButton
    Public WithEvents rbBiscuit As System.Windows.Forms.RadioButton
    Public WithEvents rbPole As System.Windows.Forms.RadioButton
    Friend WithEvents gbCalender As System.Windows.Forms.GroupBox
    Public WithEvents rbSourceAnalysis As System.Windows.Forms.RadioButton
    Public WithEvents rbObjAnalysis As System.Windows.Forms.RadioButton
    Public WithEvents rbDateAnalysis As System.Windows.Forms.RadioButton
    Public WithEvents rbSubjectAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents dtpStartMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpEndMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpEndYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtFamilyName As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents txtProject As System.Windows.Forms.TextBox
    Friend WithEvents cbUnderInclude As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtOccurSource As System.Windows.Forms.ComboBox
    Friend WithEvents CmdAnalysis As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents CmdViewDetail As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    ''' <summary>
    ''' There are two separate context menus. One holds two view items, and the other holds select,
    ''' copy and three zoom items.
    ''' </summary>
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelReturnInfo As System.Windows.Forms.Label
    Friend WithEvents LabelStatisticAnalysis As System.Windows.Forms.Label
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Public WithEvents rb3D As System.Windows.Forms.RadioButton
    Public WithEvents rb2D As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Both dialogs are only declared here and are not shown anywhere in this half of the class.
    ''' </summary>
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button

    ''' <summary>
    ''' This is a Private Double with no initializer, so it holds 0 until other code in the class
    ''' assigns it.
    ''' </summary>
    Private H_total As Double
End Class
