' Designer-side partial class for a holiday edit window: it declares the form's controls and a set
' of public fields that other code can assign before the form is shown. Dispose releases the
' designer's component container and then hands off to the base form. The controls are declared
' WithEvents so that handlers in other parts of the class can attach to their events through
' Handles clauses.
Imports System.ComponentModel
Imports System.Security.Permissions
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched then; components stays Nothing when no designer component needed a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form releases its window handle and its child controls here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelPwd2 As System.Windows.Forms.Label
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
    Friend WithEvents LabelPwd As System.Windows.Forms.Label
    Friend WithEvents txtHolidayName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown controls hold a Decimal Value limited to their Minimum and Maximum, so reading
    ''' it into an Integer needs a conversion.
    ''' </summary>
    Friend WithEvents NumericUpDownDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHolidayDate As System.Windows.Forms.TextBox
    Friend WithEvents txtHolidayType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImportant As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value always holds a date, so this control cannot show an empty end date by
    ''' itself.
    ''' </summary>
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtHolidayCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbIncludeEDate As System.Windows.Forms.CheckBox
    Friend WithEvents cbIncludeSYear As System.Windows.Forms.CheckBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents txtOtherWeekday As System.Windows.Forms.ComboBox
    Friend WithEvents txtOtherNo As System.Windows.Forms.ComboBox
    Friend WithEvents txtOtherMonth As System.Windows.Forms.ComboBox
    Friend WithEvents CmdListen1 As System.Windows.Forms.Button
    Friend WithEvents CmdBrowser1 As System.Windows.Forms.Button
    Friend WithEvents txtBgSoundPath As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, this dialog only lets the user choose an existing file; nothing is opened
    ''' or read until code uses the returned path.
    ''' </summary>
    Friend WithEvents ofdBackup As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbRunMonth As System.Windows.Forms.CheckBox
    Friend WithEvents nudStartYear As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' This is a wrapper around an ActiveX control, so the matching COM component must be
    ''' registered on the machine or the form fails to load.
    ''' </summary>
    Friend WithEvents BackgroundSound As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudAdvanceDay As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Defaults to False until it is assigned.
    ''' </summary>
    Private m_NewRecord As Boolean      '指示要处理的记录行是添加还是编辑
    Private m_EndBeforeDateOld As String
    Private m_EndAfterNumOld As String
    Private m_EndAfterDateOld As String
    Public Holiday_Id As String
    ''' <summary>
    ''' Typed as Object, so it accepts any form, but members called on it bind late and a misspelt
    ''' name only fails at run time.
    ''' </summary>
    Public My_Parent_Form As Object
    ''' <summary>
    ''' These public fields start at 0, False or Nothing until a caller assigns them.
    ''' </summary>
    Public nupMonth As Integer
    Public nupDay As Integer
    Public strHolCategory As String
    Public isRunYue As Boolean
    Public strHolType As String
    Public strHolName As String
    Public holStartYear As Integer
    Public isIncludeSYear As Boolean


End Class
