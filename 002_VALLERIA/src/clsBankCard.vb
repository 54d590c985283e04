Option Strict Off
Option Explicit On
Public Class clsBankCard
	Inherits clsDatabaseLink

	''' <summary>
	''' Returns the value as plain integer text for SQL, or Nothing when it is not an integer.
	''' Example: " 42 " gives "42", "-7" gives "-7", "4.2" gives Nothing. Trim is needed because
	''' only a leading sign is allowed, not spaces.
	''' </summary>
	Private Function Id_Sql_Value(ByVal value As Object) As String
		Dim number As Long
		If Long.TryParse(Trim(CStr(value)), System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture, number) Then
			Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
		End If
		Return Nothing
	End Function

	Public Function Get_New_Id() As String
		Dim strSql As String
		Dim isEof As Boolean
		Dim code As Integer

		strSql = "select Max(id)+1"
		strSql += " from bank_card_info"
		AppData.GlobalVars.Rst = QueryExt(strSql)
		isEof = AppData.GlobalVars.Rst.EOF
		' EOF or a NULL maximum means the table has no rows, so numbering starts at BC1.
		If isEof OrElse IsDBNull(AppData.GlobalVars.Rst.Fields(0).Value) Then
			code = 1
		Else
			code = CInt(AppData.GlobalVars.Rst.Fields(0).Value + 1)
		End If
		Get_New_Id = "BC" & CStr(code)
		' The recordset is shared through GlobalVars, so it is closed and cleared before
		' disconnecting. Any caller holding that recordset loses it here.
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	'*** 函数说明: 获取银行卡账号信息
	Public Function Get_Bank_Card_No(ByVal Card_Id) As Object
		Dim strSql As Object
		Dim check As Boolean

		Get_Bank_Card_No = ""
		check = AppCommon.PublicFunctions.IsEmptyValue(Card_Id)
		If check Then Exit Function
		Dim idValue As String = Id_Sql_Value(Card_Id)
		' A non-integer id never reaches the SQL text; the caller gets "" as if no card matched.
		If idValue Is Nothing Then Exit Function
		strSql = "Select bank_card_no From bank_card_info Where id = " & idValue & ""
		AppData.GlobalVars.Rst = QueryExt(strSql)
		check = Not AppData.GlobalVars.Rst.EOF And Not AppData.GlobalVars.Rst.BOF
		If check Then
			Get_Bank_Card_No = AppData.GlobalVars.Rst.Fields("bank_card_no").Value
		End If
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	'通过银行卡账号得到银行卡ID
	Public Function Get_Bank_Card_Id(ByVal Card_No) As Object
		Dim strSql As Object
		Dim check As Boolean

		Get_Bank_Card_Id = ""
		check = AppCommon.PublicFunctions.IsEmptyValue(Card_No)
		If check Then Exit Function
		' Single quotes are doubled so a card number with an apostrophe stays inside the literal.
		' Example: O'B becomes 'O''B'.
		strSql = "Select id From bank_card_info Where bank_card_no = '" & Replace(Card_No & "", "'", "''") & "'"
		AppData.GlobalVars.Rst = QueryExt(strSql)
		check = Not AppData.GlobalVars.Rst.EOF And Not AppData.GlobalVars.Rst.BOF
		If check Then
			Get_Bank_Card_Id = AppData.GlobalVars.Rst.Fields("id").Value
		End If
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	'*** 功能描述:根据Card_Id查询该Card_id 信息
	'*** 参数:Card_Id:银行卡Id
	'*** 返回值:银行卡信息
	'*** 功能调用列表:QueryExt;DbDisconnect
	Public Function Get_Bank_Card_Info(ByVal Card_Id) As Object
		Dim strSql As Object
		Dim check As Boolean

		Get_Bank_Card_Info = ""
		check = AppCommon.PublicFunctions.IsEmptyValue(Card_Id)
		If check Then Exit Function
		Dim idValue As String = Id_Sql_Value(Card_Id)
		If idValue Is Nothing Then Exit Function
		strSql = "Select * From bank_card_info Where id =" & idValue & ""
		AppData.GlobalVars.Rst = QueryExt(strSql)
		check = Not AppData.GlobalVars.Rst.EOF And Not AppData.GlobalVars.Rst.BOF
		If check Then
			Get_Bank_Card_Info = AppData.GlobalVars.Rst.Fields("id").Value
			Get_Bank_Card_Info = Get_Bank_Card_Info & ("|" & AppData.GlobalVars.Rst.Fields("bank_card_no").Value)
			Get_Bank_Card_Info = Get_Bank_Card_Info & ("|" & AppData.GlobalVars.Rst.Fields("bank_name").Value)
			Get_Bank_Card_Info = Get_Bank_Card_Info & ("|" & AppData.GlobalVars.Rst.Fields("Card_type").Value)
		End If
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	'*** 功能描述:根据Card_Id 查询银行卡信息
	'*** 参数:Card_Id:银行卡Id
	'*** 功能调用列表:QueryExt;DbDisconnect
	Public Function Get_Bank_Card_No_Info(ByVal Card_Id) As Object
		Dim strSql As Object
		Dim check As Boolean

		Get_Bank_Card_No_Info = ""
		check = AppCommon.PublicFunctions.IsEmptyValue(Card_Id)
		If check Then Exit Function
		Dim idValue As String = Id_Sql_Value(Card_Id)
		If idValue Is Nothing Then Exit Function
		strSql = AppCommon.PublicFunctions.BuildSql("Select id,bank_card_no From bank_card_info")
		strSql = strSql & (" Where id = " & idValue & " order by id desc ")
		AppData.GlobalVars.Rst = QueryExt(strSql)
		' Only the first row is read; its bank_card_no is returned.
		If Not AppData.GlobalVars.Rst.EOF Then
			Get_Bank_Card_No_Info = AppData.GlobalVars.Rst.Fields("bank_card_no").Value
		End If
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	'*** 函数说明: 检查数据是否重复
	Public Function Check_Record_Is_Overlap(ByVal Card_No, ByVal Card_Type) As Boolean
		Dim strSql As Object
		Dim check As Boolean

		Check_Record_Is_Overlap = False
		check = AppCommon.PublicFunctions.IsEmptyValue(Card_No) Or AppCommon.PublicFunctions.IsEmptyValue(Card_Type)
		' If either value is empty, the pair is treated as not duplicated.
		If check Then Exit Function
		strSql = "Select * From bank_card_info where  bank_card_no ='" & Replace(Card_No & "", "'", "''") & "' and Card_type='" & Replace(Card_Type & "", "'", "''") & "'"
		AppData.GlobalVars.Rst = QueryExt(strSql)
		check = Not AppData.GlobalVars.Rst.EOF And Not AppData.GlobalVars.Rst.BOF
		' True means a card with the same number and type exists, and the user has already been
		' warned.
		If check Then
			MsgBox("异常的操作，请检查！", MsgBoxStyle.Exclamation, "警告")
			Check_Record_Is_Overlap = True
		End If
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	'*** 函数说明:数据是否有关联
	Public Function Operate_Allowed(ByVal id) As Boolean
		Dim Result As Boolean
		Dim check As Boolean

		Operate_Allowed = True
		check = AppCommon.PublicFunctions.IsEmptyValue(id)
		' An empty id is treated as allowed. No recordset is opened here, so there is nothing to
		' close.
		If check Then Exit Function
		Result = AppCommon.PublicFunctions.CheckOperateAllowed("", "", "", id)
		check = Not Result
		If check Then
			MsgBox("该数据已经被其它操作使用，您不能修改或删除该数据！", MsgBoxStyle.Exclamation, "警告")
			Operate_Allowed = False
		End If
	End Function

	'*** 函数说明:检查数据是否与其它表有相关性
	Public Function Have_Data_In_Relate_Table(ByVal id) As Boolean
		Dim related As Boolean
		Dim Check_Str As String
		Dim reslt As Boolean

		Have_Data_In_Relate_Table = False
		reslt = AppCommon.PublicFunctions.IsEmptyValue(id)
		If reslt Then Exit Function
		' The linked-table check runs first and returns before any query is made here.
		related = Query_Record_In_Table("bank_card_id", "concrete_business", "member_bank_card_id", id)
		reslt = related
		If reslt Then
			MsgBox("", MsgBoxStyle.Exclamation, "")
			Have_Data_In_Relate_Table = True
			Exit Function
		End If
		Dim idValue As String = Id_Sql_Value(id)
		' A non-integer id skips the second check and reports no related data.
		If idValue Is Nothing Then Exit Function
		' Only member cards with status 'Permanent' block the change.
		Check_Str = "Select * From member_bank_card_info  Where bank_card_id =" & idValue & " and status='Permanent'"
		AppData.GlobalVars.Rst = QueryExt(Check_Str)
		reslt = Not AppData.GlobalVars.Rst.EOF
		If reslt Then
			MsgBox("你所选择的记录在数据表里面：member_bank_card_info" & vbCrLf & "存在相关记录！", MsgBoxStyle.Exclamation, "")
			Have_Data_In_Relate_Table = True
		End If
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()
	End Function

	Public Sub addCashAccountInCardTable()
		Dim tmp, str_sql, cond, strExistedSql, saveSql, nextrecordid As String
		Dim strExistedRst As Boolean

		strExistedSql = "select * from bank_card_info where bank_card_no='现金'"
		AppData.GlobalVars.Rst = QueryExt(strExistedSql)
		strExistedRst = Not AppData.GlobalVars.Rst.EOF
		' The cash entry already exists. Close and disconnect before leaving so the shared
		' recordset is not left open.
		If strExistedRst Then
			AppData.GlobalVars.Rst.Close()
			AppData.GlobalVars.Rst = Nothing
			DbDisconnect()
			Exit Sub
		End If

		' Get_New_Id closes the shared recordset and disconnects itself, so it must run before the
		' next query reopens it.
		nextrecordid = Get_New_Id()
		cond = "bank_card_no='现金'"
		strExistedSql = "select * from bank_card_info where " & cond & ""
		AppData.GlobalVars.Rst = QueryExt(strExistedSql)
		strExistedRst = Not AppData.GlobalVars.Rst.EOF
		While strExistedRst
			cond += ""
			strExistedSql = "select * from bank_card_info where " & cond & ""
			AppData.GlobalVars.Rst = QueryExt(strExistedSql)
			strExistedRst = Not AppData.GlobalVars.Rst.EOF
		End While
		AppData.GlobalVars.Rst.Close()
		AppData.GlobalVars.Rst = Nothing
		DbDisconnect()

		tmp = nextrecordid & ""
		tmp = tmp & cond & ""
		tmp += ""
		tmp += ""
		tmp += ""
		tmp = tmp & AppCommon.PublicFunctions.FormatText(CStr(Today), "") & ""
		tmp += ""
		tmp += ""
		tmp += ""
		tmp += ""
		tmp += ""
		tmp += ""
		tmp += ""
		tmp = tmp & AppData.GlobalVars.DataCenter & "','"
		tmp = tmp & AppCommon.PublicFunctions.ToShortDateSql(Now) & "','"
		tmp = tmp & AppData.GlobalVars.DataCenter & "','"
		tmp = tmp & AppCommon.PublicFunctions.ToShortDateSql(Now) & ""
		tmp += ""
		' The pending-update record is saved before the card row itself is inserted.
		Save_Data("WaitForUpdateTableInfo", "WaitForUpdateTableInfo", "id", tmp, nextrecordid, "", "bank_card_no", False)

		str_sql = " insert into bank_card_info(id,bank_card_no,bank_name"
		saveSql = str_sql & ") values("
		AppData.GlobalVars.DbLink.Save_Data("bank_card_info", "Add", "id", saveSql, str_sql, "", "bank_card_no", False)
	End Sub

End Class
