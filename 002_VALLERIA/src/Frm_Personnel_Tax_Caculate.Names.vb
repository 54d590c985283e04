Partial Public Class Frm_Personnel_Tax_Caculate
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in
    ' Frm_Personnel_Tax_Caculate.Designer.vb) and for the program's objects.

#Region "控件"
    '计税项目
    Private ReadOnly Property ComboBox1 As ComboBox
        Get
            ' ComboBox1, cboPersonnel and Cmb_Tax_Item are one control, txtPersonTaxType, so text
            ' set through one name is read through the others; for example, Button4 sets "其他給付"
            ' and Deduct_Tax reads that same text.
            Return txtPersonTaxType
        End Get
    End Property
    Private ReadOnly Property cboPersonnel As ComboBox
        Get
            Return txtPersonTaxType
        End Get
    End Property
    Private ReadOnly Property Cmb_Tax_Item As ComboBox
        Get
            Return txtPersonTaxType
        End Get
    End Property
    '收入金额
    Private ReadOnly Property TextBox4 As TextBox
        Get
            ' TextBox4, txtIncome, Txt_Income and txtAmount all return txtIncomeAmt, so
            ' Amount_Validated, which handles txtIncomeAmt.Validated, clamps and formats the very
            ' box that raised the event.
            Return txtIncomeAmt
        End Get
    End Property
    Private ReadOnly Property txtIncome As TextBox
        Get
            Return txtIncomeAmt
        End Get
    End Property
    Private ReadOnly Property Txt_Income As TextBox
        Get
            Return txtIncomeAmt
        End Get
    End Property
    Private ReadOnly Property txtAmount As TextBox
        Get
            Return txtIncomeAmt
        End Get
    End Property
    '五险一金 (扣除额)
    Private ReadOnly Property TextBox13 As TextBox
        Get
            ' TextBox13, Txt_Deduct and txtFirstField share txtInsuranceAmt; hiding Txt_Deduct in
            ' Deduct_Tax hides the box that Get_Rate and Button1 subtract as the first deduction.
            Return txtInsuranceAmt
        End Get
    End Property
    Private ReadOnly Property Txt_Deduct As TextBox
        Get
            Return txtInsuranceAmt
        End Get
    End Property
    Private ReadOnly Property txtFirstField As TextBox
        Get
            Return txtInsuranceAmt
        End Get
    End Property
    Private ReadOnly Property Lbl_Deduct As Label
        Get
            ' Deduct_Tax shows or hides this label together with Txt_Deduct and Lbl_Deduct_Unit.
            Return lblInsure
        End Get
    End Property
    Private ReadOnly Property Lbl_Deduct_Unit As Label
        Get
            Return LabelIsEnabled
        End Get
    End Property
    '起征点
    Private ReadOnly Property TextBox12 As TextBox
        Get
            ' One box, txtTaxStartAmt, serves four names: Deduct_Tax writes the threshold through
            ' Txt_Threshold, and Get_Rate subtracts it through TextBox12.
            Return txtTaxStartAmt
        End Get
    End Property
    Private ReadOnly Property txtThreshold As TextBox
        Get
            Return txtTaxStartAmt
        End Get
    End Property
    Private ReadOnly Property Txt_Threshold As TextBox
        Get
            Return txtTaxStartAmt
        End Get
    End Property
    Private ReadOnly Property txtSecondField As TextBox
        Get
            Return txtTaxStartAmt
        End Get
    End Property
    '应纳税所得额
    Private ReadOnly Property TextBox9 As TextBox
        Get
            ' Get_Rate writes the taxable amount here, and Button1 reads it back as text to pass
            ' to Get_Tax.
            Return txtRatepayingAmt
        End Get
    End Property
    Private ReadOnly Property txtTaxableIncome As TextBox
        Get
            Return txtRatepayingAmt
        End Get
    End Property
    '适用税率
    Private ReadOnly Property TextBox15 As TextBox
        Get
            ' Holds FormatPercent text such as "5.0000%", which Button1 turns back into 0.05
            ' before working out the tax.
            Return txtAdaptiveTaxRate
        End Get
    End Property
    Private ReadOnly Property txtTaxRate As TextBox
        Get
            Return txtAdaptiveTaxRate
        End Get
    End Property
    '速算扣除数
    Private ReadOnly Property TextBox6 As TextBox
        Get
            Return txtFastCalcAmt
        End Get
    End Property
    Private ReadOnly Property txtQuickDeduction As TextBox
        Get
            Return txtFastCalcAmt
        End Get
    End Property
    '应纳税额
    Private ReadOnly Property TextBox10 As TextBox
        Get
            ' Get_Rate empties this and TextBox2 after each lookup; only Button1 fills them again.
            Return txtTaxAmt
        End Get
    End Property
    Private ReadOnly Property txtTaxAmount As TextBox
        Get
            Return txtTaxAmt
        End Get
    End Property
    '税后收入
    Private ReadOnly Property TextBox2 As TextBox
        Get
            ' Clearing or filling this box raises TextBox2_TextChanged, which moves focus to the
            ' amount box.
            Return txtIncomeAfterTax
        End Get
    End Property
    Private ReadOnly Property lblTip As Label
        Get
            Return LabelBigNum
        End Get
    End Property
    Private ReadOnly Property Button3 As Button
        Get
            ' Switch_Size handles cmdFoldPanel.Click and reads Button3.Text, so it reads the
            ' caption of the very button that was clicked.
            Return cmdFoldPanel
        End Get
    End Property
    Private ReadOnly Property grd_datas As DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property 工资行列表 As DataGridView
        Get
            ' grd_datas and 工资行列表 are both DataView; Data_Table_Set_Format styles the grid through
            ' the second name.
            Return DataView
        End Get
    End Property
