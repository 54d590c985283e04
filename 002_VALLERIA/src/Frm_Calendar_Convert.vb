' Designer-maintained half of a partial Windows Forms class. It declares the form's controls as
' WithEvents fields, so handlers can attach to them through Handles clauses, and it releases the
' designer's component container when the form is disposed. It also holds three Boolean flags and
' a state string; these are plain private fields rather than controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Calendar_Convert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' from finalization. It is Nothing when the designer created no non-control
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Despite its name, this field is typed as a TabControl, not a TabPage.
    ''' </summary>
    Friend WithEvents TabPage As System.Windows.Forms.TabControl

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it moves any Handles-bound
    ''' handlers to that control.
    ''' </summary>
    Friend WithEvents txtGanZiCalc As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNongli As System.Windows.Forms.TextBox
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtGanZi As System.Windows.Forms.TextBox
    Friend WithEvents CmdLiNian As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGanZi_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNongli_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGongli_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDay_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtMonth_1 As System.Windows.Forms.ComboBox
    Friend WithEvents nudYear_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtGanZi_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtGapDay As System.Windows.Forms.TextBox
    Friend WithEvents txtRealWeek As System.Windows.Forms.TextBox
    Friend WithEvents txtGapWeek As System.Windows.Forms.TextBox
    Friend WithEvents txtGapMonth As System.Windows.Forms.TextBox
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdToday As System.Windows.Forms.Button
    Friend WithEvents cmdNextDay As System.Windows.Forms.Button
    Friend WithEvents cmdPrevDay As System.Windows.Forms.Button
    Friend WithEvents cbIsRunYue As System.Windows.Forms.CheckBox
    Friend WithEvents lbDisp As System.Windows.Forms.Label
    Friend WithEvents lbDisp_1 As System.Windows.Forms.Label
    Friend WithEvents nudMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbBanZiShi As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These flags start False until assigned.
    ''' </summary>
    Private setTimeFlag As Boolean
    Private setNongliFlag As Boolean
    Private setGongliFlag As Boolean
    ''' <summary>
    ''' strState starts as Nothing, so calling a member on it before assignment throws.
    ''' </summary>
    Private strState As String

End Class
