' Converts dates between the Gregorian and lunar calendars using per-year codes held in
' clsMyDBA.gInMemoryDBData. Each conversion reads a 7-character code from an 8-character-stride
' cache and expands it through ExpandNongliCode. In the expanded string, characters 1 to 12 give
' month lengths as a digit added to 29, character 13 gives the leap month's length, and character
' 14 feeds the leap-month number. Characters 15 to 18 give the Gregorian month and day of lunar
' new year. Both public functions return an empty string on invalid input, and they report
' exceptions in a message box.
Partial Public Class clsConvertAndCalcDate

    ''' <summary>
    ''' ConvertToNongli indexes this with each decimal digit of the lunar year, so it must hold at
    ''' least ten elements before that function runs.
    ''' </summary>
    Private rHdnGWckpa() As Object

    ''================ 农历日期格式转换 =========================
    ''阳历日期转换农历日期
    '将阳历日期转换为农历日期的函数 = ConvertToNongli("1998-8-8") 或 ConvertToNongli(Format(Now, "yyyy-M-d"))
    Public Function ConvertToNongli(ByVal strDate As String) As String

        Dim lunarDay As Integer
        Dim lunarMonth As Integer
        Dim lunarYear As Integer
        Dim newYearDate As Date
        Dim chineseMonthArray() As String
        Dim tmpDay As String
        Dim LunarAnimalsArray(59) As String
        Dim totalDayCount As Integer
        Dim i As Integer
        Dim monthDays As Integer
        Dim tmpMonth As String
        Dim tmpValue As Object
        Dim F As Boolean
        Dim Leap As Integer
        Dim tmpDate As Date
        Dim tmpYearStr As String
        Dim tmpChar As Object
        Dim yearNumber As Object
        Dim chineseYear As Integer
        Dim animalStr As String
        Dim ganZhiStr As String
        Dim Day As Integer
        Dim Month As Integer

        ' Stays empty when the input is not a date, when the year is outside 1900 to 2100, or when
        ' an exception occurs.
        ConvertToNongli = ""
        yearNumber = ""

        Try
            '检测是否为日期对象
            If Not IsDate(strDate) Then
                Exit Function
            End If

            tmpDate = CDate(strDate)

            chineseYear = Year(tmpDate)
            Month = DateAndTime.Month(tmpDate)
            Day = DateAndTime.Day(tmpDate)

            If chineseYear > 2100 Or chineseYear < 1900 Then
                Exit Function
            End If

            ' The array is sized to the year so that indexes year-1 and year both exist. Cache
            ' record n, at offset n*8+1, belongs to year 1899+n. For 2000, index 1999 reads offset
            ' 793 and index 2000 reads offset 801.
            ReDim chineseMonthArray(chineseYear)

            chineseMonthArray(chineseYear - 1) = ExpandNongliCode(Mid(clsMyDBA.gInMemoryDBData.NongliShortCache, (chineseYear - 1900) * 8 + 1, 7))
            chineseMonthArray(chineseYear) = ExpandNongliCode(Mid(clsMyDBA.gInMemoryDBData.NongliShortCache, (chineseYear - 1900 + 1) * 8 + 1, 7))

            lunarYear = chineseYear

