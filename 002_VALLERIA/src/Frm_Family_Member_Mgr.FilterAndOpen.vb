Partial Public Class Frm_Family_Member_Mgr

#Region "WHERE Statement"

	Private Function My_Where_Statement() As String
		Dim Birth_Begin As Object
		Dim Birth_End As Object
		Dim Family_No As Object
		Dim Member_Name As Object
		Dim Home_Addr As Object
		Dim Member_Flag As Object
		Dim Tel_No As Object
		Dim Zip_Code As Object
		Dim IsDateChecked As Boolean
		Dim IsFlagYes As Boolean
		Dim MyWhere As Object

		Birth_Begin = Me.Member_Birth_Begin_WhenStart.Value
		Birth_End = Me.Member_Birth_End_WhenStart.Value
		Family_No = clsADODB.Get_Control_Text(Me.TB_Member_Family_No)
		Member_Name = clsADODB.Get_Control_Text(Me.TB_Member_Name)
		Home_Addr = clsADODB.Get_Control_Text(Me.TB_Current_Member_Home_Addr)
		Member_Flag = Me.ComboBox_Member_Flag.Text
		Tel_No = clsADODB.Get_Control_Text(Me.TB_Member_Tel_Name)
		Zip_Code = clsADODB.Get_Control_Text(Me.TB_Member_Zip)
		IsDateChecked = Me.Is_Member_Birth_Name_Check.Checked

		MyWhere = ""
		My_Where_Statement = ""

		'Filter Members starts from whether born day fits filter condition
		If IsDateChecked Then
			If DateDiff(DateInterval.Day, CDate(Birth_End), CDate(Birth_Begin)) <= 0 Then
				MyWhere &= "(Birth_DateTime >= #" & clsADODB.Format_Date_String(CStr(Birth_Begin), "yyyy-MM-dd") & "# and Birth_DateTime <= #" & clsADODB.Format_Date_String(CStr(Birth_End), "yyyy-MM-dd") & "#) and "
			End If
		End If

		'family number
		If Not clsADODB.IsFieldValueEmpty(Family_No) Then
			MyWhere &= clsADODB.Sql_Concat("(Family_No_Of_Member = '", CStr(Family_No)) & "') and "
		End If
		'member name
		If Not clsADODB.IsFieldValueEmpty(Member_Name) Then
			MyWhere &= clsADODB.Sql_Concat("(Member_Name like '*", CStr(Member_Name)) & "*') and "
		End If
		'member Address
		If Not clsADODB.IsFieldValueEmpty(Home_Addr) Then
			MyWhere &= clsADODB.Sql_Concat("(Current_Home_Address like '*", CStr(Home_Addr)) & "*') and "
		End If
		'member flag
		If Not clsADODB.IsFieldValueEmpty(Member_Flag) Then
			If Member_Flag = "是" Then
				IsFlagYes = True
			Else
				IsFlagYes = False
			End If
			MyWhere &= "(Member_Flag = " & IsFlagYes & ") and "
		End If
		'telephone number
		If Not clsADODB.IsFieldValueEmpty(Tel_No) Then
			MyWhere &= clsADODB.Sql_Concat("(Current_Telephone like '*", CStr(Tel_No)) & "*') and "
		End If
		'zip code
		If Not clsADODB.IsFieldValueEmpty(Zip_Code) Then
			MyWhere &= clsADODB.Sql_Concat("(Current_Zip = '", CStr(Zip_Code)) & "') and "
		End If

		'remove the last " and ", then add the where keyword
		If Not clsADODB.IsFieldValueEmpty(MyWhere) Then
			MyWhere = Strings.Left(CStr(MyWhere), Len(MyWhere) - 5)
			MyWhere = " where " & MyWhere
		End If

		My_Where_Statement = CStr(MyWhere)
	End Function

#End Region


	Private Sub Clear_Sub_SearchTxt() Handles CmdClear.Click
		With Me
			.ComboBox_Member_Flag.Text = ""
			.TB_Member_Zip.Text = ""
			.TB_Member_Name.Text = ""
			.TB_Member_Family_No.Text = ""
			.TB_Current_Member_Home_Addr.Text = ""
			.TB_Member_Tel_Name.Text = ""
			.Is_Member_Birth_Name_Check.Checked = False
		End With
	End Sub

	Public Sub Open_Modify_Form()
		Try
			With Me.DGV_Member_Family_Info
				'see if there are some one selected (at least one)
				If (.SelectedRows.Count < 1) Then
					MsgBox("没有选择任何记录，请选择至少一条记录！", MsgBoxStyle.Exclamation, MsgBoxTitle)
					Exit Sub
				End If
				'If user selected more than one recordset, then take the first one.

				Frm_Family_Member_Edit.Member_Id = .SelectedRows(0).Cells(0).Value
				Frm_Family_Member_Edit.My_Parent_Form = Me

				'Now we have our member_id
				'Make Edit Members Form visible, and go into the edit page of this member id
				Show_Child_Form(Frm_Family_Member_Edit)
			End With
		Catch ex As Exception
			MsgBox("打开实体编辑界面失败：" & ex.Message, MsgBoxStyle.Exclamation, MsgBoxTitle)
		End Try
	End Sub

	'isOpenedFromMe: True: open Frm_Family_Member_Edit from me only 
	'               False: this form is opened from another place
	Public Sub Open_Add_Form(ByVal tmpParentForm As Form, Optional ByVal isOpenedFromMe As Boolean = True)
		Try
			If Not IsDBConnected() Then
				MsgBox("没有连接到数据库，不能添加新用户。", MsgBoxStyle.Exclamation, MsgBoxTitle)
				Show_DB_Connect_Form()
				Exit Sub
			End If

			If Not Product_Reg.Product_Is_Registration() Then
				MsgBox("软件尚未注册，不能添加新用户。", MsgBoxStyle.Exclamation, MsgBoxTitle)
				Exit Sub
			End If

			If Not Login_User.User_Cmd_Operation_Allowed(Me.Btn_Member_Add.Name, Me.Name) Then
				MsgBox("您没有执行此操作的权限。", MsgBoxStyle.Exclamation, MsgBoxTitle)
				Exit Sub
			End If

			With Frm_Family_Member_Edit
				'Clear edit page screen
				.Member_Id = ""
				.My_Parent_Form = tmpParentForm

				If isOpenedFromMe Then
					DataViewTable()
					.isOpenedFromMainMgr = True
				Else
					.isOpenedFromMainMgr = False
				End If
			End With

			'Open Frm_Family_Member_Edit page
			Show_Child_Form(Frm_Family_Member_Edit)
		Catch ex As Exception
			MsgBox("打开实体添加界面失败：" & ex.Message, MsgBoxStyle.Exclamation, MsgBoxTitle)
		End Try
	End Sub
End Class
