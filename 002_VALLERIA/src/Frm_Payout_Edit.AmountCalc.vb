' Handles the payout edit form's voucher image fields, its applied amount and its warnings for the
' subject code in TextBox11. CalcAmtAppli writes the product of txtAmount and TextBox1 into
' TextBox2. BtnSumCalAmt has the shared budget info check the subject against the payout date and
' opens a budget warning when it is over budget. BtnWarning compares the subject's current and
' previous sums and opens a subject warning when current is higher. Errors in either check show a
' message box and go no further.
Imports VALLERIA.ModPublic
Imports VALLERIA.ModuleSpace


Partial Public Class Frm_Payout_Edit
	Inherits System.Windows.Forms.Form


	Private app_sub_id As Integer


	
	''' <summary>
	''' Always clears the picture text, file path and app_sub_id; the image location and
	''' voucherRelativePath are cleared only when the continue-add box is unchecked.
	''' </summary>
	Private Sub Dele_Img()
Dim Flag_Del As Boolean
		picVoucher.Text = ""
		txtFilePath.Text = ""
		app_sub_id = 0
		' Flag_Del is False exactly when continue-add is checked, which keeps the current image
		' for the next entry.
		Flag_Del = Not cbVoucherContinueAdd.Checked
		If Flag_Del = False Then
			Exit Sub
		End If
		txtFilePath.Text = ""
		picVoucher.ImageLocation = ""
		voucherRelativePath = ""
	End Sub
	Private Sub CalcAmtAppli()
Dim Rte3 As Double
Dim A,B As Object
Dim Flag_Cal As Boolean
		Rte3 = 0
		A = txtAmount.Text
		B = TextBox1.Text
		' Both texts must be numeric; otherwise the result shown stays 0.
		Flag_Cal = IsNumeric(A) And IsNumeric(B)		
		If Flag_Cal = True Then
			' The Object operands are converted to numbers, so "2" and "1.5" give 3.
			Rte3 = A * B
		End If
		' The result is shown with four decimals, so 3 becomes "3.0000".
		TextBox2.Text = FormatNumber(Rte3,4) 
	End Sub
	
	
	Private Sub BtnSumCalAmt()


Dim Obj As Object
Dim FrmWarning As Frm_Budget_Warning

Dim BudgetAmt,EndDate,BudgetPeriod,StartDate,OverAmt,Proportion,AccuAmt,WarningFlag As Object

Dim WarningText,InputAmt As Object
Dim BudgetInfo As clsBudgetInfo


			Try

			
				Obj = TextBox11.Text
				InputAmt = TextBox2.Text
				WarningText = ""
				
				' No subject code means no budget check at all.
				If IsEmptyValue(Obj) Then
					Exit Sub
				End If
				
				BudgetInfo = SharedState.GlobalDefinitions.BudgetInfo
				' The Curr_Sub_ values read below are taken only after this check with the
				' selected payout date.
				BudgetInfo.Check_Input_Amt_bugdet(Obj,TablePayout,"Payout_Date",dtpPayoutDate.Value)				
				
				AccuAmt = BudgetInfo.Curr_Sub_Accu_amt
				BudgetAmt = BudgetInfo.Curr_Sub_Budget_amt
			  	EndDate = BudgetInfo.Curr_Sub_Budget_End_Date
				BudgetPeriod = BudgetInfo.Curr_Sub_Budget_Period
			  	StartDate = BudgetInfo.Curr_Sub_Budget_Start_Date
			  	OverAmt = BudgetInfo.Curr_Sub_Over_Budget_amt
			  	Proportion = BudgetInfo.Curr_Sub_Over_Budget_amt_Proportion			  	
				WarningFlag = BudgetInfo.Is_Warning_Flag
				BudgetInfo = Nothing
				
				' The dialog opens only for a numeric overrun above zero whose warning flag is
				' set.
				If Not IsNumeric(OverAmt) Then
					Exit Sub
				End If
				
				' start Calculation				
				If OverAmt <= 0 Then
					Exit Sub
				End If
				
				If IsEmptyValue(WarningFlag) Then
					Exit Sub
				End If
				
				If WarningFlag = False Then
					Exit Sub
				End If
				
				Frm_Budget_Warning.gConn = dtpPayoutDate.Value
			  	
			  	' This is the form's default instance, the same one ShowDialog opens below.
			  	FrmWarning = Frm_Budget_Warning
				With FrmWarning
					.LabelWarningInfo.Text = ""
					.txtSubjectId.Text = Obj
					' Numeric values get four decimals and the proportion a percent, so 0.125
					' shows as "12.5000%". Other values are shown as they are.
					If IsNumeric(OverAmt) Then
						OverAmt = FormatNumber(OverAmt,4)
					End If
					.txtOverBudget.Text = OverAmt
					If IsNumeric(Proportion) Then
						Proportion = FormatPercent(Proportion,4)
					End If
					.txtOverProportion.Text = Proportion
					If IsNumeric(AccuAmt) Then
						AccuAmt = FormatNumber(AccuAmt,4)
					End If
					.txtAccumulateAmt.Text = AccuAmt
					If IsNumeric(BudgetAmt) Then
						BudgetAmt = FormatNumber(BudgetAmt,4)
					End If
					.txtCurrentBudget.Text = BudgetAmt
					.txtBudgetPeriod.Text = BudgetPeriod
					.txtBudgetStartDate.Text = StartDate
					.txtBudgetEndDate.Text = EndDate
					.LabelWarningInfo.Text = "该科目的支出已超出预算!" & WarningText
					
					.LabelWarningInfo.Visible = True
				End With
				
				Frm_Budget_Warning.ShowDialog()
				FrmWarning = Nothing
				
			Catch ex As Exception
				MsgBox("检查预算时出错: " & ex.Message,MsgBoxStyle.Exclamation,"系统信息")
			End Try

				
	End Sub
	
	
	Private Sub BtnWarning()

