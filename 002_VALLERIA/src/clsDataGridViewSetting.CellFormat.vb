' Styles and formats cells of a grid object reached through late binding, which is passed in as an
' Object and called through its Rows, Cells and Columns members. One method marks every cell in a
' column whose text equals a target value in bold red and centred, and resets all other cells in
' that column to regular black, left-aligned text. The other method sets a display format string
' on one column or on an inclusive range of columns.
Partial Public Class clsDataGridViewSetting
	Inherits clsDatabaseLink
	
	
	'20140114
	'数据表行列化及格式化，改变颜色
	Public Sub Data_Table_Set_Format_CRB_For_Cell(ByVal Data_Table_Obj, ByVal c_txt_value, ByVal c_column, Optional ByVal UpRowSetted = False)
		
		Dim lngRow As Object
		Dim j As Object 'Row地址
		Dim c_txt_str As Object
		Dim fnt_Orgnl_Red_B As System.Drawing.Font
		Dim fnt_Orgnl_Blk_N_B As System.Drawing.Font
		
		'原始化
		fnt_Orgnl_Red_B = New System.Drawing.Font("宋体", 9, System.Drawing.FontStyle.Bold)
		fnt_Orgnl_Blk_N_B = New System.Drawing.Font("宋体", 9, System.Drawing.FontStyle.Regular)
		
		lngRow = Data_Table_Obj
		
		For j = 0 To lngRow.RowCount - 1 Step 1
			
			' A cell value that is Nothing stays Nothing, and any other value is compared as its
			' ToString text.
			c_txt_str = lngRow.Rows(j).Cells(c_column).Value
			
			If Not IsNothing(c_txt_str) Then
				c_txt_str = c_txt_str.ToString()
			End If
			
			If c_txt_str = c_txt_value Then
				lngRow.Rows(j).Cells(c_column).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
				lngRow.Rows(j).Cells(c_column).Style.Font = fnt_Orgnl_Red_B
				lngRow.Rows(j).Cells(c_column).Style.ForeColor = Color.Red
				
				'上行也设置
				If UpRowSetted AndAlso j > 0 Then
					' Row j-1 was already styled on the previous pass, possibly reset to black, so
					' this overrides it. For example, a match at row 2 with UpRowSetted turns rows
					' 1 and 2 red.
					lngRow.Rows(j - 1).Cells(c_column).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
					lngRow.Rows(j - 1).Cells(c_column).Style.Font = fnt_Orgnl_Red_B
					lngRow.Rows(j - 1).Cells(c_column).Style.ForeColor = Color.Red
				End If
			Else
				'原始
				lngRow.Rows(j).Cells(c_column).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
				lngRow.Rows(j).Cells(c_column).Style.Font = fnt_Orgnl_Blk_N_B
				lngRow.Rows(j).Cells(c_column).Style.ForeColor = Color.Black
			End If
			
		Next 
		
		lngRow = Nothing
		
	End Sub
	
	
	
	'2013-01-14
	'数据表单元格式化
	Public Sub DataGridViewColFormat(ByVal Data_Table_Obj As Object, ByVal txtFormat As String, ByVal ColStart As Integer, Optional ByVal ColEnd As Integer = -1)
		
		Dim lngRow As Object
		Dim IDX_Col As Integer
		
		lngRow = Data_Table_Obj
		
		' A ColEnd of -1 means only ColStart is formatted.
		If ColEnd = -1 Then
			'Format设置
			lngRow.Columns(ColStart).DefaultCellStyle.Format = txtFormat
		Else
			' The range includes both ends, and when ColEnd is less than ColStart no column is
			' changed.
			For IDX_Col = ColStart To ColEnd Step 1
				
				'Format设置
				lngRow.Columns(IDX_Col).DefaultCellStyle.Format = txtFormat
				
			Next 
		End If
		
		lngRow = Nothing
		
	End Sub
	
End Class