' A date before its year's lunar new year belongs to the previous lunar year. Only that one
' earlier year is loaded, so at most one step back is expected.
FindNewYear:
            lunarMonth = CInt(Mid(chineseMonthArray(lunarYear), 15, 2))
            lunarDay = CInt(Mid(chineseMonthArray(lunarYear), 17, 2))
            newYearDate = DateSerial(lunarYear, lunarMonth, lunarDay)

            ' The day count is 1-based: lunar new year's day itself gives 1.
            totalDayCount = DateDiff(DateInterval.Day, newYearDate, tmpDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1

            If totalDayCount < 1 Then
                lunarYear = lunarYear - 1
                GoTo FindNewYear
            End If

            tmpYearStr = Left(chineseMonthArray(lunarYear), 14)
            Leap = Val(clsMyDBA.gInMemoryDBData.NongliNumCn + Right(tmpYearStr, 1))

            ' The leap month's length, character 13, is inserted right after month Leap. With
            ' Leap=4 the order becomes months 1 to 4, the leap month, then months 5 to 12. The
            ' string is then cut back to 13 lengths.
            If Leap > 0 Then
                tmpYearStr = Left(tmpYearStr, Leap) & Mid(tmpYearStr, 13, 1) & Mid(tmpYearStr, Leap + 1)
            End If

            tmpYearStr = Left(tmpYearStr, 13)

            ' The loop subtracts whole month lengths until the remaining count fits inside one
            ' month. Position Leap+1 is the leap month, so F is set. Later positions shift down
            ' one, so with Leap=4, i=5 gives leap month 4 and i=6 gives month 5.
            For i = 1 To 13
                monthDays = 29 + CInt(Mid(tmpYearStr, i, 1))
                If totalDayCount > monthDays Then
                    totalDayCount = totalDayCount - monthDays
                Else
                    If Leap > 0 Then
                        If i = Leap + 1 Then F = True
                        If i > Leap Then i = i - 1
                    End If
                    lunarMonth = i
                    lunarDay = totalDayCount
                    Exit For
                End If
            Next

            ' Each day name takes two characters in NongliRi, so day d starts at character
            ' (d-1)*2+1.
            tmpDay = Mid(clsMyDBA.gInMemoryDBData.NongliRi, (lunarDay - 1) * 2 + 1, 2)
            ' Five leading spaces offset the lookup, so month 1 reads character 6.
            tmpMonth = Mid("     正二三四五六七八九十冬腊", lunarMonth + 5, 1) & "月"

            '干支历法
            For i = 0 To 59
                LunarAnimalsArray(i) = Mid(clsMyDBA.gInMemoryDBData.TianGan, i Mod 10 + 1, 1) & Mid(clsMyDBA.gInMemoryDBData.DiZhi, i Mod 12 + 1, 1)
            Next

            ganZhiStr = LunarAnimalsArray((lunarYear - 4) Mod 60)

            For i = 1 To Len(lunarYear)
                tmpValue = Mid(CStr(lunarYear), i, 1)
                tmpChar = rHdnGWckpa(CInt(tmpValue))
                yearNumber = yearNumber & tmpChar
            Next

            tmpValue = Len(yearNumber)
            For i = 1 To tmpValue
                tmpChar = Left(CStr(yearNumber), 1)
                If tmpChar = "" Then
                    yearNumber = Right(CStr(yearNumber), Len(yearNumber) - 1)
                End If
            Next

            If Not IsNothing(yearNumber) Then
                yearNumber = "" & yearNumber & ""
            End If

            animalStr = Mid("", (lunarYear - 4) Mod 12 + 1, 1)

            If F Then
                tmpMonth = "" & tmpMonth
            End If

            ConvertToNongli = ganZhiStr & "" & animalStr & "" & tmpMonth & tmpDay & yearNumber

        Catch ex As Exception
            ' The function still returns whatever ConvertToNongli held, which is empty unless the
            ' final assignment was reached.
            MsgBox("农历转换出现错误，请注意检查" & vbNewLine & "原因：" & ex.Message, MsgBoxStyle.Exclamation, "出错ロ卜")
        End Try
    End Function

    '农历日期转换为阳历日期 ConvertToGongli(1998, 8, 8, False)=阳历日期
    Function ConvertToGongli(ByVal tYear As Integer, ByVal tMonth As Integer, ByVal tday As Integer, Optional ByVal secondMonth As Boolean = False) As String
        'tMonth 当年的第几个月, tDay 第几天, secondMonth 是否为闰月
        Dim i As Integer, Total As Integer
        Dim tmpChars As String, Leap As Integer
        Dim tmpIndex As Integer
        Dim tmpDate As Date
        Dim Flag As Boolean
        Dim tmpGongli As String

        tmpGongli = ""

        Try
            ' The range starts at 1899 because NongliYueFen is indexed with (tYear-1899)*8+1.
            Flag = (tYear > 2100) Or (tYear < 1899) Or (tMonth > 12) Or (tMonth < 1) Or (tday > 30) Or (tday < 1)
            If Flag Then Return tmpGongli

            tmpChars = ExpandNongliCode(Mid(clsMyDBA.gInMemoryDBData.NongliYueFen, (tYear - 1899) * 8 + 1, 7))

            ' tmpDate is the Gregorian date of lunar new year for tYear.
            tmpDate = DateSerial(tYear, CInt(Mid(tmpChars, 15, 2)), CInt(Mid(tmpChars, 17, 2)))
            tmpChars = Left(tmpChars, 14)
            Leap = Val(clsMyDBA.gInMemoryDBData.NongliNumCn + Right(tmpChars, 1))

            ' tmpIndex counts the whole months that precede the target. After leap insertion, a
            ' month after Leap, or the leap month itself when secondMonth is set, moves one place
            ' later. With Leap=6, tMonth=7 gives an index of 7.
            tmpIndex = tMonth - 1

            If Leap > 0 Then
                tmpChars = Left(tmpChars, Leap) & Mid(tmpChars, 13, 1) & Mid(tmpChars, Leap + 1)
                Flag = (tMonth > Leap) Or (secondMonth = True And tMonth = Leap)
                If Flag Then tmpIndex = tMonth
            End If

            tmpChars = Left(tmpChars, 13)

            ' A day past the month's length is clamped to its last day.
            If tday > (29 + CInt(Mid(tmpChars, tmpIndex + 1, 1))) Then
                tday = 29 + CInt(Mid(tmpChars, tmpIndex + 1, 1))
            End If

            Total = 0
            For i = 1 To tmpIndex
                Total = Total + 29 + CInt(Mid(tmpChars, i, 1))
            Next

            Total = Total + tday

            ' Adding Total-1 days makes month 1, day 1 return new year's date. The result is
            ' formatted by CStr in the current culture.
            tmpGongli = CStr(DateAdd(DateInterval.DayOfYear, Total - 1, tmpDate))

        Catch ex As Exception
            MsgBox("农历转换出现错误，请注意检查" & vbNewLine & "原因：" & ex.Message, MsgBoxStyle.Exclamation, "出错ロ卜")
        End Try

        Return tmpGongli
    End Function


    ''' <summary>
    ''' Each of the first three characters, uppercased, is found in the first lookup string. Its
    ''' position selects a four-character group from the second string, which builds the 12
    ''' month-length digits. Characters 4 and 5 are then appended, followed by the numeric value of
    ''' the last two characters.
    ''' </summary>
    Private Function ExpandNongliCode(ByVal tmpDateStr As String) As String
        Dim mDays, i As Integer
        Dim tyString As String
        ExpandNongliCode = ""

        Try
            tyString = UCase(Left(tmpDateStr, 3))
            For i = 1 To Len(tyString)
                mDays = InStr("A0B1C0D1E0F1G0H1I0J1K0L1", Mid(tyString, i, 1))
                ExpandNongliCode = ExpandNongliCode & Mid("0111-1211-0101-0131-0201-0401-0301-0211-0112-1012-0910-1010", (mDays - 1) * 4 + 1, 4)
            Next
            ExpandNongliCode = ExpandNongliCode & Mid(tmpDateStr, 4, 2)
            ExpandNongliCode = ExpandNongliCode & "" & CStr(Val("" & Right(tmpDateStr, 2)))

        Catch ex As Exception
            MsgBox("1-5位代码转换成10位代码时出现的错误：" & ex.Message, MsgBoxStyle.Exclamation, "出错ロ卜")
        End Try

    End Function


End Class
