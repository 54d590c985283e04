' Declares the controls and editing state of a Windows Forms note window: a tree view and a date
' combo box beside a rich text editor and a data grid, with buttons, toolbars and context menus
' for saving, deleting, querying, formatting, printing and managing file paths. Each control sits
' in a WithEvents field, so handlers elsewhere in the partial class can bind to its events with
' Handles clauses. The private fields keep state between those handlers, such as the edit
' position, input timing and overdue-note coloring. Dispose releases the designer's component
' container before the base form's own cleanup runs.
Imports System.Drawing.Printing
Imports ADODB
Imports System.ComponentModel
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, where disposing is True.
            ' It is skipped if the designer never created one and the field is still Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last, so the base form's cleanup follows the container's.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The context menu strips group their items, and the items' Click events are reachable here
    ''' because every item is WithEvents.
    ''' </summary>
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFontColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmPrintView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmPageSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmPint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdQuery As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents myFontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents myColorDlg As System.Windows.Forms.ColorDialog
    Friend WithEvents myPrintDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents myPrintPreDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TreeViewNote As System.Windows.Forms.TreeView
    Friend WithEvents txtNoteDate As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents CmdRefresh As System.Windows.Forms.Button
    Friend WithEvents ContextMenuTree As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mAllExpand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mAllShouSuo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mySaveFile As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets a Handles clause in this class receive the print document's PrintPage and
    ''' related events.
    ''' </summary>
    Friend WithEvents myPrintDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents myPageSetupDlg As System.Windows.Forms.PageSetupDialog
    Friend WithEvents cmdNewNote As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents ContextMenuOperate As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tmtEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmtDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmtNewNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents MenuFormat As System.Windows.Forms.ToolStrip
    Friend WithEvents mSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents mFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents mFontColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents mBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbTime As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed from the rtbPrint library rather than as a standard TextBox, so its members and
    ''' printing behavior come from that assembly.
    ''' </summary>
    Friend WithEvents txtNoteInfo As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents cmMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mMagnify As System.Windows.Forms.ToolStripButton
    Friend WithEvents mShrink As System.Windows.Forms.ToolStripButton
    Friend WithEvents mRecover As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Two folder browser dialogs are kept separately, so each can remember its own last selected
    ''' path.
    ''' </summary>
    Friend WithEvents fbdBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmFilePathMgr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmImportFilePath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFilePathSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFilePathQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdOutFile As System.Windows.Forms.Button
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmDeleteFilePath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mBackColor As System.Windows.Forms.ToolStripButton

#Region "变量定义"

   ''' <summary>
   ''' Declared As Object, so any value can be stored here, and members used on it are resolved only
   ''' at run time.
   ''' </summary>
   Dim mTmiLevel As Object '节点层次
   ''' <summary>
   ''' Also held As Object, so code reading it must cast or late-bind before using it as a tree
   ''' node.
   ''' </summary>
   Dim mTreeNodea As Object '左边打开的节点
   ''' <summary>
   ''' Used as a character index into the editor text, so it should stay within zero and the text
   ''' length.
   ''' </summary>
   Private iRichNoteDateTextIndex As Integer '标记文本编辑的起止位置
   Private iSecondInterval As Integer '标记输入间隔
   ''' <summary>
   ''' Public, so code outside this form can read and set these two coordinates; both start at zero.
   ''' </summary>
   Public frmNoteFindPos_left As Integer
   Public frmNoteFindPos_top As Integer
   ''' <summary>
   ''' Boolean flags start as False, so no change is assumed until a handler sets them.
   ''' </summary>
   Private bNoDateChanged As Boolean '标记时间是否已经更改
   Private iNoteChangeColorSecond As Integer '记事过期计数器
   Private bNoteDateSelChange As Boolean '标记是否选择了创建日期
   Private bNoteIsMemoOverDue As Boolean '标记是否是过期记事
   ''' <summary>
   ''' Starts as Color.Empty until a handler assigns a real color, so code should not apply it
   ''' before then.
   ''' </summary>
   Private clrNoteOverDueFontColor As Color '将要设置为过期记事的字体颜色

#End Region

End Class
