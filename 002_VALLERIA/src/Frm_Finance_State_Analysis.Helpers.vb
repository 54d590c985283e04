''' <summary>
''' The names Frm_Finance_State_Analysis.Analysis.vb uses for the form's controls, objects and helpers; each
''' reads the control the designer lays out, or hands on to the program's own.
''' </summary>
Partial Public Class Frm_Finance_State_Analysis

#Region "The piece's names of the controls"
    ''' <summary>
    ''' Each read-only property returns one designer control or program object under another name,
    ''' so code written against the old names reaches the current controls without being changed.
    ''' The year list goes in txtYear (reached as cmbFTime) and the quarter list in txtQuarter
    ''' (cmbTTime), and the analysis reads both through their Text. The helpers at the end add no
    ''' logic of their own: they pass their arguments on to Format_Num, Common.Print and
    ''' Show_Calculator.
    ''' </summary>
    Private ReadOnly Property cmbFTime() As ComboBox
        Get
            Return txtYear
        End Get
    End Property

    Private ReadOnly Property cmbTTime() As ComboBox
        Get
            Return txtQuarter
        End Get
    End Property

    Private ReadOnly Property TabControl_State_Analysis() As TabControl
        Get
            ' The name says tab control, but the property returns TabPageCashFlow, and
            ' SelectTab(1) is called on whatever this returns.
            Return TabPageCashFlow
        End Get
    End Property

    Private ReadOnly Property DataGridView_Display() As DataGridView
        Get
            ' The cash-flow data is loaded into this grid, and the text view is then built from
            ' the same grid, so both views show one data source.
            Return DataView
        End Get
    End Property

    Private ReadOnly Property RichTextBox_Display() As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property txtLive_Presure_Proportion() As TextBox
        Get
            Return txtLivePresureProportion
        End Get
    End Property

    Private ReadOnly Property txtPreparation_Cash_Proportion() As TextBox
        Get
            Return txtPreparationCashProportion
        End Get
    End Property

    Private ReadOnly Property txtIncome_Financing_Proportion() As TextBox
        Get
            Return txtIncomeFinancingProportion
        End Get
    End Property

    Private ReadOnly Property txtSave_Rate() As TextBox
        Get
            Return txtSaveRate
        End Get
    End Property

    Private ReadOnly Property txtDebt_Assets_Proportion() As TextBox
        Get
            Return txtDebtAssetsProportion
        End Get
    End Property

    Private ReadOnly Property txtNet_Asset_Total_Asset_Proportion() As TextBox
        Get
            Return txtNetAssetTotalAssetProportion
        End Get
    End Property

    Private ReadOnly Property txtNet_Value_Increase_Rate() As TextBox
        Get
            Return txtNetValueIncreaseRate
        End Get
    End Property

    ''' <summary>
    ''' Every name ending in _p maps to a designer name ending in Proportion, and these boxes get
    ''' FormatPercent text rather than money text.
    ''' </summary>
    Private ReadOnly Property txtCash_p() As TextBox
        Get
            Return txtCashProportion
        End Get
    End Property

    Private ReadOnly Property txtLive_Save() As TextBox
        Get
            Return txtLiveSave
        End Get
    End Property

    Private ReadOnly Property txtLive_Save_p() As TextBox
        Get
            Return txtLiveSaveProportion
        End Get
    End Property

    Private ReadOnly Property txtFixed_Save() As TextBox
        Get
            Return txtFixedSave
        End Get
    End Property

    Private ReadOnly Property txtFixed_Save_p() As TextBox
        Get
            Return txtFixedSaveProportion
        End Get
    End Property

    Private ReadOnly Property txtOther_Save() As TextBox
        Get
            Return txtOtherSave
        End Get
    End Property

    Private ReadOnly Property txtOther_Save_p() As TextBox
        Get
            Return txtOtherSaveProportion
        End Get
    End Property

    Private ReadOnly Property txtPossess_Owe() As TextBox
        Get
            Return txtPossessOwe
        End Get
    End Property

    Private ReadOnly Property txtPossess_Owe_p() As TextBox
        Get
            Return txtPossessOweProportion
        End Get
    End Property

    Private ReadOnly Property txtFixed_Book_Value() As TextBox
        Get
            Return txtFixedBookValue
        End Get
    End Property

    Private ReadOnly Property txtFixed_Book_Value_p() As TextBox
        Get
            Return txtFixedBookValueProportion
        End Get
    End Property

    Private ReadOnly Property txtAsset_Sum() As TextBox
        Get
            Return txtAssetSum
        End Get
    End Property

    Private ReadOnly Property txtOwe_Bank() As TextBox
        Get
            Return txtOweBank
        End Get
    End Property

    Private ReadOnly Property txtOwe_Bank_p() As TextBox
        Get
            Return txtOweBankProportion
        End Get
    End Property

    Private ReadOnly Property txtOwe_Credit_Card() As TextBox
        Get
            Return txtOweCreditCard
        End Get
    End Property

    Private ReadOnly Property txtOwe_Credit_Card_p() As TextBox
        Get
            Return txtOweCreditCardProportion
        End Get
    End Property

    Private ReadOnly Property txtOwe_Cash() As TextBox
        Get
            Return txtOweCash
        End Get
    End Property

    Private ReadOnly Property txtOwe_Cash_p() As TextBox
        Get
            Return txtOweCashProportion
        End Get
    End Property

    Private ReadOnly Property txtDebt_Sum() As TextBox
        Get
            Return txtDebtSum
        End Get
    End Property

    Private ReadOnly Property txtNet_Asset() As TextBox
        Get
            Return txtNetAsset
        End Get
    End Property
