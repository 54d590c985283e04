' Declares the controls of a record-editing form and the private fields that hold its edit state.
' The controls are a tab control with an edit page and a system page, text boxes for subject,
' subject id, amount, end date and remark, a start-date picker, month, quarter and year radio
' buttons, a family-member combo box, enable and warning check boxes, creator and modifier audit
' boxes, and save, reset and close buttons. Dispose releases the designer's component container
' and then hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Finance_Budget_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own controls and handle are still released.
        Try
            ' When disposing is False, as on the finalizer path, managed objects are left alone.
            ' The check against Nothing covers the case where no designer component needed a
            ' container.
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
    ''' WithEvents lets handlers attach to these controls through Handles clauses, and assigning a
    ''' new control to one of these fields moves those handlers to that control.
    ''' </summary>
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtFamilyMember As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents gbSelect As System.Windows.Forms.GroupBox
    Friend WithEvents rbMonth As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuarter As System.Windows.Forms.RadioButton
    Friend WithEvents rbYear As System.Windows.Forms.RadioButton
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents cbIsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cbWarning As System.Windows.Forms.CheckBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents CmdSubjectAdd As System.Windows.Forms.Button

    '执行状态
    Private M_ActionState As String
    'ID 接收
    Private M_ID As Object
    '开始处日期
    Private M_BeginDate As Double
    Private M_Flag As String

End Class
