Option Strict Off
Option Explicit On

Imports VALLERIA
Imports Microsoft.VisualBasic.CompilerServices

Namespace Global.AppModules
Partial Module AppFunctions
	
	''' <summary>
	''' Returns False for an empty or DBNull value. Each character goes through two Strings
	''' functions called by name at run time: the first result replaces C and the second is i. A
	''' character whose new C is numeric passes; any other needs i from 65 to 90 inclusive, or
	''' control jumps to NoAllEnglish and returns False.
	''' </summary>
	Public Function IsAllEnglish(ByVal text As Object) As Boolean
		Dim iA As Integer
		Dim C As Object
		Dim i As Object
		
		If IsEmptyOrDbNull(text) Then
			IsAllEnglish = False
		Else
			For iA = 1 To Len(text)
				C = Mid(text, iA, 1)
				C = NewLateBinding.LateGet(Nothing, GetType(Strings), StringLookup.HiddenStringTable.GetHiddenText(794500), New Object() {C}, Nothing, Nothing, Nothing)
				i = NewLateBinding.LateGet(Nothing, GetType(Strings), StringLookup.HiddenStringTable.GetHiddenText(794514), New Object() {C}, Nothing, Nothing, Nothing)
				If Not IsNumeric(C) Then
					If i < 65 Or i > 90 Then GoTo NoAllEnglish
				End If
			Next
			IsAllEnglish = True
		End If
		Exit Function
		
NoAllEnglish:
		IsAllEnglish = False
	End Function
	
	''' <summary>
	''' Stores a status text in RuntimeState.IHPxIT2Qjp1 and returns nothing. The text is a trial
	''' text followed by Product_Trial_Surplus_Day, a registered text followed by User_Name when
	''' that is not empty, or a not-registered text. After an error IHPxIT2Qjp1 keeps its earlier
	''' value.
	''' </summary>
	Public Sub viRxHStIaKr()
		
		Dim t_checkResult As Object
		Dim t_message As Object
		Dim clsProdReg As VALLERIA.clsProductRegInfo
		Dim regSource As Object
		Dim IsTrial As Boolean
		
		Try
			t_checkResult = ""
			
			If SharedState.RuntimeState.jr4x3jYmRgu.Product_Is_Registration() Then
				IsTrial = SharedState.RuntimeState.jr4x3jYmRgu.Is_Product_Trial_Flag
				If IsTrial Then
					t_message = StringLookup.HiddenStringTable.GetHiddenText(794524) & SharedState.RuntimeState.jr4x3jYmRgu.Product_Trial_Surplus_Day
				Else
					t_message = StringLookup.HiddenStringTable.GetHiddenText(794534)
					clsProdReg = SharedState.RuntimeState.jr4x3jYmRgu
					regSource = SharedState.RuntimeState.VykxI2m3ijp
					' User_Name is read only after GetInfo has been given VykxI2m3ijp passed
					' through Product_Reg_Encode, so these two steps must stay in this order.
					clsProdReg.GetInfo(SharedState.RuntimeState.hc8x3vcglgo.Product_Reg_Encode(regSource))
					t_checkResult = clsProdReg.User_Name
					If Not IsEmptyOrDbNull(t_checkResult) Then
						t_message = t_message & (StringLookup.HiddenStringTable.GetHiddenText(794544) & t_checkResult & StringLookup.HiddenStringTable.GetHiddenText(794550))
					End If
					clsProdReg = Nothing
				End If
			Else
				t_message = StringLookup.HiddenStringTable.GetHiddenText(794556)
			End If
			
			SharedState.RuntimeState.IHPxIT2Qjp1 = t_message
		Catch ex As Exception
			MsgBox(StringLookup.HiddenStringTable.GetHiddenText(794566) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(794602))
			Exit Sub
		End Try
	End Sub
	
	Public Function VerifyCurrentLogin() As Boolean
		Dim itmpDyByPass As Object
		Dim UserInfo As VALLERIA.clsUserInfo
		Dim hasNameAndPassword As Boolean
		Dim t_check As Boolean
		
		' There are two ways to return True; every other path returns this False, and exceptions
		' from the calls below are not caught here.
		VerifyCurrentLogin = False
		
		hasNameAndPassword = Not IsEmptyOrDbNull(SharedState.GlobalDefinitions.LoginName) And Not IsEmptyOrDbNull(SharedState.GlobalDefinitions.LoginPassword)
		If hasNameAndPassword Then
			' The first way returns True at once when LoginName equals JfhxIccxar0 and the md5 of
			' LoginPassword equals a fixed string. It skips the account check and the OC3xIUt99D6
			' test below. And does not short-circuit, so md5 runs even when the names differ.
			t_check = SharedState.GlobalDefinitions.LoginName = SharedState.RuntimeState.JfhxIccxar0 And SharedState.RuntimeState.hc8x3vcglgo.md5(SharedState.GlobalDefinitions.LoginPassword, 32) = StringLookup.HiddenStringTable.GetHiddenText(794618)
			If t_check Then
				VerifyCurrentLogin = True
				Exit Function
			End If
		End If
		
		t_check = IsEmptyOrDbNull(SharedState.GlobalDefinitions.LoginName) Or IsEmptyOrDbNull(SharedState.GlobalDefinitions.RecentUserPassword)
		If t_check Then Exit Function
		
		' The second way uses RecentUserPassword, not LoginPassword: it is decoded with My_Decode,
		' hashed, and checked against LoginName by CheckUserAccountDirected. Even after that
		' passes, True needs OC3xIUt99D6 to be False.
		itmpDyByPass = SharedState.RuntimeState.hc8x3vcglgo.md5(SharedState.RuntimeState.hc8x3vcglgo.My_Decode(SharedState.GlobalDefinitions.RecentUserPassword), 32)
		
		UserInfo = SharedState.GlobalDefinitions.UserInfo
		t_check = Not UserInfo.CheckUserAccountDirected(SharedState.GlobalDefinitions.LoginName, itmpDyByPass)
		If t_check Then Exit Function
		
		UserInfo = Nothing
		t_check = SharedState.RuntimeState.OC3xIUt99D6
		If Not t_check Then
			VerifyCurrentLogin = True
		End If
	End Function
	
	Public Function GetGanZhiText(ByVal dateValue As Object) As Object
		
		Dim I_year As Integer
		Dim I_month As Integer
		Dim I_day As Integer
		Dim I_hour As Integer
		Dim d1 As Object
		Dim Str As Object
		
		GetGanZhiText = ""
		Try
			I_year = Year(dateValue)
			I_month = Month(dateValue)
			I_day = DateAndTime.Day(dateValue)
			I_hour = Hour(dateValue)
			
			' Year, month, day and hour go to HuangLi.hGz, and gzStr formats its result between
			' two fixed strings. A value that is not a date raises an error, so a message box
			' shows and the result stays an empty string.
			d1 = SharedState.GlobalDefinitions.HuangLi.hGz(I_year, I_month, I_day, I_hour, StringLookup.HiddenStringTable.GetHiddenText(794686), False)
			
			Str = StringLookup.HiddenStringTable.GetHiddenText(794708) & SharedState.GlobalDefinitions.HuangLi.gzStr(d1) & StringLookup.HiddenStringTable.GetHiddenText(794714)
			
			GetGanZhiText = Str
		Catch ex As Exception
			MsgBox(StringLookup.HiddenStringTable.GetHiddenText(794720) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(794756))
		End Try
	End Function
End Module
End Namespace
