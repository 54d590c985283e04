' Loads bank saving records for a chosen date range and two optional numeric conditions into
' Bank_Save_DataGridView, and adds columns that the shared bank info object computes.
' GetDataFromDb checks the inputs first. It then runs the stored query through the shared ADODB
' recordset and fills a 29-column buffer row by row. Next it copies the buffer into the grid and
' applies column formats. Last, it refreshes the summary and the status label. The recordset, bank
' info and grid-setting objects all come from Mod_Global_Var, and the steps run strictly in that
' order.
Option Strict Off
Option Explicit On

Partial Public Class Frm_Bank_Save_Mgr
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' On invalid input it shows a message and returns before querying, so the grid keeps its
	''' previous contents.
	''' </summary>
	Public Sub GetDataFromDb()
		Dim iColumn As Integer
		Dim iField As Integer
		Dim iRecSum As Integer
		Dim DataBufferStr(,) As Object
		Dim ColumnHeadingTextStr() As Object
		Dim Query_SQL As String
		Dim tmpData As Object
		Dim tmpData_Array() As Object
		Dim tmpData_End_Date As Object
		Dim tmpCondition1 As Object
		Dim tmpCondition2 As Object
		Dim Analysis_Status As Object
		Dim Condition_SQL As String
		Dim Separator_Str As Object
		Dim Status_Text As Object
		Dim iRow As Integer
		Dim iGridRow As Integer
		Dim JobMgr_DataGridView As DataGridView
		Dim clsCalculateBankSaving As clsBankSaveInfo
		Dim clsShowDataGridSetting As clsDataGridViewSetting
		Dim Query_Bank_Save_Data As DataGridView
		Dim iFieldsSum As Integer
		Dim tmpData_Begin_Date As Object
		
		' iColumn counts the 29 grid columns from 1, while iField counts only recordset fields.
		' The two drift apart because ten columns are computed rather than read.
		iColumn = 1
		iField = 1
		Try
			
			'1.1.1.抓取起始時間, 終止時間
			'=====================================
			tmpData_Begin_Date = Begin_Date_DateTimePicker.Value
			tmpData_End_Date = End_Date_DateTimePicker.Value
			tmpCondition1 = Condition1_TextBox.Text
			tmpCondition2 = Condition2_TextBox.Text
			
			'1.1.2.檢查起始時間與終止時間
			'==========================
			If DateDiff(DateInterval.Day, CDate(tmpData_End_Date), CDate(tmpData_Begin_Date)) > 0 Then
				MsgBox("", MsgBoxStyle.Exclamation, "")
				Begin_Date_DateTimePicker.Value = DateAdd(DateInterval.Month, -6, Today)
				End_Date_DateTimePicker.Value = Today
				Exit Sub
			End If
			
			' Each condition may be blank, but a filled one must be numeric. Otherwise its box is
			' cleared and focused for retyping.
			If Not Mod_Common_Func.Is_Empty_Data(tmpCondition1) Then
				If Not IsNumeric(tmpCondition1) Then
					MsgBox("", MsgBoxStyle.Exclamation, "")
					Condition1_TextBox.Text = ""
					Condition1_TextBox.Focus()
					Exit Sub
				End If
			End If
			
			If Not Mod_Common_Func.Is_Empty_Data(tmpCondition2) Then
				If Not IsNumeric(tmpCondition2) Then
					MsgBox("", MsgBoxStyle.Exclamation, "")
					Condition2_TextBox.Text = ""
					Condition2_TextBox.Focus()
					Exit Sub
				End If
			End If
			
			Condition_SQL = Get_Query_Condition_SQL()
			' The condition SQL is concatenated directly onto the stored base query text.
			Query_SQL = Mod_Common_Func.Get_Query_SQL("BankSaveQuery") & Condition_SQL
			Mod_Global_Var.ADODB_Recordset = Mod_Global_Var.DB_Access.QueryExt(Query_SQL)
			
			JobMgr_DataGridView = Bank_Save_DataGridView
			Mod_Global_Var.ADODB_Recordset.Sort = ""
			iFieldsSum = Mod_Global_Var.ADODB_Recordset.Fields.Count
			' RecordCount minus one is the last row index. With no records it is -1, the buffer
			' gets no rows and the fill loop is skipped.
			iRecSum = Mod_Global_Var.ADODB_Recordset.RecordCount - 1
			ReDim DataBufferStr(iRecSum, 28)
			ReDim ColumnHeadingTextStr(28)
			clsCalculateBankSaving = Mod_Global_Var.A_Bank_Info
			
			' The ten computed columns (1-based 5, 6 and 18 to 25) get an empty heading and do not
			' advance iField. The other 19 columns therefore take field names in order, e.g.
			' column 7 takes field 5.
			Do While iColumn <= 29
				Select Case iColumn
					Case 5
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 6
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 18
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 19
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 20
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 21
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 22
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 23
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 24
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case 25
						ColumnHeadingTextStr(iColumn - 1) = ""
						iColumn = iColumn + 1
					Case Else
						ColumnHeadingTextStr(iColumn - 1) = Mod_Global_Var.ADODB_Recordset.Fields(iField - 1).Name
						iColumn = iColumn + 1
						iField = iField + 1
				End Select
			Loop
			
			' Cells are filled left to right within a row, so each computed column can read
			' earlier cells of the same row. Moving a computed column ahead of a cell it reads
			' would pass it an empty value.
			For iRow = 0 To iRecSum
				iColumn = 1
				iField = 1
				Do While iColumn <= 29
					Select Case iColumn
						Case 5
							' Zero-based index 4 is the date in index 2 plus the month count in
							' index 3.
							DataBufferStr(iRow, iColumn - 1) = DateAdd(DateInterval.Month, CDbl(DataBufferStr(iRow, 3)), CDate(DataBufferStr(iRow, 2)))
							iColumn = iColumn + 1
						Case 6
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Count_Down(DataBufferStr(iRow, 4))
							iColumn = iColumn + 1
						Case 18
							' Indexes 17 to 24 use source values at 2, 3 and 13 to 16 and also
							' each other. Index 17 feeds 18 and 19, 18 feeds 19 and 20, 21 feeds
							' 22 and 23, and 22 feeds 23 and 24.
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Current_FV(DataBufferStr(iRow, 16), DataBufferStr(iRow, 2), DataBufferStr(iRow, 3), DataBufferStr(iRow, 14), DataBufferStr(iRow, 15), DataBufferStr(iRow, 13))
							iColumn = iColumn + 1
						Case 19
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Interest(DataBufferStr(iRow, 17), DataBufferStr(iRow, 14))
							iColumn = iColumn + 1
						Case 20
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Profit_Rate(DataBufferStr(iRow, 18), DataBufferStr(iRow, 17))
							iColumn = iColumn + 1
						Case 21
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Profit_Rate(DataBufferStr(iRow, 18), DataBufferStr(iRow, 14))
							iColumn = iColumn + 1
						Case 22
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_FV(DataBufferStr(iRow, 16), DataBufferStr(iRow, 3), DataBufferStr(iRow, 14), DataBufferStr(iRow, 15), DataBufferStr(iRow, 13))
							iColumn = iColumn + 1
						Case 23
							' The second argument is a principal worked out from indexes 14, 15
							' and 3, not read from one cell.
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Interest(DataBufferStr(iRow, 21), clsCalculateBankSaving.Get_Principal(DataBufferStr(iRow, 14), DataBufferStr(iRow, 15), DataBufferStr(iRow, 3)))
							iColumn = iColumn + 1
						Case 24
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Profit_Rate(DataBufferStr(iRow, 22), DataBufferStr(iRow, 21))
							iColumn = iColumn + 1
						Case 25
							DataBufferStr(iRow, iColumn - 1) = clsCalculateBankSaving.Get_Profit_Rate(DataBufferStr(iRow, 22), DataBufferStr(iRow, 14))
							iColumn = iColumn + 1
						Case Else
							DataBufferStr(iRow, iColumn - 1) = Mod_Global_Var.ADODB_Recordset.Fields(iField - 1).Value
							iColumn = iColumn + 1
							iField = iField + 1
					End Select
				Loop
				' Advances the shared recordset once per buffer row, so the field reads above
				' always take the current record.
				Mod_Global_Var.ADODB_Recordset.MoveNext()
			Next
			clsCalculateBankSaving = Nothing
			
			' With no records the grid is emptied, and the formatting, summary and status steps
			' are skipped.
			If iRecSum < 0 Then
				JobMgr_DataGridView.RowCount = 0
				Exit Sub
			End If
			
			JobMgr_DataGridView.RowCount = iRecSum + 1
			JobMgr_DataGridView.ColumnCount = 29
			For iColumn = 0 To JobMgr_DataGridView.ColumnCount - 1
				JobMgr_DataGridView.Columns(iColumn).HeaderCell.Value = ColumnHeadingTextStr(iColumn)
			Next
			
			For iGridRow = 0 To JobMgr_DataGridView.RowCount - 1
				For iColumn = 0 To JobMgr_DataGridView.ColumnCount - 1
					tmpData = DataBufferStr(iGridRow, iColumn)
					' A -1 in zero-based column 16 is displayed as a blank cell. The buffer keeps
					' -1, which the calculations above have already used.
					If iColumn = 16 Then
						If DataBufferStr(iGridRow, iColumn) = -1 Then
							tmpData = ""
						End If
					End If
					Show_Grid_Cell_Data(iGridRow, iColumn, tmpData)
				Next
			Next
			JobMgr_DataGridView = Nothing
			
			' Formatting is applied only after every cell has been written.
			clsShowDataGridSetting = Mod_Global_Var.Grid_Setting
			clsShowDataGridSetting.DataGridViewFormatSetting(Bank_Save_DataGridView, "", False, -1, "")
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 14, 15)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 16, -1)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 17, 18)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 19, 20)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 21, 22)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 23, 24)
			clsShowDataGridSetting.Set_Number_Right_Display(Bank_Save_DataGridView, 7, 8)
			clsShowDataGridSetting.Set_Number_Right_Display(Bank_Save_DataGridView, 14, 24)
			clsShowDataGridSetting.Set_Data_YesOrNo_Display(Bank_Save_DataGridView, 25, 25)
			clsShowDataGridSetting.Set_Data_YesOrNo_Display(Bank_Save_DataGridView, 27, 27)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 2, -1)
			clsShowDataGridSetting.DataGridViewColFormat(Bank_Save_DataGridView, "", 4, -1)
			clsShowDataGridSetting = Nothing
			
			If Mod_Common_Func.Is_Empty_Data(Condition_SQL) Then
				Query_SQL &= ""
			Else
				Query_SQL &= ""
			End If
			Query_SQL &= ""
			' Hands the grid and the joined query text to Update_Grid_Query.
			Mod_Common_Func.Update_Grid_Query(Bank_Save_DataGridView, Query_SQL, False)
			
			Query_Bank_Save_Data = Bank_Save_DataGridView
			' Column 15 stays loaded but hidden. Freezing column 3 keeps columns 0 to 3 in view
			' during horizontal scrolling.
			Query_Bank_Save_Data.Columns(15).Visible = False
			Query_Bank_Save_Data.Columns(3).Frozen = True
			Query_Bank_Save_Data = Nothing
			
			Show_Summary_Data()
			
			Analysis_Status = Mod_Global_Var.A_Bank_Info.Get_Analysis_On_Status()
			' An empty status becomes ";" (two empty parts) before it is converted and split.
			If Mod_Common_Func.Is_Empty_Data(Analysis_Status) Then
				Analysis_Status = ";"
			End If
			' The first two status parts are joined with the summary text to form the label text.
			tmpData_Array = Split(CStr(Analysis_Status), ";")
			Separator_Str = ""
			Status_Text = tmpData_Array(0) & Separator_Str
			Status_Text &= tmpData_Array(1) & Separator_Str
			Status_Text &= Get_Summary_Text()
			Analysis_Status_Label.Text = Status_Text
			
		Catch ex As Exception
			' Any failure in querying, calculating or filling shows the exception message and
			' leaves the grid in whatever state it had reached.
			MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
			Exit Sub
		End Try
	End Sub
End Class
