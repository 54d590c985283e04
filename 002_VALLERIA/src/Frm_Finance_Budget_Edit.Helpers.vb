''' <summary>
''' The names the pieces of Frm_Finance_Budget_Edit use for its controls, values and helpers; each
''' reads the control the designer lays out, or the value another piece keeps.
''' </summary>
Partial Public Class Frm_Finance_Budget_Edit

    ' The form that opened this one (the budget manager).
    Public MyParentForm As Form

    ''' <summary>
    ''' The id of the budget to modify; empty to add one.
    ''' </summary>
    Public Property BudgetId() As String
        Get
            ' BudgetId and type_id_f both read m_Code, so setting BudgetId here also changes the
            ' id that type_id_f returns to the saving code.
            Return m_Code
        End Get
        Set(ByVal value As String)
            m_Code = value
        End Set
    End Property

    ' The id, the amount and the member name of the budget being modified, as LookData keeps them.
    Private ReadOnly Property type_id_f() As String
        Get
            Return m_Code
        End Get
    End Property

    ''' <summary>
    ''' period_value_f only reads m_Money; nothing in this class changes that field.
    ''' </summary>
    Private ReadOnly Property period_value_f() As Double
        Get
            Return m_Money
        End Get
    End Property

    Private ReadOnly Property budget_mode_f() As String
        Get
            Return m_AuditStatusID
        End Get
    End Property

