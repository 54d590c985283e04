' Designer-side half of a Windows Forms partial class that declares the form's controls and a few
' private state fields, and releases its component container on dispose. The controls sit under a
' TabControl with edit, system and vouchers pages, and include combo boxes, text boxes, buttons,
' picture boxes, a link label, a check box and an OpenFileDialog. Dispose frees the designer
' container first and then hands off to the base Form, so both steps run in that order on every
' call.
Imports System.Data.OleDb
Imports ADODB
Imports JRO
Imports System.Data.SqlClient
Imports System.Management
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form's dispose run even when disposing the container
        ' throws, so the form's own resources are still released.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone. The container is also skipped when it was never created and is still
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Receives the same disposing flag so the base class can pick the matching cleanup
            ' path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach to these controls with
    ''' Handles clauses. Reassigning one of these fields moves the attached handlers to the new
    ''' control.
    ''' </summary>
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpOperateDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPrincipalAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAccountNo As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCoinType As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentFV As System.Windows.Forms.TextBox
    Friend WithEvents txtOperateType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUseType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The controls suffixed 1 repeat the control types of the unsuffixed account, coin, card,
    ''' person, balance and principal controls. Changing the type of one side does not change the
    ''' other.
    ''' </summary>
    Friend WithEvents txtAccountNo1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtCoinType1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCardNo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPerson1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentFV1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrincipalAmt1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOperatePerson As System.Windows.Forms.ComboBox
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelOut As System.Windows.Forms.Label
    Friend WithEvents txtOutAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelOut1 As System.Windows.Forms.Label
    Friend WithEvents txtOutAccountName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtUseIlluminate As System.Windows.Forms.TextBox
    Friend WithEvents LabelOut2 As System.Windows.Forms.Label
    Friend WithEvents txtOutBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LabelOut_3 As System.Windows.Forms.Label
    Friend WithEvents LabelOut_2 As System.Windows.Forms.Label
    Friend WithEvents LabelOut_1 As System.Windows.Forms.Label
    Friend WithEvents LabelTransfer As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_TotalAmt As System.Windows.Forms.LinkLabel
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents CmdBankSaveAdd As System.Windows.Forms.Button
    Friend WithEvents TabPageVouchers As System.Windows.Forms.TabPage
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Only the dialog object is declared here. Nothing in this part shows it, or any vouchers-page
    ''' control, being read.
    ''' </summary>
    Friend WithEvents ofdVoucher As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

#Region " 入口參數 "

    '当前档案编号
    Private tmpID As String
    '当前档案总金额
    Private tmpTotalAmt As Double

    '【必填】是否可保存关闭 【为他人】
    Public My_Parent_Form As Object

    ''' <summary>
    ''' A Boolean field starts as False, so this flag stays off until something explicitly sets it.
    ''' </summary>
    Private mflgIsCanSaveClose As Boolean

#End Region

 
    ''' <summary>
    ''' 凭证的相对路径
    ''' </summary>
    ''' <remarks></remarks>
    Public voucherRelativePath As String

    ''' <summary>
    ''' Starts as Nothing until assigned. Code reading it must allow for that, unlike the public
    ''' voucherRelativePath, which outside code can set.
    ''' </summary>
    Private tmpVoucherFilePath As String

End Class
