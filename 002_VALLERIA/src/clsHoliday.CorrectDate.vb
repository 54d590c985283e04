' Turns a holiday's date text for a given year into a date string. Text containing Chr(25910) is
' split into month, week and weekday and resolved by Get_Date_From_YearMonthWeek; other text is
' cut into month and day around marker characters. When Holi_Type is "歷史", that month and day are
' converted with modLunar.LunarCalendar.ConvertToGongli, and day 30 is retried as day 29 if no
' valid date comes back.
Imports System.Math

Partial Public Class clsHoliday
    Inherits clsDatabaseLink

    Function Corr_Date_For_Holiday(txtDate, tYear, Holi_Type)
        Dim TheDay, TheMon, strDate
        Dim strMonth As String, strWeek As String
        Dim tTheDate As Object
        Dim strWeekDay As String
        Dim tMon, tNextMon, NextYear

        ' The month is the text before Chr(26376), the week lies between Chr(24180) and
        ' Chr(26376), and the weekday is the last three characters.
        If InStr(txtDate, Chr(25910)) > 0 Then
            strMonth = Left(txtDate, InStr(txtDate, Chr(26376)) - 1)
            strWeek = Mid(txtDate, InStr(txtDate, Chr(24180)) + 1, InStr(txtDate, Chr(26376)) - InStr(txtDate, Chr(24180)) - 1)
            strWeekDay = Right(txtDate, 3)
            tTheDate = Get_Date_From_YearMonthWeek(tYear, strMonth, strWeek, strWeekDay)
            TheMon = Month(CDate(tTheDate))
            TheDay = DateAndTime.Day(CDate(tTheDate))
        Else
            ' With Chr(20134) present, the month starts at the second character, which skips a
            ' one-character prefix.
            If InStr(txtDate, Chr(20134)) > 0 Then
                TheMon = Mid(txtDate, 2, InStr(txtDate, Chr(26376)) - 2)
            Else
                TheMon = Mid(txtDate, 1, InStr(txtDate, Chr(26376)) - 1)
            End If
            ' The day starts just after "第"; if "個" is absent, InStr gives 0 and the length covers
            ' the rest of the text.
            TheDay = Mid(txtDate, InStr(txtDate, "第") + 1, Len(txtDate) - InStr(txtDate, "個"))
        End If

        ' Returned as built unless Holi_Type is "歷史".
        strDate = tYear & Chr(24180) & TheMon & Chr(26376) & TheDay

        If Holi_Type = "歷史" Then
            If InStr(txtDate, Chr(38406)) > 0 Then
                tMon = modLunar.LunarCalendar.leapMon(tYear)
                ' Multiplying by 1 forces a numeric comparison, since TheMon may be text cut by
                ' Mid.
                If tMon * 1 = TheMon Then
                    strDate = modLunar.LunarCalendar.ConvertToGongli(tYear, TheMon, TheDay, True, modLunar.LunarInfo, True)
                    ' A day-30 input is retried as day 29 so it still yields a date.
                    If Not IsDate(strDate) Then
                        If TheDay = 30 Then
                            strDate = modLunar.LunarCalendar.ConvertToGongli(tYear, TheMon, TheDay - 1, True, modLunar.LunarInfo, True)
                        End If
                    End If
                Else
                    strDate = modLunar.LunarCalendar.ConvertToGongli(tYear, TheMon, TheDay, False, modLunar.LunarInfo, True)
                    If Not IsDate(strDate) Then
                        If TheDay = 30 Then
                            strDate = modLunar.LunarCalendar.ConvertToGongli(tYear, TheMon, TheDay - 1, False, modLunar.LunarInfo, True)
                        End If
                    End If
                End If
            Else
                strDate = modLunar.LunarCalendar.ConvertToGongli(tYear, TheMon, TheDay, False, modLunar.LunarInfo, True)
                If Not IsDate(strDate) Then
                    If TheDay = 30 Then
                        strDate = modLunar.LunarCalendar.ConvertToGongli(tYear, TheMon, TheDay - 1, False, modLunar.LunarInfo, True)
                    End If
                End If
                NextYear = tYear + 1
                tNextMon = modLunar.LunarCalendar.leapMon(NextYear)
                ' Days 23 or 30 of month 12 are converted against next year's leap month when its
                ' absolute value is 12, replacing the earlier result.
                If TheMon = 12 And (TheDay = 23 Or TheDay = 30) And Abs(tNextMon) * 1 = 12 Then
                    strDate = modLunar.LunarCalendar.ConvertToGongli(NextYear, TheMon, TheDay, True, modLunar.LunarInfo, True)
                    If Not IsDate(strDate) Then
                        If TheDay = 30 Then
                            strDate = modLunar.LunarCalendar.ConvertToGongli(NextYear, TheMon, TheDay - 1, True, modLunar.LunarInfo, True)
                        End If
                    End If
                End If
            End If
        End If

        ' May still hold a non-date when the retry fails or the day was not 30.
        Corr_Date_For_Holiday = strDate
    End Function
End Class
