' Windows form that computes the interest on a bank deposit. The user picks a deposit category and
' a period from combo boxes filled from pipe-separated lists, and enters an amount and a start
' date; the annual rate is looked up through BankSaveInfo. Changing the category rebinds the
' period list and refreshes the rate. Changing the period refreshes the rate and the due date, and
' changing the start date refreshes the due date. The calculate button checks each input in turn
' and stops at the first failure, then has BankSaveInfo produce the future value and interest, and
' derives tax and net figures from the shared bank tax rate.
Imports GlobalShare
Imports CommonTools
Imports FormTools
Partial Public Class Frm_Bank_Save_Interest_Calc
    Private Sub Frm_Bank_Save_Interest_Calc_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Writes a log entry under the module name that Get_module_name derives from the form
        ' name, then hands the form to the shared routine that releases its memory.
        SysLog.Insert(SysLog.Get_module_name(Me.Name), "窗体被关闭")
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub
    Private Sub CmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub CmdCalculate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCalculate.Click
        计算利息()
    End Sub
    Private Sub CmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdReset.Click
        程序重置()
    End Sub
    Private Sub Frm_Bank_Save_Interest_Calc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        SysLog.Insert(SysLog.Get_module_name(Me.Name), "窗体被加载")
        加载下拉框的值()
        程序重置()
    End Sub

    Private Sub 加载下拉框的值()
        Dim 存款类别列表() As Object
        Dim 存款期列表() As Object
        With txtSaveType
            .BeginUpdate()
            存款类别列表 = Split(SaveTypeList, "|")
            .DataSource = 存款类别列表
            .EndUpdate()
        End With
        With txtSavePeriod
            .BeginUpdate()
            存款期列表 = Split(SavePeriodList, "|")
            .DataSource = 存款期列表
            .EndUpdate()
        End With
    End Sub
    Private Sub 程序重置()
        With Me
            .txtSaveType.Text = ""
            .txtSavePeriod.Text = ""
            ' Resetting the start date to Today raises ValueChanged when the value differs, which
            ' recomputes the due date.
            .dtpStartDate.Value = Today
            .txtAmt.Text = ""
            .txtInterest.Text = ""
            .txtTax.Text = ""
            .txtRealInterest.Text = ""
            .txtBenliAmt.Text = ""
        End With
        获取存款利率()
    End Sub
    Private Sub 计算利息()
        Dim 每期存款额 As String = ""
        Dim 本金总额 As Double = 0
        Dim 存款类别
        Dim 存款期
        Dim 年利率
        Dim 存款金额
        Dim 本利金额
        Dim 预计利息
        Dim 税款
        Dim b As Boolean
        With Me
            ' Outputs are cleared first, so an input rejected by a check below leaves no stale
            ' results on screen.
            .txtInterest.Text = ""
            .txtTax.Text = ""
            .txtRealInterest.Text = ""
            .txtBenliAmt.Text = ""
        End With
        Try
            存款类别 = txtSaveType.Text
            存款期 = txtSavePeriod.Text
            年利率 = txtYearRate.Text
            存款金额 = txtAmt.Text
            ' Checks run in order: category, period, amount, amount range, rate present, rate
            ' numeric, then rate range. Each failure focuses the offending control and leaves. For
            ' the category, the drop-down is also opened.
            b = IsEmptyValue(存款类别)
            If b = True Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtSaveType.Text = ""
                txtSaveType.Focus()
                txtSaveType.DroppedDown = True
                Exit Sub
            End If
            b = IsEmptyValue(存款期)
            If b = True Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtSavePeriod.Text = ""
                txtSavePeriod.Focus()
                Exit Sub
            End If
            b = IsEmptyValue(存款金额)
            If b = True Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtAmt.Text = ""
                txtAmt.Focus()
                Exit Sub
            End If
            ' The amount must lie between 0 and 1e13 according to ValidateNumericInput. When it
            ' does not, this method exits without showing a message of its own.
            b = Not IsTextBoxNumberInRange(txtAmt, 0, 10000000000000.0R)
            If b = True Then
                Exit Sub
            End If
            b = IsEmptyValue(年利率)
            If b = True Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtYearRate.Text = ""
                txtYearRate.Focus()
                Exit Sub
            End If
            b = Not IsNumeric(年利率)
            If b = True Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtYearRate.Text = ""
                txtYearRate.Focus()
                Exit Sub
            End If
            ' The rate is checked against the range 0 to 1 by ValidateNumberRange before any
            ' calculation.
            b = Not CheckTextBoxNumber(txtYearRate, 0, 1, "", False, False)
            If b = True Then
                Exit Sub
            End If
            存款期 = BankSaveInfo.Get_Bank_Save_Period(存款期)
            ' 每期存款额 starts as "", which IsNumeric rejects. So for "零存整取" the typed amount always
            ' becomes the per-period deposit.
            b = 存款类别 = "零存整取" And Not IsNumeric(每期存款额)
            If b = True Then
                每期存款额 = 存款金额
            End If
            b = IsEmptyValue(年利率) Or IsEmptyValue(存款期) Or IsEmptyValue(存款金额)
            If b = True Then
                Exit Sub
            End If
            b = Not IsNumeric(年利率)
            If b = True Then
                年利率 = Strings.Left(年利率, Len(年利率) - 1)
                b = IsNumeric(年利率)
                If b = True Then
                    年利率 = 年利率 / 100
                End If
            End If
            ' Leaves quietly if any of the rate, period or amount is still not numeric, before
            ' CDbl could throw.
            b = Not IsNumeric(年利率) Or Not IsNumeric(存款期) Or Not IsNumeric(存款金额)
            If b = True Then
                Exit Sub
            End If
            With BankSaveInfo
                存款金额 = CDbl(存款金额)
                本利金额 = .Get_FV(年利率, 存款期, 存款金额, 每期存款额, 存款类别)
                ' Principal for "零存整取" is the deposit times the period. For example, 1000 per
                ' period over 12 gives 12000. For other categories it is the amount itself.
                b = 存款类别 = "零存整取"
                If b = True Then
                    本金总额 = 每期存款额 * 存款期
                Else
                    本金总额 = 存款金额
                End If
                预计利息 = .Get_Interest(本利金额, 本金总额)
                txtInterest.Text = RoundNumber(预计利息, 4)
                税款 = 预计利息 * SystemRoutines.AppRoutines.currentBankTaxRate
                txtTax.Text = RoundNumber(税款, 4)
                txtRealInterest.Text = RoundNumber(预计利息 - 税款, 4)
                ' The final amount is the future value minus tax. For example, 10100 less a tax of
                ' 20 gives 10080. Every displayed figure is rounded to 4 decimals.
                txtBenliAmt.Text = RoundNumber((本利金额 * 1) - (税款 * 1), 4)
            End With
        Catch ex As Exception
            ' Any exception raised during the steps above, such as from CDbl or BankSaveInfo, is
            ' reported in a message box instead of propagating.
            MsgBox("计算过程中出现错误，错误信息如下：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub
    Private Sub 获取存款利率()
        Dim 年利率 As String = ""
        Dim 存款类别
        Dim 存款月数
        Dim b As Boolean
        存款类别 = txtSaveType.Text
        存款月数 = txtSavePeriod.Text
        存款月数 = BankSaveInfo.Get_Bank_Save_Period(存款月数)
        ' The rate is fetched only when a category is chosen and the period converts to a number.
        ' Otherwise the rate box is set to "".
        b = Not IsEmptyValue(存款类别) And IsNumeric(存款月数)
        If b = True Then
            年利率 = BankSaveInfo.getBankRateInPeriod(存款类别, 存款月数)
        End If
        txtYearRate.Text = 年利率
    End Sub

    Private Sub 加载存款期限()
        Dim 存款期列表() As Object
        Dim 存款类别
        Dim b As Boolean
        存款类别 = txtSaveType.Text
        ' "活期" and "整存整取" get the full period list, and every other category gets the short list.
        b = 存款类别 = "活期" Or 存款类别 = "整存整取"
        If b = True Then
            存款期列表 = Split(SavePeriodList, "|")
        Else
            存款期列表 = Split(SavePeriodShortList, "|")
        End If
        With txtSavePeriod
            .BeginUpdate()
            .DataSource = 存款期列表
            .EndUpdate()
        End With
        ' After rebinding for "活期", the period text is blanked.
        b = 存款类别 = "活期"
        If b = True Then
            txtSavePeriod.Text = ""
        End If
    End Sub
    Private Sub 获取到期日期()
        Dim 年期 As Integer = 0
        Dim 到期
        Dim b As Boolean
        Dim 存款期
        Try
            存款期 = txtSavePeriod.Text

            b = IsEmptyValue(存款期)
            If b = True Then
                Exit Sub
            End If
            年期 = BankSaveInfo.Get_Bank_Save_Period(存款期)
            到期 = DateAdd(DateInterval.Month, 年期, dtpStartDate.Value)
            txtEndDate.Text = 到期
        Catch ex As Exception
            MsgBox("计算过程中出现错误，错误信息如下：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub
    Private Sub txtAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmt.TextChanged
        ' Rewrites the label with the amount in Chinese capitals on every keystroke.
        LabelBigNum.Text = SystemRoutines.AppRoutines.AmountToChineseCapitals(txtAmt.Text)
    End Sub

    ''' <summary>
    ''' Has an event-handler signature so it can be attached with AddHandler. It moves focus to the
    ''' amount box.
    ''' </summary>
    Private Sub SetAmtFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtAmt.Focus()
    End Sub

    Private Sub txtAmt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmt.Leave
        Dim b As Boolean
        ' The amount is reformatted only when it passes the range check, so invalid text is left
        ' as typed.
        b = Not IsTextBoxNumberInRange(txtAmt, 0, 10000000000000.0R)
        If b = True Then
            Exit Sub
        End If
        AppModules.AppFunctions.FormatControlNumber(txtAmt)
    End Sub

    ''' <summary>
    ''' Double-clicking opens the on-screen number keyboard for the amount box with zero offsets,
    ''' the same as btnNumber.
    ''' </summary>
    Private Sub txtAmt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmt.DoubleClick
        若失去焦点则延迟删除TextBox中的非数字字符(Me, txtAmt, 0, 0)
    End Sub

    Private Sub btnNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        若失去焦点则延迟删除TextBox中的非数字字符(Me, txtAmt, 0, 0)
    End Sub

    Private Sub txtYearRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearRate.Leave
        ' Runs the same 0 to 1 range check on the rate as the calculate step does whenever the
        ' rate box loses focus.
        If CheckTextBoxNumber(txtYearRate, 0, 1, "", False, False) = False Then
        Else
        End If
    End Sub

    Private Sub txtSavePeriod_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSavePeriod.SelectedValueChanged
        获取存款利率()
        获取到期日期()
    End Sub

    ''' <summary>
    ''' The period list is rebound before the rate is fetched, so the lookup uses the period text
    ''' left after rebinding.
    ''' </summary>
    Private Sub txtSaveType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSaveType.SelectedValueChanged
        加载存款期限()
        获取存款利率()
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        获取到期日期()
    End Sub
#Region "名字"
    ' 金额、利率的范围检查与数字键盘 (程序的共用过程)
    Private Function IsTextBoxNumberInRange(ByVal txt As Object, ByVal minValue As Double, ByVal maxValue As Double) As Boolean
        ' A thin wrapper so the form's checks all call one local name.
        Return AppModules.AppFunctions.ValidateNumericInput(txt, minValue, maxValue)
    End Function

    Private Function CheckTextBoxNumber(ByVal txt As Object, ByVal minValue As Double, ByVal maxValue As Double, ByVal text As String, ByVal n As Boolean, ByVal o As Boolean) As Boolean
        Return AppModules.AppFunctions.ValidateNumberRange(txt, minValue, maxValue, text, n, o)
    End Function

    Private Sub 若失去焦点则延迟删除TextBox中的非数字字符(ByVal frm As Object, ByVal txt As Object, ByVal yOffset As Integer, ByVal xOffset As Integer)
        AppModules.AppFunctions.ShowNumberKeyboard(frm, txt, yOffset, xOffset)
    End Sub
#End Region
End Class
