' Designer half of a Windows Forms edit form for a fixed-asset record. It declares the controls: a
' tab control with edit, system and voucher pages, text and combo boxes for the asset fields, date
' pickers, action buttons, and a picture box with a file dialog for a voucher image. It also holds
' a few string fields and a parent-form reference. Dispose releases the component container before
' handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' Components are released only on explicit disposal, not when called from a finalizer.
            ' The Nothing check avoids a NullReferenceException when the container was never
            ' assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on lets the Form base release its own window handle and child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the other half of the partial class attach handlers with Handles clauses.
    ''' Friend keeps these controls reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtFixedName As System.Windows.Forms.TextBox
    Friend WithEvents txtSalvageRate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the txt prefix this is a ComboBox, as are txtFixedAcquireWay, txtFixedPeople and
    ''' txtFixedScrapWay, so their values come from Text or the selected item.
    ''' </summary>
    Friend WithEvents txtFixedCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents txtFixedSituation As System.Windows.Forms.TextBox
    Friend WithEvents txtAccumulateDepreciation As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSalvageValue As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtUsePeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFixedPlace As System.Windows.Forms.TextBox
    Friend WithEvents txtFixedTypeModel As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDepreciationEndDate As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtUsedMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtFixedAcquireWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtpFixedAcquiredDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFixedPeople As System.Windows.Forms.ComboBox
    Friend WithEvents txtFixedScrapWay As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFixedScrapDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBookValue As System.Windows.Forms.TextBox
    Friend WithEvents cbIncludeScrap As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its name this is a PictureBox, not a Button, so it exposes Click but not button
    ''' behaviour such as AcceptButton.
    ''' </summary>
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button
    Friend WithEvents CmdFixedCategoryAdd As System.Windows.Forms.Button
    Friend WithEvents TabPageVouchers As System.Windows.Forms.TabPage
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    Friend WithEvents ofdVoucher As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

    Private Podcasts As String
    Private mainSoft As String
    ''' <summary>
    ''' Typed as Object, so any member called through it is late-bound and resolved only at run
    ''' time. A misspelt member fails when executed rather than at compile time.
    ''' </summary>
    Public My_Parent_Form As Object 'Form
    ''' <summary>
    ''' Public, so code outside the form can set or read it directly.
    ''' </summary>
    Public voucherRelativePath As String
    Private myeditFlag As String
End Class