#End Region

#Region "对象"
    Private ReadOnly Property SqlDb As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property
    Private ReadOnly Property Qf As clsDatabaseLink
        Get
            ' SqlDb and Qf share one DatabaseLink, so Get_Rate's QueryExt and DbDisconnect act on
            ' the same connection as any SqlDb caller.
            Return DatabaseLink
        End Get
    End Property
    Private ReadOnly Property Gm As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property
    Private Property Pub_Rs As Object
        Get
            ' VB names are case-insensitive, so the rs that Get_Rate uses is this same Rs field.
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    '数据库状态 (忙/空闲)
    Private Property Db_State As Integer
        Get
            ' The state lives in SharedState.RuntimeState rather than on the form, so a value set
            ' here is seen by every other reader of that state.
            Return SharedState.RuntimeState.DatabaseState
        End Get
        Set(ByVal value As Integer)
            SharedState.RuntimeState.DatabaseState = value
        End Set
    End Property
    Private Const Db_State_Busy As Integer = SharedState.RuntimeState.DatabaseStateBusy
    Private Const Db_State_Idle As Integer = SharedState.RuntimeState.DatabaseStateIdle

    '鼠标指针
    Private Property CursorState As Cursor
        Get
            Return Cursor.Current
        End Get
        Set(ByVal value As Cursor)
            ' Setting Cursor.Current changes the pointer for the whole application; Get_Rate puts
            ' it back to CursorDefault after the query and in its error path.
            Cursor.Current = value
        End Set
    End Property
    Private ReadOnly Property CursorWait As Cursor
        Get
            Return Cursors.WaitCursor
        End Get
    End Property
    Private ReadOnly Property CursorDefault As Cursor
        Get
            Return Cursors.Default
        End Get
    End Property
#End Region

