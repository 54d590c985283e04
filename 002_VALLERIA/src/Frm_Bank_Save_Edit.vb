' Declares the designer half of a Windows Forms form: a tab control with edit, finance, system and
' voucher pages, the buttons, text boxes, combo boxes, date pickers, spinners and picture boxes on
' those pages, and a file dialog. The Dispose override frees the designer's component container
' before the base form cleans itself up. The fields after the controls hold state that lives as
' long as the form instance: a record code, a caller object, flags, two Double values, an index
' and voucher path strings. Option Explicit On makes every variable in this file need a
' declaration.
Option Explicit On
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws, so the form's own resources are freed either way.
        Try
            ' disposing is True only on an explicit Dispose call, not during finalization, so
            ' managed components are touched only then. components stays Nothing when the form has
            ' no non-visual components, and the check avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base Form disposal runs last, after the container, and always with the same
            ' disposing flag.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses. Assigning a new
    ''' object to one of these fields detaches the handlers from the old object and attaches them to
    ''' the new one.
    ''' </summary>
    Friend WithEvents CmdTranferLiveSave As System.Windows.Forms.Button
    Friend WithEvents txtPmtAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents cmdForeignCurrencyToRMB As System.Windows.Forms.Button
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents TabPageFinance As System.Windows.Forms.TabPage
    Friend WithEvents txtInterestTax1 As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestTax As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealFV1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealInterest1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealFV As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrProfitRateInPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalProfitRateInPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalProfitRateInFV As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalFV As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrProfitRateInFV As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentFV As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentInterest As System.Windows.Forms.TextBox
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so code that reads it as an Integer or Double needs a
    ''' conversion.
    ''' </summary>
    Friend WithEvents nudRepaymentDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudBillDay As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' DateTimePicker.Value is a DateTime that always holds a date, even when the user has not
    ''' picked one.
    ''' </summary>
    Friend WithEvents dtpExpireDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCredit2 As System.Windows.Forms.Label
    Friend WithEvents lblCredit3 As System.Windows.Forms.Label
    Friend WithEvents lblCredit4 As System.Windows.Forms.Label
    Friend WithEvents txtLimitBank As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtCurrent As System.Windows.Forms.TextBox
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtCardType As System.Windows.Forms.TextBox
    Friend WithEvents txtTransferSaveIlluminate As System.Windows.Forms.TextBox
    Friend WithEvents txtCountDown As System.Windows.Forms.TextBox
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents txtPrincipalAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtYearRate As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCredit5 As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents lblCredit1 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a PictureBox despite its btn prefix, so it raises Click but has no button behaviour
    ''' such as AcceptButton or keyboard activation.
    ''' </summary>
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Several controls with a txt prefix, this one included, are ComboBoxes and not TextBoxes.
    ''' Their Text and SelectedItem can differ when the list allows free typing.
    ''' </summary>
    Friend WithEvents txtAutoTransferSavePeriod As System.Windows.Forms.ComboBox
    Friend WithEvents lblAutoTransferSave As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Amt As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAccountNo_1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAccount As System.Windows.Forms.Label
    Friend WithEvents txtSavePeriod As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTransferSaveIlluminate As System.Windows.Forms.Label
    Friend WithEvents cbIsAutoTransferSave As System.Windows.Forms.CheckBox
    Friend WithEvents txtSaveType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCoinType As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrincipal As System.Windows.Forms.Label
    Friend WithEvents dtpValidDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCardNo As System.Windows.Forms.ComboBox
    Friend WithEvents cbIsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents btnNumber1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDay1 As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents CmdCardAdd As System.Windows.Forms.Button
    Friend WithEvents TabPageVouchers As System.Windows.Forms.TabPage
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' OpenFileDialog is a component rather than a control and is not drawn on the form.
    ''' </summary>
    Friend WithEvents ofdVoucher As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button


    ''' <summary>
    ''' A class-level Dim is Private. The string starts as Nothing until it is assigned.
    ''' </summary>
    Dim m_CurrentRecordCode As String

    ''' <summary>
    ''' Declared As Object, so any member call on it is late-bound and compiles only while Option
    ''' Strict is Off.
    ''' </summary>
    Private m_CallerObject As Object

    ''' <summary>
    ''' The field has no As clause, so it is typed Object. Because it is Public, code outside the
    ''' form can set it.
    ''' </summary>
    Public My_Parent_Form

    ''' <summary>
    ''' Boolean fields start as False when the form is constructed.
    ''' </summary>
    Private m_IsChanged As Boolean

    ''' <summary>
    ''' Both Doubles start at 0 until code assigns them.
    ''' </summary>
    Private m_dCurrentNum As Double
    Private m_dBackup_Num As Double

    Private IsReset As Boolean

    ''' <summary>
    ''' Public, so a caller can set it after constructing the form and before showing it.
    ''' </summary>
    Public isOpenedFromMainMgr As Boolean
    Private isLoadingVoucher As Boolean
    ''' <summary>
    ''' Starts at 0, which is also the first valid position in a zero-based list.
    ''' </summary>
    Private m_currentIndex As Integer
    ''' <summary>
    ''' Both path strings start as Nothing, which is not an empty string.
    ''' </summary>
    Private m_oldVoucherFilePath As String
    Public voucherRelativePath As String


End Class
