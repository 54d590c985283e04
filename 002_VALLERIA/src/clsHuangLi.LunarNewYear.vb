' Computes the solar date of a lunar new year as a "year-month-day" string, or "" if it cannot
' find one. It starts from January 1 of the next year, or December 31 of the given year, and moves
' to the first day of that date's lunar month. It then steps month by month with calcLunMon and
' addDate, counting the steps from lunMon and leapMon. Negative years carry a leading minus, which
' every parsing step allows for.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class clsHuangLi

	''' <summary>
	''' tYear is an Object, so adding and multiplying coerce string input to numbers. lunYear keeps
	''' the given year while tYear becomes the next one.
	''' </summary>
	Public Function getSolarDateNewNongLiYear(ByVal tYear As Object) As Object
		Dim retV As Object
		Dim lunYear As Object
		Dim startDate As Object, solarDate As Object
		Dim lunDayNum As Object, lunMonNum As Object, lunMonLeap As Object
		Dim leapMonNum As Object, prevLeapMonNum As Object
		Dim monCnt As Integer, dayDiff As Integer

		Dim tmpArr() As String
		Dim firstChar As String
		Dim tmpYear As String
		Dim tmpMonth As String
		Dim tmpDay As String

		Dim monArr() As String
		Dim monFirstChar As String
		Dim monYear As String
		Dim monMonth As String
		Dim monDay As String
		Dim monIdx As Integer

		Dim backArr() As String
		Dim backFirstChar As String
		Dim backYear As String
		Dim backMonth As String
		Dim backDay As String
		Dim backIdx As Integer

		lunYear = tYear
		tYear = tYear + 1
		startDate = tYear & "-1-1"
		lunDayNum = Int(lunDate(tYear, 1, 1))
		lunMonNum = lunMon(tYear, 1, 1, False)
		' The offset is 1 - lunDayNum, so a lunar day value of 15 gives -14, landing on that lunar
		' month's first day.
		solarDate = addDate(startDate, 1 - lunDayNum)
		dayDiff = 0
		leapMonNum = leapMon(tYear)
		monCnt = Math.Abs(lunMonNum) - 1
		lunMonLeap = lunMon(tYear, 1, 1, True)

		' Multiplying by 1 forces a numeric rather than string comparison of the Object values.
		If tYear * 1 > lunMonLeap * 1 Then
			startDate = lunYear & "-1-1"
			lunDayNum = Int(lunDate(lunYear, 1, 1))
			lunMonNum = lunMon(lunYear, 1, 1, False)
			solarDate = addDate(startDate, 1 - lunDayNum)
			monCnt = Math.Abs(lunMonNum) - 1
			' The step count is the months left to 12; a lunar month of 11 gives 12 - 10 = 2
			' forward steps.
			monCnt = 12 - monCnt
			dayDiff = 0
			lunMonLeap = lunMon(lunYear, 1, 1, True)
			leapMonNum = leapMon(lunYear)
			prevLeapMonNum = leapMon(lunYear - 1)

			If lunYear = -1046 Or lunYear = 9 Then
				monCnt = monCnt - 1
			End If

			' One extra step is added when the lunar month is at or below a leap value of 12.
			' Years from -100 to 1999 test the previous year's leap value instead.
			If (lunMonNum <= leapMonNum * 1 And lunMonNum * 1 > 0 And leapMonNum = 12 And lunYear * 1 >= 2000) _
				Or (lunMonNum <= prevLeapMonNum * 1 And lunMonNum * 1 > 0 And prevLeapMonNum = 12 And lunYear * 1 >= -100 And lunYear * 1 < 2000) _
				Or (lunMonNum <= leapMonNum * 1 And lunMonNum * 1 > 0 And leapMonNum = 12 And lunYear * 1 < -100) Then
				monCnt = monCnt + 1
			Else
				leapMonNum = leapMon(lunMonLeap)
				If lunMonNum <= leapMonNum * 1 And lunMonNum * 1 > 0 And leapMonNum * 1 < 12 Then
					monCnt = monCnt + 1
				End If
			End If

			If monCnt >= 1 Then
				For monIdx = 1 To monCnt
					monArr = Split(solarDate, "-")
					monFirstChar = Mid(solarDate, 1, 1)
					monYear = monArr(0)
					monMonth = monArr(1)
					monDay = monArr(2)
					' Splitting a negative year on "-" leaves an empty first element, so every
					' field shifts one index right.
					If monFirstChar = "-" Then
						monYear = monArr(1) * -1
						monMonth = monArr(2)
						monDay = monArr(3)
					End If
					dayDiff = calcLunMon(monYear, monMonth, monDay, False)
					solarDate = addDate(solarDate, dayDiff)
				Next
			End If
		Else
			startDate = lunYear & "-12-31"
			lunDayNum = Int(lunDate(lunYear, 12, 31))
			lunMonNum = lunMon(lunYear, 12, 31, False)
			solarDate = addDate(startDate, 1 - lunDayNum)
			dayDiff = 0
			leapMonNum = leapMon(lunYear)
			monCnt = Math.Abs(lunMonNum) - 1

			' Abs treats negative month values like positive ones, but -1 gets one step more.
			If lunMonNum = -1 Then
				monCnt = monCnt + 1
			End If

			If monCnt >= 1 Then
				For backIdx = 1 To monCnt
					backArr = Split(solarDate, "-")
					backFirstChar = Mid(solarDate, 1, 1)
					backYear = backArr(0)
					backMonth = backArr(1)
					backDay = backArr(2)
					If backFirstChar = "-" Then
						backYear = backArr(1) * -1
						backMonth = backArr(2)
						backDay = backArr(3)
					End If
					dayDiff = calcLunMon(backYear, backMonth, backDay, True)
					' This branch walks backward, subtracting each calcLunMon result.
					solarDate = addDate(solarDate, dayDiff * -1)
				Next
			End If
		End If

		tmpArr = Split(solarDate, "-")
		firstChar = Mid(solarDate, 1, 1)
		tmpYear = tmpArr(0)
		tmpMonth = tmpArr(1)
		tmpDay = tmpArr(2)
		If firstChar = "-" Then
			tmpYear = tmpArr(1) * -1
			tmpMonth = tmpArr(2)
			tmpDay = tmpArr(3)
		End If

		lunDayNum = Int(lunDate(tmpYear, tmpMonth, tmpDay))
		lunMonNum = lunMon(tmpYear, tmpMonth, tmpDay, False)
		lunMonLeap = lunMon(tmpYear, tmpMonth, tmpDay, True)

		' The result is kept only if it checks as lunar month 1, day 1.
		If lunMonNum = 1 And lunDayNum = 1 Then
			retV = solarDate
		Else
			retV = ""
		End If
		Return retV
	End Function

End Class
