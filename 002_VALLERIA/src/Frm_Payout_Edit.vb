' Declares the designer-side half of an edit form: the Dispose override, the WithEvents fields for
' its controls, and a few private state fields. The controls fall on three tab pages, with text
' boxes, combo boxes, a date picker, picture boxes, buttons, a check box and an open-file dialog.
' Event handlers in the other half of the class can bind to these fields through Handles clauses.
Imports ADODB
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched. components stays Nothing if the designer created no
            ' non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form Dispose releases the window handle and disposes the child controls in
            ' its Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Form 设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these fields, and assigning a new object to a
    ''' field moves those handlers onto the new object.
    ''' </summary>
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
    ''' <summary>
    ''' Several fields named with a txt prefix are ComboBox controls, not TextBox controls, so their
    ''' text is read through ComboBox members.
    ''' </summary>
    Friend WithEvents txtProject As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpPayoutDate As System.Windows.Forms.DateTimePicker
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
    Friend WithEvents LinkLabel_Amt As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAccountNo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAccount As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
    Friend WithEvents CmdSubjectAdd As System.Windows.Forms.Button
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents TabPageVouchers As System.Windows.Forms.TabPage
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The dialog is a component rather than a control, so it is not in Controls. It is disposed
    ''' only if it was added to components.
    ''' </summary>
    Friend WithEvents ofdVoucher As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim is Private, and the String starts as Nothing.
    ''' </summary>
    Dim ActionTitle As String

    ''' <summary>
    ''' These Booleans start as False until code in the class sets them.
    ''' </summary>
    Private IsContinueAdd As Boolean
    Private IsLoad As Boolean
    ''' <summary>
    ''' This field starts at 0 until it is assigned.
    ''' </summary>
    Private oldSubjectWidth As Integer
    ''图片相对路径
    Public voucherRelativePath As String
    Private m_saveImagePath As String


End Class
