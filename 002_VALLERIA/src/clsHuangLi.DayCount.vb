' Provides calendar arithmetic for clsHuangLi: a running day count from year, month and day, a
' month-length label, a leap-year test, and adding a signed number of days to a "year-month-day"
' string. isRunNian chooses the Gregorian or the Julian leap rule from the result of ifGr, and
' both gongliStatus and addDate rely on it for February's length. addDate walks month by month
' instead of converting to a day count, so the leap status is checked again whenever the walk
' enters February. Parameters are untyped, and Option Strict Off lets strings and numbers convert
' implicitly.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports adodb

Partial Public Class clsHuangLi

	'按年月日计算累计天数，1582年以后按公历规则修正
	Private Function GetTotalDays(ByVal d, ByVal e, ByVal h)
		Dim m, n

		' Counts (d-1) years of 365 days plus one leap day per four years, adds the result of D0,
		' and subtracts 2.
		n = (d - 1) * 365 + Math.Floor((d - 1) / 4) + D0(d, e, h) - 2
		If d > 1582 Then
			' For years after 1582, drops century leap days and restores those divisible by 400;
			' for d=2000 the adjustment is -19+4+2 = -13.
			n = n + (-Math.Floor((d - 1) / 100) + Math.Floor((d - 1) / 400) + 2)
		End If
		m = n
		Return m
	End Function
	'------- 通过年,月，获取该月的状态（大月,小月,闰年2月）   -----'
	Public Function gongliStatus(ByVal tYear, ByVal tMonth)
		Dim filds As String

		filds = ""
		If IsNumeric(tYear) And IsNumeric(tMonth) Then
			' 31-day months give "大", February gives "闰" or "平" by leap status, the rest "小";
			' non-numeric input leaves "".
			If (tMonth = 1 Or tMonth = 3 Or tMonth = 5 Or tMonth = 7 Or tMonth = 8 Or tMonth = 10 Or tMonth = 12) Then
				filds = "大"
			ElseIf (tMonth = 2) Then
				If isRunNian(tYear, tMonth, 1) = True Then
					filds = "闰"
				Else
					filds = "平"
				End If
			Else
				filds = "小"
			End If
		End If
		gongliStatus = filds
	End Function

	'检查是否闰年
	Public Function isRunNian(ByVal y, ByVal m, ByVal d)
		Dim tTBol As Boolean
		Dim tNum
		Dim bln As Boolean

		' A result of 1 from ifGr selects the Gregorian rule and anything else the Julian rule, so
		' 1900 is leap only under the Julian branch.
		tNum = ifGr(y, m, d, 1)
		bln = False
		If tNum = 1 Then
			'公历闰年计算方式
			tTBol = (y Mod 100 <> 0 And y Mod 4 = 0) Or (y Mod 400 = 0)
			If tTBol Then
				bln = True
			End If
		Else
			'儒略历闰年计算方式
			tTBol = (y Mod 4 = 0)
			If tTBol Then
				bln = True
			End If
		End If
		isRunNian = bln
	End Function

	'日期加减天数，返回 年月日 字符串
	Public Function addDate(ByVal tDate, ByVal numDay)
		Dim dateDay As String, yyMM As String, daY As String
		Dim kk As Integer
		Dim monArr() As Integer
		Dim tSign As String
		Dim signArr() As String, yearArr() As String
		Dim numRate As Double

		dateDay = ""
		yyMM = ""
		daY = ""
		' A leading minus marks a negative year; it is stripped before splitting on "-" and
		' reapplied afterwards, so "-500-3-1" gives year -500.
		tSign = Left(CStr(tDate), 1)
		If tSign = "-" Then
			dateDay = Right(CStr(tDate), Len(tDate) - 1)
			signArr = Split(dateDay, "-", -1, CompareMethod.Binary)
			dateDay = signArr(0) * -1
			yyMM = signArr(1)
			daY = signArr(2)
		Else
			yearArr = Split(CStr(tDate), "-", -1, CompareMethod.Binary)
			dateDay = yearArr(0)
			yyMM = yearArr(1)
			daY = yearArr(2)
		End If

		monArr = New Integer() {0, 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
		numRate = 1
		If yyMM = 2 Then
			If isRunNian(dateDay, yyMM, daY) = True Then
				monArr(2) = 29
			Else
				monArr(2) = 28
			End If
		End If
		kk = 0

		If numDay * 1 >= 0 Then
			'时间日 加 正数
			kk = monArr(yyMM) - daY
			Do While numDay * 1 >= 0
				If numDay * 1 <= kk * 1 Then
					daY = daY + numDay
					Exit Do
				End If
				If yyMM = 12 Then
					dateDay = dateDay + 1
					yyMM = 1
					daY = 1
				Else
					yyMM = yyMM + 1
					daY = 1
				End If
				numDay = numDay - (kk + 1)
				' February's length is refreshed here because the year may have just changed.
				If yyMM = 2 Then
					If isRunNian(dateDay, yyMM, daY) = True Then
						monArr(2) = 29
					Else
						monArr(2) = 28
					End If
				End If
				kk = monArr(yyMM) - daY
			Loop
		Else
			'时间日 加 负数
			kk = daY
			Do While numDay * 1 <= 0
				If numDay * -1 < daY * 1 Then
					daY = daY + numDay
					Exit Do
				End If
				If yyMM = 1 Then
					dateDay = dateDay - 1
					yyMM = 12
					daY = 31
				Else
					yyMM = yyMM - 1
					If yyMM = 2 Then
						If isRunNian(dateDay, yyMM, daY) = True Then
							monArr(2) = 29
						Else
							monArr(2) = 28
						End If
					End If
					daY = monArr(yyMM)
				End If
				numDay = numDay + kk
				If yyMM = 2 Then
					If isRunNian(dateDay, yyMM, daY) = True Then
						monArr(2) = 29
					Else
						monArr(2) = 28
					End If
				End If
				kk = monArr(yyMM)
			Loop
		End If

		' The parts are joined without zero padding.
		Return dateDay & "-" & yyMM & "-" & daY
	End Function
End Class
