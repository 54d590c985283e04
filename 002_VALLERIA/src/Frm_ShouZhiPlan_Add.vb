' Declares the designer-side half of a Windows Forms entry form: a Dispose override that releases
' the designer component container, the WithEvents control fields for the form's inputs, and four
' form-level state fields. The inputs cover a name, start and end dates, a frequency, a custom day
' count, an account, a source, an amount with unit and totals, a member, a project and a subject.
' Because the fields are WithEvents, any handler bound with a Handles clause follows whichever
' control instance is assigned to the field.
Imports System.Text.RegularExpressions '用于正则判断
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ShouZhiPlan_Add
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form disposal still runs even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True), since
            ' finalization must not touch other managed objects; it may also be Nothing if no
            ' component was ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form.Dispose releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblSeparatorTop As Label
    Friend WithEvents lblSeparatorBottom As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOccurFreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtPlanName As System.Windows.Forms.TextBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudCustomDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbDay As System.Windows.Forms.Label
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox, not a Button, so it raises only picture/control events and has no default
    ''' accept behaviour.
    ''' </summary>
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents txtAccountNo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAccount As System.Windows.Forms.Label
    Friend WithEvents txtOccurSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyMember As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtProject As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents LabelParentSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_Amt As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents CmdSubjectAdd As System.Windows.Forms.Button
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Dim at class scope makes a Private field; it starts False until code sets it.
    ''' </summary>
    Dim b_TextChanged As Boolean        '用于表示Amt是否改变过
    Dim b_UnitLeave As Boolean          '用于标记物品单位该控件是否已经离开焦点，没有离开，不能更新
    ''' <summary>
    ''' Starts at 0, so any check against it sees the unset state on first use.
    ''' </summary>
    Dim i_handlePropertyChanged As Integer  '控制执行一次的那个标记位
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Dim s_getPinyin As String
End Class
