' Declares one part of a Windows Forms edit dialog: its disposal logic, the controls it holds, and
' a few fields that other parts of the class share. The controls include three tab pages and text,
' combo-box, date-picker and check-box inputs for card, bank, holder and validity details. Further
' controls hold creator, modifier and date fields, plus a file path box, picture box and open-file
' dialog for a voucher image. The rest of the class reads and writes these fields and handles
' their events, so this part only supplies them. The public fields can be set by a caller before
' the form is shown.
Imports System.Data.OleDb
Imports Common.FormHelper
Imports Common.VALLERIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs, releasing the form's window handle,
        ' even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), never
            ' from finalization, and it can be Nothing when no component was added to it.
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
    ''' WithEvents lets handlers elsewhere in the class attach through Handles clauses; assigning a
    ''' different control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelParentSubject As System.Windows.Forms.Label
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents cbIsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtCardType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpValidDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtClientPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherInfo As System.Windows.Forms.TextBox
    Friend WithEvents txtCardPerson As System.Windows.Forms.ComboBox
    Friend WithEvents txtBankPhone As System.Windows.Forms.TextBox
    Friend WithEvents CmdCardCancel As System.Windows.Forms.Button
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents TabPageVouchers As System.Windows.Forms.TabPage
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This is a component rather than a child control, so it takes no space on any tab page and
    ''' appears only when shown as a modal dialog.
    ''' </summary>
    Friend WithEvents ofdVoucher As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

    Private _credentialUniformCode As String

    '是否由管理窗口打开的，区分由自己直接输入打开的
    Public isOpenedFromMainMgr As Boolean

#Region "添加、修改时图片上传的属性"
    ''''' <summary>
    ''''' 相对路径
    ''''' </summary>
    ''''' <remarks></remarks>
    Public voucherRelativePath As String

    ''''' <summary>
    ''''' 绝对物理路径
    ''''' </summary>
    ''''' <remarks></remarks>
    Private intialImagePath As String

#End Region

End Class
