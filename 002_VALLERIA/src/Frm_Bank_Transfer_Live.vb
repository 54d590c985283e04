' Holds the designer-generated half of a Windows Forms form: one field per control, plus the
' container used to clean up components. Each control field is declared WithEvents, so any method
' in the class that names it in a Handles clause is wired to that control's events when the field
' is assigned. Dispose releases the components container before handing off to the base Form. The
' class also keeps one private string field.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Bank_Transfer_Live
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form disposal still runs even if disposing the
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only if the container was ever created; when it is Nothing there is nothing to
            ' clean up.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on, so the base Form releases its own handle and child controls
            ' after the container has been handled.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are Friend, any code in the same assembly can reach the controls, not
    ''' only this form.
    ''' </summary>
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtCardType As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpValidDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents txtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCountDown As System.Windows.Forms.TextBox
    Friend WithEvents txtPrincipalAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtYearRate As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInterestTax As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealFV As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrProfitRateInPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrProfitRateInFV As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentFV As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentInterest As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the other txt-prefixed fields, this one is a ComboBox, so code that reads or fills it
    ''' must use combo members such as Items rather than treat it as a TextBox.
    ''' </summary>
    Friend WithEvents txtCardNoLive As System.Windows.Forms.ComboBox
    Friend WithEvents txtInterestTaxLive As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealFVLive As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrRealInterestLive As System.Windows.Forms.TextBox
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents txtPmtAmt As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TableLayoutPanel arranges its child controls in a grid, so moving a control to another
    ''' cell changes the layout but not the behaviour.
    ''' </summary>
    Friend WithEvents TableLine1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentInterestLive As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentFVLive As System.Windows.Forms.TextBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCoinType As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSaveType As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSavePeriod As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link text is clicked, on top of ordinary label
    ''' behaviour.
    ''' </summary>
    Friend WithEvents LinkLabel_Amt As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLossOfInterest As System.Windows.Forms.TextBox

#Region " 交易信息 "

    ''' <summary>
    ''' This field is Private and not WithEvents, so only this class can see it and it has no event
    ''' wiring; it stays Nothing until something assigns it.
    ''' </summary>
    Private m_Info As String

#End Region

End Class
