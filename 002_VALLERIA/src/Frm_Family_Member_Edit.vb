' Designer-generated half of a partial Windows Forms class for a tabbed editing form: it declares
' the form's controls as WithEvents fields, a few private and public state fields, and the Dispose
' override. Because the fields are WithEvents, any procedure in the class declared with a Handles
' clause for one of them is attached to whatever control the field currently holds. Every field
' starts as Nothing until assigned. Disposal first releases the components container and then
' always hands off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' When a new object is assigned to a WithEvents field such as this one, Visual Basic detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one, so replacing a
    ''' control keeps its event wiring.
    ''' </summary>
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageShengChen As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelParentSubject As System.Windows.Forms.Label
    Friend WithEvents txtMemberName As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaxValue As System.Windows.Forms.Label
    Friend WithEvents txtNongLi As System.Windows.Forms.TextBox
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtCentifateNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtMemberRelation As System.Windows.Forms.TextBox
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents cbIsEnabled As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Despite its prefix this field is a ComboBox, so code reading it works with Text or
    ''' SelectedItem rather than a plain text box.
    ''' </summary>
    Friend WithEvents txtGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGongLi As System.Windows.Forms.TextBox
    Friend WithEvents TabPageImpInfo As System.Windows.Forms.TabPage
    Friend WithEvents cbIsNongli As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSC1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSC7 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSC6 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSC3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSC2 As System.Windows.Forms.TextBox
    Friend WithEvents cbIsRunYue As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents lblPWD As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents lblPWD1 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPwd As System.Windows.Forms.TextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdLook As System.Windows.Forms.Button
    Friend WithEvents lblLook As System.Windows.Forms.Label
    Friend WithEvents txtLookPwd As System.Windows.Forms.TextBox
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' A ToolTip is a component rather than a control, so it shows tips for other controls without
    ''' taking space on the form itself.
    ''' </summary>
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddHoliday As System.Windows.Forms.Button

    Friend WithEvents TabPagePhotos As System.Windows.Forms.TabPage
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picVoucher As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The OpenFileDialog is also a non-visual component; it appears only when shown and is not
    ''' laid out on any tab page.
    ''' </summary>
    Friend WithEvents ofdPhoto As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbVoucherContinueAdd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

    Private Subject_Id As String      'TAG 考点ID
    Private Syllabus_Id As String   '科目ID
    ''' <summary>
    ''' Typed as Object, so calls made through this reference are late-bound and a wrong member name
    ''' fails only at run time, not at compile time.
    ''' </summary>
    Public My_Parent_Form As Object '本窗体的父版面

    ''' <summary>
    ''' Both flags are declared without initializers and so begin as False for each new form
    ''' instance.
    ''' </summary>
    Private flagSystem As Boolean
    Private flagMyHoliday As Boolean

    ''' <summary>
    ''' Public fields, so the code that creates the form can set them before showing it;
    ''' voucherRelativePath begins as Nothing, not an empty string.
    ''' </summary>
    Public isOpenedFromMainMgr As Boolean
    Public voucherRelativePath As String

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is disposed only for an explicit Dispose (disposing True)
            ' and only if it was ever assigned; on a finalizer call other managed objects may
            ' already be gone and are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form still releases its window handle and child
            ' controls even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
