' Declares the controls and state of a Windows Forms editing dialog. The dialog has tab pages for
' editing, for system fields (creator, modifier and their dates) and for voucher images. Dispose
' releases the components container first, then always hands off to the base Form disposal. Each
' control field is declared WithEvents, so methods in this class can attach to its events with
' Handles clauses. The trailing fields hold the parent form, the loading and edit flags, and the
' voucher paths.
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form cleanup still runs if disposing the container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed members are
            ' left alone. The components container can also be Nothing when no component was ever
            ' registered in it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base class disposes managed state only
            ' when this call did.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' This container owns the non-control components that are registered with it, and Dispose
    ''' above releases them together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelParentSubject As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the txt prefix, txtProject is a ComboBox, as are txtFamilyMember, txtUnit,
    ''' txtOccurSource and txtAccountNo. Code reading them must use ComboBox members such as Text or
    ''' SelectedItem, not TextBox-only members.
    ''' </summary>
    Friend WithEvents txtProject As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpIncomeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFamilyMember As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtOccurSource As System.Windows.Forms.ComboBox
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountNo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAccount As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Amt As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    ''' <summary>
    ''' btnNumber is a PictureBox, not a Button. Clicking it raises Click but not the
    ''' Button-specific behaviour such as acting as AcceptButton.
    ''' </summary>
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents CmdSubjectAdd As System.Windows.Forms.Button
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents TabPageVouchers As System.Windows.Forms.TabPage
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    ''' <summary>
    ''' OpenFileDialog is a component rather than a control, so it is not placed on the form's
    ''' surface.
    ''' </summary>
    Friend WithEvents ofdVoucher As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim is Private, so searchSubject is visible only inside this form.
    ''' </summary>
    Dim searchSubject As String

    ''' <summary>
    ''' 传递的父窗体
    ''' </summary>
    ''' <remarks></remarks>
    Public My_Parent_Form As Object
    ''' <summary>
    ''' 是否正在加载
    ''' </summary>
    ''' <remarks></remarks>
    Private blLoading As Boolean
    ''' <summary>
    ''' 是否编辑状态
    ''' </summary>
    ''' <remarks></remarks>
    Private PIsEditState As Integer

    ''' <summary>
    ''' This field is Public, unlike conFilePath below, so code outside the form can read or assign
    ''' it directly.
    ''' </summary>
    Public voucherRelativePath As String
    ''' <summary>
    ''' 当前的文件路径
    ''' </summary>
    ''' <remarks></remarks>
    Private conFilePath As String

End Class