#End Region

#Region "Objects and helpers"
    Private ReadOnly Property cls_Finance_State_Analysis() As clsFinanceStateAnalysis
        Get
            ' The object is read again on each call, and the analysis keeps it in one local
            ' variable for the whole run.
            Return FinanceStateAnalysis
        End Get
    End Property

    Private ReadOnly Property Display_Operation() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' The form the number keyboard opens over.
    Private ReadOnly Property BasicData_State_Analysis() As Form
        Get
            ' Because this returns the form itself, the number keyboard opens over this same form.
            Return Me
        End Get
    End Property

    Private Function Format_Money(ByVal Value As Object, ByVal Digits As Integer) As Object
        ' Digits is passed on unchanged, so a call with 2 gives Format_Num(Value, 2).
        Return Format_Num(Value, Digits)
    End Function

    ' The years to analyse: this year and the nine before it; empty analyses up to today.
    Private Sub Load_Year_ComboBox(ByVal cmb As ComboBox)
        ' Clearing first means a second load replaces the years instead of adding another ten
        ' after them.
        cmb.Items.Clear()
        ' The empty item comes first, so the list holds eleven items and index 0 means no year.
        cmb.Items.Add("")
        ' With Step -1 the loop runs from the current year down to the year nine before it, newest
        ' first. If Year(Today) is N, the items after the empty one are N, N-1, and so on down to
        ' N-9, which is ten years.
        For y As Integer = Year(Today) To Year(Today) - 9 Step -1
            ' CStr stores each year as a string, the same form the analysis reads back through
            ' Text.
            cmb.Items.Add(CStr(y))
        Next
    End Sub

    Private Sub NewTable4(ByVal rtb As RichTextBox)
        ' Clear removes all of the report text, and nothing is rebuilt until the text view is
        ' shown again.
        rtb.Clear()
    End Sub

    Private Sub PrintTable4(ByVal rtb As RichTextBox)
        ' Both print and print preview call Common.Print, so the two actions behave the same way.
        Common.Print(rtb)
    End Sub

    Private Sub PrintView(ByVal rtb As RichTextBox)
        Common.Print(rtb)
    End Sub

    Private Sub whether_num_yards_2(ByVal frm As Form, ByVal ctrl As Control, ByVal Text As String, ByVal Flag As Boolean)
        ' Only the form and the clicked control are passed to Show_Calculator, so the keyboard is
        ' tied to that control.
        Show_Calculator(frm, ctrl)
    End Sub
#End Region

End Class
