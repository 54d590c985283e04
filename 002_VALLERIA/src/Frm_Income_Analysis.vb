' Declares the designer half of the income analysis form: its control fields and the Dispose
' override that releases them. The controls fall into groups: radio buttons for the chart shape
' and for 2D or 3D style, radio buttons for the analysis dimension, year and month pickers for a
' start and an end, filter inputs, command buttons, and a grid and a rich text box for results
' with two context menus. Because every control is declared WithEvents, handlers elsewhere in the
' partial class can attach with Handles clauses. A folder browser and a save dialog are declared
' for file output.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports rtbPrint


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' components stays Nothing when the designer created no container-owned components,
            ' and disposing is False on the finalizer path, where managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call tears down the window handle and the child controls, so it must run on
            ' both paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The three split containers nest to divide the input panel from the result area.
    ''' </summary>
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' rbCurve, rbBiscuit and rbPole are radio buttons placed inside gbType.
    ''' </summary>
    Friend WithEvents rbCurve As System.Windows.Forms.RadioButton
    Friend WithEvents rbBiscuit As System.Windows.Forms.RadioButton
    Friend WithEvents rbPole As System.Windows.Forms.RadioButton
    Friend WithEvents gbCalender As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four analysis radio buttons form a group, so checking one clears the others in the same
    ''' container.
    ''' </summary>
    Friend WithEvents rbSourceAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbObjAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbDateAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbSubjectAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Start and end each use separate year and month pickers rather than one date picker.
    ''' </summary>
    Friend WithEvents dtpStartMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpStartYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpEndMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpEndYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtFamilyName As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProject As System.Windows.Forms.TextBox
    Friend WithEvents cbUnderInclude As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtOccurSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmdAnalysis As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents CmdViewDetail As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelReturnInfo As System.Windows.Forms.Label
    Friend WithEvents LabelStatisticAnalysis As System.Windows.Forms.Label
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DataContextMenu holds the table view and text view items for switching the result display.
    ''' </summary>
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CopyContextMenu holds select all, copy, magnify, shrink and recovery items.
    ''' </summary>
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' rtbDataView and DataView are two result controls for the same area.
    ''' </summary>
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Out_Dg is a folder browser and myChartSaveFileDialog a save dialog, both shown on demand
    ''' rather than placed on the form.
    ''' </summary>
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button

    '收入情况分析
    Private inCome As Double
End Class
