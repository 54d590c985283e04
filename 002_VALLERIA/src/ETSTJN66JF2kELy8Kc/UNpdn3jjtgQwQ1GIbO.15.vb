Option Strict Off
Option Explicit On

Imports VALLERIA
Imports Microsoft.VisualBasic.CompilerServices

Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO
	
	Public Function srOxHqXfoyx(ByVal d As Object) As Boolean
		Dim iA As Integer
		Dim C As Object
		Dim i As Object
		
		If KntxQzGMOsb(d) Then
			srOxHqXfoyx = False
		Else
			For iA = 1 To Len(d)
				C = Mid(d, iA, 1)
				C = NewLateBinding.LateGet(Nothing, GetType(Strings), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794500), New Object() {C}, Nothing, Nothing, Nothing)
				i = NewLateBinding.LateGet(Nothing, GetType(Strings), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794514), New Object() {C}, Nothing, Nothing, Nothing)
				If Not IsNumeric(C) Then
					If i < 65 Or i > 90 Then GoTo NoAllEnglish
				End If
			Next
			srOxHqXfoyx = True
		End If
		Exit Function
		
NoAllEnglish:
		srOxHqXfoyx = False
	End Function
	
	Public Sub viRxHStIaKr()
		
		Dim t_checkResult As Object
		Dim t_message As Object
		Dim clsProdReg As VALLERIA.clsProductRegInfo
		Dim regSource As Object
		Dim IsTrial As Boolean
		
		Try
			t_checkResult = ""
			
			If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.jr4x3jYmRgu.Product_Is_Registration() Then
				IsTrial = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.jr4x3jYmRgu.Is_Product_Trial_Flag
				If IsTrial Then
					t_message = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794524) & cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.jr4x3jYmRgu.Product_Trial_Surplus_Day
				Else
					t_message = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794534)
					clsProdReg = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.jr4x3jYmRgu
					regSource = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.VykxI2m3ijp
					clsProdReg.GetInfo(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.hc8x3vcglgo.Product_Reg_Encode(regSource))
					t_checkResult = clsProdReg.User_Name
					If Not KntxQzGMOsb(t_checkResult) Then
						t_message = t_message & (d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794544) & t_checkResult & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794550))
					End If
					clsProdReg = Nothing
				End If
			Else
				t_message = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794556)
			End If
			
			cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.IHPxIT2Qjp1 = t_message
		Catch ex As Exception
			MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794566) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794602))
			Exit Sub
		End Try
	End Sub
	
	Public Function VJYxHKkUQio() As Boolean
		Dim itmpDyByPass As Object
		Dim UserInfo As VALLERIA.clsUserInfo
		Dim hasNameAndPassword As Boolean
		Dim t_check As Boolean
		
		VJYxHKkUQio = False
		
		hasNameAndPassword = Not KntxQzGMOsb(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.nugxIACXKgN) And Not KntxQzGMOsb(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.IfLxI7s1vMU)
		If hasNameAndPassword Then
			t_check = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.nugxIACXKgN = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.JfhxIccxar0 And cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.hc8x3vcglgo.md5(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.IfLxI7s1vMU, 32) = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794618)
			If t_check Then
				VJYxHKkUQio = True
				Exit Function
			End If
		End If
		
		t_check = KntxQzGMOsb(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.nugxIACXKgN) Or KntxQzGMOsb(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.MiMxIsa7KpE)
		If t_check Then Exit Function
		
		itmpDyByPass = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.hc8x3vcglgo.md5(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.hc8x3vcglgo.My_Decode(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.MiMxIsa7KpE), 32)
		
		UserInfo = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl
		t_check = Not UserInfo.CheckUserAccountDirected(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.nugxIACXKgN, itmpDyByPass)
		If t_check Then Exit Function
		
		UserInfo = Nothing
		t_check = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.OC3xIUt99D6
		If Not t_check Then
			VJYxHKkUQio = True
		End If
	End Function
	
	Public Function X5NxHrQYhiO(ByVal d As Object) As Object
		
		Dim I_year As Integer
		Dim I_month As Integer
		Dim I_day As Integer
		Dim I_hour As Integer
		Dim d1 As Object
		Dim Str As Object
		
		X5NxHrQYhiO = ""
		Try
			I_year = Year(d)
			I_month = Month(d)
			I_day = DateAndTime.Day(d)
			I_hour = Hour(d)
			
			d1 = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.hTSx3wmMRIk.hGz(I_year, I_month, I_day, I_hour, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794686), False)
			
			Str = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794708) & cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.hTSx3wmMRIk.gzStr(d1) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794714)
			
			X5NxHrQYhiO = Str
		Catch ex As Exception
			MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794720) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(794756))
		End Try
	End Function
End Module
End Namespace