#Region "过程"
    '按 M_Sql_Table 中该名称的 SQL 填充下拉列表
    Private Sub Dep_Doc_DropdownList(ByVal ctrl As Object, ByVal SqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

    '按所选项目和金额取适用税率和速算扣除数
    Private Sub Calculate_Tax()
        ' Calculate_Tax, CalculateTax and show_person differ only in name; each runs the full rate
        ' lookup, so every text change in TextBox4 or TextBox13 queries the database again.
        Get_Rate()
    End Sub

    Private Sub CalculateTax()
        Get_Rate()
    End Sub

    Private Sub show_person()
        Get_Rate()
    End Sub

    '应纳税额 = 应纳税所得额 × 税率 - 速算扣除数
    Private Function Get_Tax(ByVal a As Object, ByVal b As Object, ByVal c As Object) As Object
        ' Button1 passes TextBox9's text, the rate already turned into a fraction, and TextBox6's
        ' text; the result is written to TextBox10 and then subtracted to give the net amount.
        Return calculate(a, b, c)
    End Function

    Private Function num(ByVal Value As Object, ByVal Digits As Integer) As Object
        ' num and Num_Format both go to Format_Num, so num(3500, 4) in Button4 and Num_Format(0,
        ' 4) in Deduct_Tax format alike.
        Return Format_Num(Value, Digits)
    End Function

    Private Function Num_Format(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Num(Value, Digits)
    End Function

    '选中表格的第 row 行
    Private Sub Set_Grid_Row(ByVal grid As DataGridView, ByVal row As Integer)
        ' Rows at or past RowCount are ignored, so an empty grid selects nothing.
        If row < grid.RowCount Then
            grid.Rows(row).Selected = True
        End If
    End Sub

    '设置表格第 col 列的标题 (宽度大于 0 时也设置宽度)
    Private Sub DataGridViewColFormat(ByVal grid As DataGridView, ByVal title As String, ByVal col As Integer, ByVal width As Integer)
        ' Columns past the end are skipped; Data_Table_Set_Format passes width -1, so only the
        ' titles of columns 2 to 4 change.
        If col >= grid.ColumnCount Then Exit Sub
        grid.Columns(col).HeaderText = title
        If width > 0 Then grid.Columns(col).Width = width
    End Sub

    '当前输入框的颜色 (系统选项 Curr_Input_Color)
    Private Function FocusStyle() As Color
        ' Get_Rate's clearing of the net box focuses here while its query is open on DatabaseLink
        ' and Rs: read through the settings object (a connection of its own) and give Rs back.
        Dim keep As Object = Rs
        Dim options() As String = Split(SystemSetting.GetInfo(TableOption, KeyOption, FieldsOption, "1"), "|")
        Rs = keep
        ' The tenth "|" field holds a Win32 colour number; fewer than ten fields, or a non-numeric
        ' one, falls back to the system window colour.
        If options.Length > 9 AndAlso IsNumeric(options(9)) Then
            Return ColorTranslator.FromWin32(CInt(options(9)))
        End If
        Return SystemColors.Window
    End Function

    Private Class cls
        ''' <summary>
        ''' Called from FormClosed, after the closing entry is written to the log.
        ''' </summary>
        Public Shared Sub clewind(ByVal frm As Form)
            FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
        End Sub

        Public Shared Sub SetFocusStyle(ByVal ctrl As Control, ByVal color As Color)
            ctrl.BackColor = color
        End Sub
    End Class

    Private Class clsctl
        Public Shared Function numcheck(ByVal txt As Object, ByVal MinValue As Double, ByVal MaxValue As Double) As Boolean
            ' Returns ClampValue's result, but TextBox4_TextChanged and TextBox12_TextChanged
            ' ignore it and test IsNumeric themselves before formatting.
            Return Common.FormHelper.ClampValue(txt, MinValue, MaxValue)
        End Function

        Public Shared Sub fin0(ByVal txt As Object)
            Common.FormHelper.FormatAmount(txt)
        End Sub

        Public Shared Sub fromposition(ByVal frm As Object, ByVal ctrl As Object, ByVal yOffset As Integer, ByVal xOffset As Integer)
            ' Form_Activated passes TextBox4 with zero offsets, the same call GoToAmount makes.
            Common.FormHelper.ActivateControl(frm, ctrl, yOffset, xOffset)
        End Sub
    End Class
#End Region

End Class
