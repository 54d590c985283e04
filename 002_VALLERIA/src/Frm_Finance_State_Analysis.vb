' Declares the designer half of a Windows Forms form: one tab control, two tab pages, three
' buttons, two group boxes and many labels and text boxes. Each control is held in a Friend
' WithEvents field, so other code in the partial class can attach event handlers with Handles
' clauses. Dispose first releases the components container, but only on explicit disposal, and
' then always calls the base Form's Dispose. A public Long field holds a numeric value that any
' code with a reference to the form can read or write.
Imports ADODB
Imports VALLERIA.Syn_Constant.CommonClass
Imports VALLERIA.Syn_Constant.SqlString
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Finance_State_Analysis
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if releasing the container throws,
        ' so the form's own teardown is never skipped.
        Try
            ' When disposing is False the call comes from finalization, and managed objects such
            ' as the container must not be touched. components stays Nothing if nothing was ever
            ' placed in it, and AndAlso stops the Dispose call in that case.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container releases every component registered in it along with the
                ' form.
                components.Dispose()
            End If
        Finally
            ' The base Form uses the disposing flag to release its window handle and child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' The container that owns the form's non-visual components, so that they are disposed together
    ''' with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared as a TabControl even though its name suggests a tab page. Changing the declared
    ''' type would break any code that uses it as a TabControl.
    ''' </summary>
    Friend WithEvents TabPageCashFlow As System.Windows.Forms.TabControl
    Friend WithEvents TabPageFinanaceInfo As System.Windows.Forms.TabPage
    Friend WithEvents CmdRefresh As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents gbFinanceInfo As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNum As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLivePresureProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDebtAssetsProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSaveRate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeFinancingProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPreparationCashProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNetValueIncreaseRate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNetAssetTotalAssetProportion As System.Windows.Forms.TextBox
    Friend WithEvents TabPageAssetDebtTable As System.Windows.Forms.TabPage
    Friend WithEvents gbAssetDebt As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAssetSum As System.Windows.Forms.TextBox
    Friend WithEvents txtFixedBookValueProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtFixedBookValue As System.Windows.Forms.TextBox
    Friend WithEvents txtPossessOweProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPossessOwe As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherSaveProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtOtherSave As System.Windows.Forms.TextBox
    Friend WithEvents txtFixedSaveProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFixedSave As System.Windows.Forms.TextBox
    Friend WithEvents txtLiveSaveProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLiveSave As System.Windows.Forms.TextBox
    Friend WithEvents txtCashProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCash As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtNetAsset As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtDebtSum As System.Windows.Forms.TextBox
    Friend WithEvents txtOweCashProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtOweCash As System.Windows.Forms.TextBox
    Friend WithEvents txtOweCreditCardProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtOweCreditCard As System.Windows.Forms.TextBox
    Friend WithEvents txtOweBankProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Public field with no property wrapper, so nothing checks the values written to it. It starts
    ''' at 0 until some code assigns it.
    ''' </summary>
    Public ProcessBarCurrValue As Long

End Class
