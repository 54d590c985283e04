' Declares the fields and disposal logic of a Windows Forms window whose controls make up a query
' panel, a data toolbar, two alternate result views and context menus. Every control field is
' Friend WithEvents, so other parts of the same partial class can attach handlers with Handles
' clauses, and code in the same assembly can reach the fields. The DesignerGenerated attribute
' marks the class as maintained by the Visual Studio forms designer. Dispose releases the
' components container before handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Generic designer names are kept as they stand; renaming any of these fields also requires
    ''' updating every Handles clause and designer reference that uses the old name.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Thirteen DataGridViewTextBoxColumn fields follow, each a plain text column; their order here
    ''' does not set their display order in any grid.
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
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitTitle As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Query inputs are grouped here: plain TextBoxes, ComboBoxes that also allow a choice from a
    ''' list, and paired controls for ranges.
    ''' </summary>
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyName As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Start and end DateTimePickers form a date range; cbDateInclude is a separate CheckBox whose
    ''' state code can read alongside them.
    ''' </summary>
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The amount range uses TextBoxes rather than numeric controls, so anything read from
    ''' txtStartAmt or txtEndAmt arrives as free text and must be parsed before numeric use.
    ''' </summary>
    Friend WithEvents txtEndAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStartAmt As System.Windows.Forms.TextBox
    Friend WithEvents cbUnderInclude As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProject As System.Windows.Forms.TextBox
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents txtOccurSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second context menu with select-all, copy, magnify, shrink and recovery items is declared
    ''' next to the copy-related entries.
    ''' </summary>
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LabelReturnInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' The ToolStripDropDownButton fields (DataToolAdd, DataToolViewWay) open menus, while the
    ''' ToolStripButton fields raise Click directly.
    ''' </summary>
    Friend WithEvents DataTool As System.Windows.Forms.ToolStrip
    Friend WithEvents DataToolAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DataToolAdd_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolAdd_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolMidify As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataToolInfoTip As System.Windows.Forms.ToolStripButton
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
    ''' <summary>
    ''' A RichTextBox and a DataGridView are both declared as result surfaces, matching the table
    ''' and text view entries declared above.
    ''' </summary>
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents tmtEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmtDelete As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A FolderBrowserDialog returns only a folder path through SelectedPath, not a file name.
    ''' </summary>
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose still runs if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched; components can also be Nothing if no component was ever
            ' added to a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form.Dispose releases the window handle and the child controls, so it must run last,
            ' after the container has been emptied.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
