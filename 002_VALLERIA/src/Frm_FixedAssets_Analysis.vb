' Declares the controls of a Windows form and how it is torn down, in a partial class marked with
' the DesignerGenerated attribute. Each control sits in a Friend WithEvents field, so other parts
' of the class can attach handlers with Handles clauses. A private Double holds a value for the
' life of the form, and the Dispose override frees the components container before the base form
' cleans up.
Imports rtbPrint

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons with AutoCheck on exclude each other only among siblings in the same parent
    ''' container, so the container each button is placed in decides which options compete.
    ''' </summary>
    Friend WithEvents rbCurve As System.Windows.Forms.RadioButton
    Friend WithEvents rbBiscuit As System.Windows.Forms.RadioButton
    Friend WithEvents rbPole As System.Windows.Forms.RadioButton
    Friend WithEvents gbCalender As System.Windows.Forms.GroupBox
    Friend WithEvents rbScrapWayAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbFixedPeopleAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbFixedCategoryAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbAcquireWayAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each end of the period comes from a pair of pickers, one for the year and one for the month,
    ''' so a full start or end point needs both values of its pair.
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
    Friend WithEvents txtAssetType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAssetName As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquirePerson As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmdAnalysis As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents CmdViewDetail As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents rbSituationAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents txtDepreciationWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The amount bounds are plain TextBox fields whose Text is a string, so numeric use needs
    ''' parsing that can fail on empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtEndAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStartAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents CmdErase As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Each ContextMenuStrip owns its menu items, and every item raises Click through its own
    ''' WithEvents field, whichever menu hosts it.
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
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Both dialogs only return a chosen path after ShowDialog reports OK and write no file
    ''' themselves.
    ''' </summary>
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button
    Friend WithEvents LabelReturnInfo As System.Windows.Forms.Label

    ''' <summary>
    ''' As a private field of the form, dSumValue starts at 0 and keeps its value across events
    ''' until code in this class changes it.
    ''' </summary>
    Private dSumValue As Double

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso stops early, so components is touched only when it exists. The disposing
            ' flag is False when called from the finalizer, where managed objects must be left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form release its handle and child controls even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
