' Holds the income form's ID and parent-form properties, a budget-overrun warning check and a
' field reset. RefreshWarningTip takes the entered amount and income date and asks BudgetInfo to
' evaluate the subject's budget for that date. It fills Frm_Budget_Warning only when the reported
' over-budget amount is numeric and above zero and the warning flag is set. Clear_Value empties
' the inputs, resets the date to today and the voucher index to zero, and clears voucher state
' through Init_Voucher_Detail.
Partial Public Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form

    Private m_IncomeId As String
    Private m_VoucherIndex As Integer

    Public Property IncomeId() As String
        Get
            Return m_IncomeId
        End Get
        Set(ByVal value As String)
            m_IncomeId = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes My_Parent_Form as an untyped Object, so callers must cast it to use form members.
    ''' </summary>
    Public Property MyParentForm() As Object
        Get
            Return My_Parent_Form
        End Get
        Set(ByVal value As Object)
            My_Parent_Form = value
        End Set
    End Property

    Private Sub RefreshWarningTip()
        Dim curr_Sub_Budget_amt As Object
        Dim curr_Sub_Budget_End_Date As Object
        Dim curr_Sub_Budget_Period As Object
        Dim curr_Sub_Budget_Start_Date As Object
        Dim curr_Sub_Over_Budget_amt As Object
        Dim curr_Sub_Over_Budget_amt_Proportion As Object
        Dim curr_Sub_Accu_amt As Object
        Dim aIsWarningFlag As Object
        Dim aTipStr As Object
        Dim objSettleDate As Object

        Dim objIncomeAmt As Object

        Try

            objIncomeAmt = Me.txtAmt.Text
            objSettleDate = Me.dtpIncomeDate.Value
            aTipStr = ""

            ' With an empty amount the method ends before any budget lookup, so clearing txtAmt
            ' suppresses the warning.
            If IsEmptyValue(objIncomeAmt) Then
                Exit Sub
            End If

            With BudgetInfo
                ' The results are read from BudgetInfo's properties after this call, so this call
                ' must come before the reads below.
                .Check_Input_Amt_bugdet(txt_ID.Text, TableIncome, "Income_Date", objSettleDate)
                curr_Sub_Accu_amt = .Curr_Sub_Accu_amt
                curr_Sub_Budget_amt = .Curr_Sub_Budget_amt
                curr_Sub_Budget_End_Date = .Curr_Sub_Budget_End_Date
                curr_Sub_Budget_Period = .Curr_Sub_Budget_Period
                curr_Sub_Budget_Start_Date = .Curr_Sub_Budget_Start_Date
                curr_Sub_Over_Budget_amt = .Curr_Sub_Over_Budget_amt
                curr_Sub_Over_Budget_amt_Proportion = .Curr_Sub_Over_Budget_amt_Proportion
                aIsWarningFlag = .Is_Warning_Flag
            End With

            ' The numeric check runs first so the comparison below only ever sees a numeric
            ' overrun; an empty or text result ends the check quietly.
            If Not IsNumeric(curr_Sub_Over_Budget_amt) Then
                Exit Sub
            End If
            ' An overrun of exactly zero also exits, so only a strictly positive amount can raise
            ' the warning.
            If curr_Sub_Over_Budget_amt <= 0 Then
                Exit Sub
            End If
            If IsEmptyValue(aIsWarningFlag) Then
                Exit Sub
            End If
            ' Both a positive overrun and a true flag are required before the warning form is
            ' touched.
            If aIsWarningFlag = False Then
                Exit Sub
            End If

            Frm_Budget_Warning.gConn = objSettleDate

            'Fill the budget warning form with the current sub budget values and show it.
            With Frm_Budget_Warning
                .LabelWarningInfo.Text = ""
                .txtSubjectId.Text = txt_ID.Text
                If IsNumeric(curr_Sub_Over_Budget_amt) Then
                    curr_Sub_Over_Budget_amt = RoundValue(curr_Sub_Over_Budget_amt, 4)
                End If
                ' Rounding to four places keeps the figure consistent with the other amounts
                ' shown.
                .txtOverBudget.Text = curr_Sub_Over_Budget_amt
                If IsNumeric(curr_Sub_Over_Budget_amt_Proportion) Then
                    ' FormatPercent scales by 100 and appends a percent sign, so 0.125 is shown as
                    ' "12.5000%" in the current culture's format.
                    curr_Sub_Over_Budget_amt_Proportion = FormatPercent(curr_Sub_Over_Budget_amt_Proportion, 4)
                End If
                .txtOverProportion.Text = curr_Sub_Over_Budget_amt_Proportion
                If IsNumeric(curr_Sub_Accu_amt) Then
                    curr_Sub_Accu_amt = RoundValue(curr_Sub_Accu_amt, 4)
                End If
                .txtAccumulateAmt.Text = curr_Sub_Accu_amt
                If IsNumeric(curr_Sub_Budget_amt) Then
                    curr_Sub_Budget_amt = RoundValue(curr_Sub_Budget_amt, 4)
                End If
                .txtCurrentBudget.Text = curr_Sub_Budget_amt
                .txtBudgetPeriod.Text = curr_Sub_Budget_Period
                .txtBudgetStartDate.Text = curr_Sub_Budget_Start_Date
                .txtBudgetEndDate.Text = curr_Sub_Budget_End_Date
                .LabelWarningInfo.Text = "" & aTipStr & ""
                .LabelWarningInfo.Visible = True
                ' All fields are filled before ShowForm so the form opens with the current values.
                ShowForm(Frm_Budget_Warning)
            End With
        Catch ex As Exception
            ' Any failure in the lookup or form filling is reported here and not raised to the
            ' caller.
            MsgBox("nonehandle error, error info is !" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "err")
        End Try
    End Sub

    Private Sub Clear_Value()
        With Me
            .dtpIncomeDate.Value = Today
            .cmb_Object.Text = ""
            .txt_managerR.Text = ""
            .txt_ReceiveCreateTime.Text = ""
            Init_Voucher_Detail()
            .txtAmt.Text = ""
            .txt_managerR.Text = ""
            .txt_SID.Text = ""
            .txt_ID.Text = ""
            .cmb_Project_type.Text = ""
            .txtFamilyMember.Text = ""
            .cmb_ReceiveWay.Text = ""
            .cmb_wayRemark.Text = ""
            .txtRemark.Text = ""
            .LinkLabel1.Text = ""
            ' Resetting the index together with the file path, picture and relative path makes the
            ' next voucher start from a clean state.
            m_VoucherIndex = 0
            .txtFilePath.Text = ""
            .picVoucher.ImageLocation = ""
            voucherRelativePath = ""
            .cbVoucherContinueAdd.Checked = False
        End With
    End Sub

    ''' <summary>
    ''' Delegates to Clear_Voucher, so voucher clearing is handled in one place.
    ''' </summary>
    Private Sub Init_Voucher_Detail()
        Clear_Voucher()
    End Sub
End Class
