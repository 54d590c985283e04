' Partial designer-generated class for a Windows Forms window that pairs a pivot chart with a grid
' and a rich-text data view. It declares radio-button choices for the analysis type, the day,
' month, quarter or year period, and a 2D or 3D style, plus year, quarter and month combo boxes,
' action buttons, context menus and export dialogs. It also holds five untyped arrays and a double
' shared by the class's members.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports ADODB
Imports Microsoft
Imports System.Windows
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_I_P_Balance_Analysis
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components stays Nothing if no container-owned component was ever
            ' created.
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
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new instance to a field
    ''' moves the handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents rbCurve As System.Windows.Forms.RadioButton
    Friend WithEvents rbBiscuit As System.Windows.Forms.RadioButton
    Friend WithEvents rbPole As System.Windows.Forms.RadioButton
    Friend WithEvents gbCalender As System.Windows.Forms.GroupBox
    Friend WithEvents rbBalanceDayAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbBalanceMonthAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbBalanceQuarterAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbBalanceYearAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents CmdAnalysis As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents Label_m As System.Windows.Forms.Label
    Friend WithEvents txtMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label_q As System.Windows.Forms.Label
    Friend WithEvents txtQuarter As System.Windows.Forms.ComboBox
    Friend WithEvents Label_y As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label_p As System.Windows.Forms.Label
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' This chart type comes from the System.Windows.Forms.DataVisualization.Charting namespace
    ''' imported above.
    ''' </summary>
    Friend WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button

    ''' <summary>
    ''' These arrays are declared without bounds, so each one is Nothing until it is assigned or
    ''' ReDim'd, and indexing it before then throws. Object elements let an array mix value types.
    ''' </summary>
    Private arrData1() As Object
    Private arrData2() As Object
    Private arrData3() As Object
    Private arrData4() As Object
    Private arrData5() As Object
    ''' <summary>
    ''' At class level Dim means Private, and the Double starts at 0 for each form instance.
    ''' </summary>
    Dim mChartValue As Double
End Class
