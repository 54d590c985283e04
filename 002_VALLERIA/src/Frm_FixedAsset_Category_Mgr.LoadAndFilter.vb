Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class Frm_FixedAsset_Category_Mgr
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Resets the filter boxes to blank and shows the grid with only refresh enabled. The reload
	''' therefore runs with no filters, so Get_Category_Where_Str returns an empty string and every
	''' category is loaded.
	''' </summary>
	Private Sub Init_Form_Status()
		With Me
			.txt_CategoryId.Text = ""
			.cbo_IsValid.Text = ""
			.txb_Category.Text = ""
			.RichTextBox1.Visible = False
			.dgv_Data.Visible = True
			tsb_Refresh.Enabled = True
			btn_File_Edit.Enabled = False
			btn_File_Delete.Enabled = False
			btn_File_Print.Enabled = False
		End With
		
		Call GetDataFromDb()
	End Sub
	
	Public Sub GetDataFromDb()
		Dim SqlStr As String
		Dim FieldValue As Object
		Dim i, j, k As Integer
		
		Try
			' The named base query has the optional where clause appended, so the base query must
			' not end in its own where clause.
			SqlStr = ADO_Get_SQLCMD_String_From_SQLStatements("FixedCategoryQuery") & Get_Category_Where_Str()
			
			g_Rs = g_Db.QueryExt(SqlStr)
			' Rows are copied in Category_Id order. This holds whatever order the base query
			' gives.
			g_Rs.Sort = "Category_Id"
			
			' The grid is sized from the recordset counts before it is filled. The row loop below
			' then reads exactly RecordCount records.
			dgv_Data.RowCount = g_Rs.RecordCount
			dgv_Data.ColumnCount = g_Rs.Fields.Count
			
			With dgv_Data
				For i = 0 To .ColumnCount - 1
					.Columns(i).HeaderCell.Value = g_Rs.Fields(i).Name
				Next
				
				' Each row copies the current record's fields and then calls MoveNext. This relies
				' on the recordset starting at its first record.
				For j = 0 To .RowCount - 1
					For k = 0 To .ColumnCount - 1
						FieldValue = g_Rs.Fields(k).Value
						' Null or empty field values are shown as "".
						If IsNullOrEmptyValue(FieldValue) Then
							FieldValue = ""
						End If
						.Rows(j).Cells(k).Value = FieldValue
					Next
					g_Rs.MoveNext()
				Next
			End With
			
			' The recordset is closed and the connection dropped before formatting, because the
			' formatting steps below only touch the grid.
			g_Rs.Close()
			g_Rs = Nothing
			g_Db.DbDisconnect()
			
			g_GridSetting.DataGridViewFormatSetting(dgv_Data, "FixedCategory", False, -1, "")
			
			Set_Grid_Columns_Style()
			
			With g_GridSetting
				' These fixed column indices (3 formatted, 0 centred, 5 shown as yes/no, 2 frozen)
				' depend on the query's column order.
				.DataGridViewColFormat(dgv_Data, "", 3, -1)
				.DataGridViewColCenter(dgv_Data, 0)
				.Set_Data_YesOrNo_Display(dgv_Data, 5, 5)
			End With
			
			With dgv_Data
				.Columns(2).Frozen = True
			End With
		Catch ex As Exception
			' Cleanup and disconnect run only if g_Rs was assigned. The recordset is closed only
			' if it is still open.
			If g_Rs IsNot Nothing Then
				If g_Rs.State = ObjectStateEnum.adStateOpen Then g_Rs.Close()
				g_Rs = Nothing
				g_Db.DbDisconnect()
			End If
			MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
		End Try
	End Sub
	
	Private Function Get_Category_Where_Str() As String
		Dim WhereStr As Object
		Dim CategoryId As Object
		Dim IsValid As Object
		Dim CategoryName As Object
		Dim bIsValid As Boolean
		
		CategoryId = Get_Ctl_Value(txt_CategoryId)
		IsValid = cbo_IsValid.Text
		CategoryName = Get_Ctl_Value(txb_Category)
		
		WhereStr = ""
		
		' Each filled filter adds "condition and ". The final 5-character " and " is removed
		' below. For example, an id filter plus "可用" gives "<id like> and Enable_Flag=True".
		If Not IsNullOrEmptyValue(CategoryId) Then
			WhereStr = WhereStr & (Get_Like_Str("Category_Id", CStr(CategoryId)) & " and ")
		End If
		
		If Not IsNullOrEmptyValue(IsValid) Then
			' Any non-blank text other than exactly "可用" filters for Enable_Flag=False.
			If IsValid = "可用" Then
				bIsValid = True
			Else
				bIsValid = False
			End If
			WhereStr = WhereStr & ("Enable_Flag=" & bIsValid & " and ")
		End If
		
		If Not IsNullOrEmptyValue(CategoryName) Then
			WhereStr = WhereStr & (Get_Like_Str("Category_Name", CStr(CategoryName)) & " and ")
		End If
		
		If Not IsNullOrEmptyValue(WhereStr) Then
			WhereStr = Strings.Left(CStr(WhereStr), Len(WhereStr) - 5)
			WhereStr = " where " & WhereStr
		End If
		
		Get_Category_Where_Str = CStr(WhereStr)
	End Function
	
	Private Sub CMD_Clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClear.Click
		Clear_Query_Cond()
	End Sub
	
	Private Sub Clear_Query_Cond()
		With Me
			.cbo_IsValid.Text = ""
			.txb_Category.Text = ""
			.txt_CategoryId.Text = ""
		End With
	End Sub
	
	Public Sub Open_Modify_Form()
		Try
			With dgv_Data
				If .SelectedRows.Count < 1 Then
					MsgBox("", MsgBoxStyle.Exclamation, "")
					Exit Sub
				End If
				
				' The edit form receives column 0 of the first selected row as its CategoryId.
				Frm_FixedAsset_Category_Edit.CategoryId = CStr(.SelectedRows(0).Cells(0).Value)
				Frm_FixedAsset_Category_Edit.MyParentForm = Me
				Show_Form(Frm_FixedAsset_Category_Edit)
			End With
		Catch ex As Exception
			MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
		End Try
	End Sub
	
	Public Sub Open_Add_Form(ByVal tmpParentForm As System.Windows.Forms.Form, Optional ByVal isOpenedFromMe As Boolean = True)
		Try
			' The login check comes before the right check, and a failed login opens the login
			' form.
			If Not Check_Login_Status() Then
				MsgBox("", MsgBoxStyle.Exclamation, "")
				Show_Login_Form()
				Exit Sub
			End If
			
			If Not g_UserRight.User_Cmd_Operation_Allowed(btn_File_New.Name, Me.Name) Then
				MsgBox("", MsgBoxStyle.Exclamation, "")
				Exit Sub
			End If
			
			With Frm_FixedAsset_Category_Edit
				' An empty CategoryId puts the edit form in add mode. Only when opened from this
				' form is the grid view restored and the flag set.
				.CategoryId = ""
				.MyParentForm = tmpParentForm
				If isOpenedFromMe Then
					DataViewTable()
					.isOpenedFromMainMgr = True
				Else
					.isOpenedFromMainMgr = False
				End If
			End With
			
			Show_Form(Frm_FixedAsset_Category_Edit)
		Catch ex As Exception
			MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
		End Try
	End Sub
	
	Private Sub tsb_ViewTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuItem1.Click, RBtn_List.Click
		DataViewTable()
	End Sub
	
	Private Sub tsb_ViewText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuItem2.Click
		DataViewText()
	End Sub

End Class
