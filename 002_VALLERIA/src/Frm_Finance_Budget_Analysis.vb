' Holds the control fields of a Windows Forms window and the cleanup that runs when the form is
' disposed. Every control is declared WithEvents, so that event handlers elsewhere in this partial
' class can attach through Handles clauses. The controls include grouped radio buttons, check
' boxes, two date pickers, a combo box, text boxes, buttons, two context menus, a grid, a rich
' text box and folder and save-file dialogs.
Imports System.Windows
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Finance_Budget_Analysis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form cleanup still runs even if releasing the component
        ' container throws.
        Try
            ' Components are released only when disposing is True, which means the call came from
            ' Dispose and not from finalization; a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call must always run so that the window handle and the child controls are
            ' released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' With WithEvents, Handles clauses can bind to these fields, and assigning a new control to a
    ''' field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents rbCurve As System.Windows.Forms.RadioButton
    Friend WithEvents rbBiscuit As System.Windows.Forms.RadioButton
    Friend WithEvents rbPole As System.Windows.Forms.RadioButton
    Friend WithEvents txtFamilyName As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents cbUnderInclude As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents CmdAnalysis As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label_Red As System.Windows.Forms.Label
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim is a Private field of each form instance, and it starts at 0.
    ''' </summary>
    Dim i As Double
End Class