#Region "The pieces' names of the controls"
    ''' <summary>
    ''' TabControl1 and tab_main are two names for the same tab control, tp_预算方案.
    ''' </summary>
    Private ReadOnly Property TabControl1() As TabControl
        Get
            Return tp_预算方案
        End Get
    End Property

    Private ReadOnly Property tab_main() As TabControl
        Get
            Return tp_预算方案
        End Get
    End Property

    ''' <summary>
    ''' Txt_Subject, txt_item_name and txtParentName all return txt_Field1, so a write through any
    ''' one of them shows under the other two.
    ''' </summary>
    Private ReadOnly Property Txt_Subject() As TextBox
        Get
            Return txt_Field1
        End Get
    End Property

    Private ReadOnly Property txt_item_name() As TextBox
        Get
            Return txt_Field1
        End Get
    End Property

    Private ReadOnly Property txtParentName() As TextBox
        Get
            Return txt_Field1
        End Get
    End Property

    ''' <summary>
    ''' Txt_Code, txt_item_code and txtParentCode are all txt_Hidden; its Leave event runs the
    ''' parent lookup that loads and locks the date and period.
    ''' </summary>
    Private ReadOnly Property Txt_Code() As TextBox
        Get
            Return txt_Hidden
        End Get
    End Property

    Private ReadOnly Property txt_item_code() As TextBox
        Get
            Return txt_Hidden
        End Get
    End Property

    Private ReadOnly Property txtParentCode() As TextBox
        Get
            Return txt_Hidden
        End Get
    End Property

    Private ReadOnly Property Btn_SelectSubject() As Button
        Get
            Return btn_Select1
        End Get
    End Property

    Private ReadOnly Property RadioStatus0() As RadioButton
        Get
            Return rdo_本段
        End Get
    End Property

    ''' <summary>
    ''' The numbering does not follow the buttons: RadioStatus2 is rdo_网内, the same control as
    ''' rdoPeriod2, while RadioStatus1 is rdo_网外, the same control as rdoPeriod3.
    ''' </summary>
    Private ReadOnly Property RadioStatus2() As RadioButton
        Get
            Return rdo_网内
        End Get
    End Property

    Private ReadOnly Property RadioStatus1() As RadioButton
        Get
            Return rdo_网外
        End Get
    End Property

    ''' <summary>
    ''' rdo_budget_type_1 to _3 map in order to the same three buttons as rdoPeriod1 to rdoPeriod3.
    ''' </summary>
    Private ReadOnly Property rdo_budget_type_1() As RadioButton
        Get
            Return rdo_本段
        End Get
    End Property

    Private ReadOnly Property rdo_budget_type_2() As RadioButton
        Get
            Return rdo_网内
        End Get
    End Property

    Private ReadOnly Property rdo_budget_type_3() As RadioButton
        Get
            Return rdo_网外
        End Get
    End Property

    Private ReadOnly Property rdoPeriod1() As RadioButton
        Get
            Return rdo_本段
        End Get
    End Property

    Private ReadOnly Property rdoPeriod2() As RadioButton
        Get
            Return rdo_网内
        End Get
    End Property

    Private ReadOnly Property rdoPeriod3() As RadioButton
        Get
            Return rdo_网外
        End Get
    End Property

    ''' <summary>
    ''' Dtp_BgDate and dtp_start_date are both dtp_时间; its ValueChanged event reruns Refresh_Period.
    ''' </summary>
    Private ReadOnly Property Dtp_BgDate() As DateTimePicker
        Get
            Return dtp_时间
        End Get
    End Property

    Private ReadOnly Property dtp_start_date() As DateTimePicker
        Get
            Return dtp_时间
        End Get
    End Property

    ''' <summary>
    ''' Refresh_Period writes the computed end date into this box.
    ''' </summary>
    Private ReadOnly Property txt_end_date() As TextBox
        Get
            Return txt_申请
        End Get
    End Property

    ''' <summary>
    ''' Txt_BgMoney, txt_start_value and txtAmount are one box, txt_预算编号; its Leave event
    ''' range-checks and formats the amount, and its TextChanged event updates the tip label.
    ''' </summary>
    Private ReadOnly Property Txt_BgMoney() As TextBox
        Get
            Return txt_预算编号
        End Get
    End Property

    Private ReadOnly Property txt_start_value() As TextBox
        Get
            Return txt_预算编号
        End Get
    End Property

    Private ReadOnly Property txtAmount() As TextBox
        Get
            Return txt_预算编号
        End Get
    End Property

    Private ReadOnly Property lblAmountTip() As Label
        Get
            Return lbl_Hint
        End Get
    End Property

    ''' <summary>
    ''' Txt_Bzr and cbo_member_id are both cbo_科室名称, the combo box that LoadLists fills.
    ''' </summary>
    Private ReadOnly Property Txt_Bzr() As ComboBox
        Get
            Return cbo_科室名称
        End Get
    End Property

    Private ReadOnly Property cbo_member_id() As ComboBox
        Get
            Return cbo_科室名称
        End Get
    End Property

    Private ReadOnly Property Txt_BgYear() As TextBox
        Get
            Return txt_Remark
        End Get
    End Property

    Private ReadOnly Property txt_warn_value() As TextBox
        Get
            Return txt_Remark
        End Get
    End Property

    ''' <summary>
    ''' CheckValid and cbo_is_refresh_item_start_amt share cbx_Option1, and CheckZf and
    ''' chk_is_enabled share cbx_Option2.
    ''' </summary>
    Private ReadOnly Property CheckValid() As CheckBox
        Get
            Return cbx_Option1
        End Get
    End Property

    Private ReadOnly Property cbo_is_refresh_item_start_amt() As CheckBox
        Get
            Return cbx_Option1
        End Get
    End Property

    Private ReadOnly Property CheckZf() As CheckBox
        Get
            Return cbx_Option2
        End Get
    End Property

    Private ReadOnly Property chk_is_enabled() As CheckBox
        Get
            Return cbx_Option2
        End Get
    End Property

    Private ReadOnly Property Txt_BgBm() As TextBox
        Get
            Return txt_申请人
        End Get
    End Property

    Private ReadOnly Property txt_BgDesc() As TextBox
        Get
            Return txt_Item1
        End Get
    End Property

    Private ReadOnly Property Txt_Memo() As TextBox
        Get
            Return txt_Item2
        End Get
    End Property

    ''' <summary>
    ''' btn_采集 is one of the two buttons wired to btnSave_Click, and btn_放弃 runs btnExit_Click,
    ''' which asks first and then closes the form.
    ''' </summary>
    Private ReadOnly Property Btn_save() As Button
        Get
            Return btn_采集
        End Get
    End Property

    Private ReadOnly Property btn_Cancel() As Button
        Get
            Return btn_放弃
        End Get
    End Property
#End Region

#Region "Objects, texts and helpers"
    ''' <summary>
    ''' The parent lookup reads the current parent's date and period from this object only after
    ''' Set_Parent_bugdet_In_Curr has returned True.
    ''' </summary>
    Private ReadOnly Property g_Budget_Info() As clsBudgetInfo
        Get
            Return BudgetInfo
        End Get
    End Property

    ' The title of the form's messages: the form's own caption.
    Private ReadOnly Property Title() As String
        Get
            ' The title is read at each call, so the message boxes follow any later change to the
            ' form's caption.
            Return Me.Text
        End Get
    End Property

    Private NotInheritable Class AppTools
        Public NotInheritable Class StrFunc
            Public Shared Function IsEmpty(ByVal Value As Object) As Boolean
                ' Both helpers only forward their arguments and return what IsEmptyValue and
                ' Format_Num return.
                Return IsEmptyValue(Value)
            End Function

            Public Shared Function FormatNum(ByVal Value As Object, ByVal Digits As Integer) As Object
                Return Format_Num(Value, Digits)
            End Function
        End Class
    End Class

    ' The list of family members to choose from.
    Private Sub LoadLists()
        ' fun_refresh_all runs this again when the member editor closes, so a member added there
        ' appears in the list.
        FillComboBox(cbo_科室名称, "FamilyMember")
    End Sub

    Private Sub RefreshStatus()
        Refresh_Period()
    End Sub

    ''' <summary>
    ''' The end of the budget period: one month, one quarter or one year from the start date, less a
    ''' day (rdoPeriod1, rdoPeriod2, rdoPeriod3).
    ''' </summary>
    Private Sub Refresh_Period()
        ' Year is the default, so the end date comes from a one-year period when neither of the
        ' first two buttons is checked.
        Dim PeriodUnit As DateInterval = DateInterval.Year
        If rdoPeriod1.Checked Then PeriodUnit = DateInterval.Month
        ' This test runs after the month test, so if both buttons were checked, Quarter would win.
        If rdoPeriod2.Checked Then PeriodUnit = DateInterval.Quarter
        ' A start on the 15th with the month period ends on the 14th of the next month. DateAdd
        ' clamps to month end, so a start on the 31st ahead of a 30-day month gives the 30th and
        ' then the 29th.
        txt_end_date.Text = FormatDate(DateAdd(DateInterval.Day, -1, DateAdd(PeriodUnit, 1, dtp_start_date.Value)), "")
    End Sub

    Private Function Save_Budget() As Boolean
        ' btnSave_Click ignores this Boolean, so a failed save shows no result on this form.
        Return save_data()
    End Function

    Private Sub Clear_Input()
        ' This runs from the btn_生成 click.
        clean_up_field()
    End Sub

    Private Function Confirm_Discard() As Boolean
        ' This returns True only for Yes; with No, both the cancel and exit handlers stop before
        ' calling the child object.
        Return MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Title) = MsgBoxResult.Yes
    End Function

    Private Sub Delete_Help_Info(ByVal frm As Form)
        ' FormClosed calls this after the close has been logged.
        Dispose_Form_Controls(frm)
    End Sub

    ' The amount in capital Chinese numerals.
    Private Sub Show_Amount_Tip(ByVal txt As Control, ByVal lbl As Label)
        ' This runs on every TextChanged, so the capitals update with each keystroke.
        lbl.Text = SystemRoutines.AppRoutines.AmountToChineseCapitals(txt.Text)
    End Sub

    ' The subject picker, filling the code box and the name box.
    Private Sub Show_Select_Form(ByVal frm As Object, ByVal idBox As Object, ByVal nameBox As Object, ByVal filter As String)
        ' The lookup writes its result into idBox and nameBox as passed, which here are the parent
        ' code and name boxes.
        AppModules.AppFunctions.ShowSubjectTree(frm, idBox, nameBox, filter)
    End Sub
#End Region

End Class