Dim Obj As Object
Dim FrmWarning As Frm_Subject_Warning

Dim CurrAmt,PrevAmt,WarningFlag As Object

Dim Flag As Boolean
Dim InfoArr() As Object
Dim InfoStr As String
Dim ItemTable As clsmyClsItemTable
Dim PayoutInfo As clsPayoutInfo


			Try

			
				Obj = TextBox11.Text
				
				If IsEmptyValue(Obj) Then
					Exit Sub
				End If
				
				ItemTable = SharedState.GlobalDefinitions.ItemTable						
				
				' The item record comes back as a "|"-separated string. Field index 7 holds the
				' warning flag, and a record with fewer fields raises an error that the Catch
				' reports.
				InfoStr = ItemTable.GetInfo(TableItem,KeyItem,FieldsItem,CStr(Obj))
				InfoArr = Split(InfoStr,"|")
				WarningFlag = InfoArr(7)
				ItemTable = Nothing
				
				If IsEmptyValue(WarningFlag) Then
					Exit Sub
				End If
				
				If WarningFlag = False Then
					Exit Sub
				End If
			
				PayoutInfo = SharedState.GlobalDefinitions.PayoutInfo
				
				CurrAmt = PayoutInfo.Get_Subject_Current_Sum_Amt(Obj)
				PrevAmt = PayoutInfo.Get_Subject_Previous_Sum_Amt(Obj)
			
				Dim Warning_Percentage As Object
				Warning_Percentage = PayoutInfo.Get_Percent_Curr_Over_Prev(CurrAmt,PrevAmt)
				PayoutInfo = Nothing
				
				' Multiplying by 1 compares the sums as numbers. For example, 1200 against 1000
				' shows an overrun of 200, but a previous sum of 0 shows nothing.
				Flag = (CurrAmt * 1 > PrevAmt * 1) And (PrevAmt * 1 <> 0)
				
				If Flag Then
					FrmWarning = Frm_Subject_Warning
					With FrmWarning
						.txtSubjectId.Text = Obj
						.txtPerMonthSumAmt.Text = FormatNumber(CurrAmt,4)
						.txtAcumulateAmt.Text = FormatNumber(PrevAmt,4)
						.txtOverAmt.Text = FormatNumber(CurrAmt - PrevAmt,4)
						.txtOverProportion.Text = FormatPercent(Warning_Percentage,4)
					End With
					
					Frm_Subject_Warning.ShowDialog()
					FrmWarning = Nothing
				End If
				
			Catch ex As Exception
				MsgBox("检查科目预警时出错: " & ex.Message,MsgBoxStyle.Exclamation,"系统信息")
			End Try

				
	End Sub
	

	
End Class
