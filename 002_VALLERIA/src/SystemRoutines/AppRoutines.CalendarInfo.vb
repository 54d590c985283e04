Imports VALLERIA
Imports System.Management
Imports system
Imports System.Reflection
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.text
Imports ADODB
Imports System.Security.Cryptography
Namespace Global.SystemRoutines
    Partial Module AppRoutines

        ''' <summary>
        ''' Mouse-down point stored by SetModuleParams. MoveDockedForm subtracts it from the current
        ''' mouse position to get each drag offset, and does nothing when the two points are equal.
        ''' </summary>
        Public MouseDownX As Integer
        Public MouseDownY As Integer

        '功能：检查个人用户是否已授权
        Public Function IsUserAuthorized() As Boolean
            ' Two paths can grant authorization. The first needs a login name and password, a name
            ' equal to RuntimeState.JfhxIccxar0, and an md5 result (length 32) of the password
            ' equal to a fixed string; it returns True at once. Otherwise the second path runs,
            ' and failing both gives False.
            Dim keyHash As Object
            Dim result As Boolean
            Dim userInfo As VALLERIA.clsUserInfo
            Dim hasCredentials, flag As Boolean

            result = False
            hasCredentials = Not IsEmptyValue(GlobalDefinitions.LoginName) And Not IsEmptyValue(GlobalDefinitions.LoginPassword)
            If hasCredentials Then
                ' Plain And evaluates both sides, so the md5 call runs even when the name does not
                ' match.
                flag = CBool(GlobalDefinitions.LoginName = RuntimeState.JfhxIccxar0 And SharedValues.SharedGlobals.NnErSxusfTa.md5(GlobalDefinitions.LoginPassword, 32) = "-2z2840b20g4g0az-ggaz262z2b4b8yy")
                If flag Then
                    result = True
                    Return result
                End If
            End If

            ' This path uses the stored recent-user password instead of LoginPassword, so it can
            ' succeed even when LoginPassword is empty.
            flag = IsEmptyValue(GlobalDefinitions.LoginName) Or IsEmptyValue(GlobalDefinitions.RecentUserPassword)
            If Not flag Then
                ' The stored value goes through My_Decode before hashing. The hash and the login
                ' name are then checked by CheckUserAccountDirected.
                keyHash = SharedValues.SharedGlobals.NnErSxusfTa.md5(SharedValues.SharedGlobals.NnErSxusfTa.My_Decode(GlobalDefinitions.RecentUserPassword), 32)
                userInfo = GlobalDefinitions.UserInfo
                flag = Not userInfo.CheckUserAccountDirected(GlobalDefinitions.LoginName, keyHash)
                If Not flag Then
                    userInfo = Nothing
                    ' Even with a matching account, the result stays False while
                    ' RuntimeState.OC3xIUt99D6 is True.
                    flag = RuntimeState.OC3xIUt99D6
                    If Not flag Then
                        result = True
                    End If
                End If
            End If
            Return result
        End Function

        '功能：得到指定时间的八字时辰干支
        Public Function GetBaziHourText(ByVal dateValue As Object) As Object
            ' The date is split into year, month, day and hour for hGz, and gzStr turns that
            ' result into text. The return value starts with a space and ends with 时. On any error
            ' the message is shown and the empty string is returned.
            Dim dayValue, hourValue, monthValue As Integer
            Dim ganZhi, hourText As Object
            Dim result As Object = ""
            Dim yearValue As Integer
            Try
                yearValue = Year(dateValue)
                monthValue = Month(dateValue)
                dayValue = DateAndTime.Day(dateValue)
                hourValue = Hour(dateValue)
                ganZhi = GlobalDefinitions.HuangLi.hGz(yearValue, monthValue, dayValue, hourValue, "节气交接日(八字)", False)
                hourText = " " & GlobalDefinitions.HuangLi.gzStr(ganZhi) & "时"
                result = hourText
            Catch ex As Exception
                MsgBox("系统无法完成该操作，原因是：" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            End Try
            Return result
        End Function

        '功能：刷新当前日期的农历、节气及星期信息
        Public Sub RefreshCurrentDateInfo()
            ' Reads the pipe-separated record from NongCalendarInfo for the current minute and
            ' copies its parts into SharedGlobals fields. Every part starts as an empty string, so
            ' when no record comes back those fields are cleared and only the plain date text is
            ' built here.
            Dim item7Text, item6Text, dayValue, dateText, hourValue, item11Text, solarTerm, monthValue, item3Text, item10Text As Object
            Dim infoParts As Object()
            Dim nowTime, lunarText, calendarInfo, yearValue As Object
            Dim minuteValue As Integer
            Dim timeKey As Object
            Dim dayText, monthText As String
            Dim yearNumber As Integer
            Dim yearText As String
            Dim dateKey As Object
            Dim flag As Boolean
            Dim lunarDateText, item2Text As Object
            Try
                lunarDateText = ""
                item2Text = ""
                dateText = ""
                item7Text = ""
                item10Text = ""
                item11Text = ""
                item6Text = ""
                item3Text = ""
                solarTerm = ""
                nowTime = Now
                yearValue = Year(nowTime)
                monthValue = Month(nowTime)
                dayValue = DateAndTime.Day(nowTime)
                hourValue = Hour(nowTime)
                minuteValue = Minute(nowTime)
                calendarInfo = GlobalDefinitions.HuangLi.NongCalendarInfo(yearValue, monthValue, dayValue, hourValue, minuteValue, RuntimeState.GanZhiCalcMethod, False)
                flag = Not IsEmptyValue(calendarInfo)
                If flag Then
                    infoParts = Split(CStr(calendarInfo), "|")
                    ' Fields 0, 2, 3, 6, 7, 10 and 11 are used. Field 3 is kept twice:
                    ' lunarDateText gets the solar term appended in full-width brackets, while
                    ' item3Text stays plain.
                    lunarText = infoParts(3)
                    ' The key parts are joined with hyphens and are not zero-padded, so it must
                    ' match what lSolarTerm expects.
                    timeKey = yearValue & "-" & monthValue & "-" & dayValue & "-" & hourValue
                    solarTerm = GlobalDefinitions.HuangLi.lSolarTerm(timeKey)
                    flag = Not IsEmptyValue(solarTerm)
                    If flag Then
                        lunarText = lunarText & ("（" & solarTerm & "）")
                    End If
                    dateText = infoParts(0)
                    item2Text = infoParts(2)
                    lunarDateText = lunarText
                    item7Text = infoParts(7)
                    item10Text = infoParts(10)
                    item11Text = infoParts(11)
                    item6Text = infoParts(6)
                    item3Text = infoParts(3)
                Else
                    yearNumber = Year(nowTime)
                    yearText = CStr(yearNumber) & "年"
                    ' Years at or below zero are counted back with no year zero: year 0 becomes
                    ' 公元前1年 and -1 becomes 公元前2年.
                    flag = yearNumber <= 0
                    If flag Then
                        yearText = "公元前" & CStr(0 - yearNumber + 1) & "年"
                    End If
                    monthText = CStr(Month(nowTime)) & "月"
                    dayText = CStr(DateAndTime.Day(nowTime)) & "日"
                    dateText = yearText & monthText & dayText
                End If
                ' In both branches the weekday name from the dddd format is appended inside
                ' brackets.
                dateText = dateText & Format(nowTime, "(dddd)")
                SharedValues.SharedGlobals.CalendarLunarText = CStr(lunarDateText)
                SharedValues.SharedGlobals.A76rvgali49 = CStr(item3Text)
                SharedValues.SharedGlobals.nCOrvLcNJyB = CStr(item2Text)
                SharedValues.SharedGlobals.KwarvFwOO5D = CStr(item11Text)
                ' The solar-term time is refreshed only when field 11 is non-empty. Otherwise
                ' CalendarJieQiTime keeps its earlier value.
                flag = Not IsEmptyValue(SharedValues.SharedGlobals.KwarvFwOO5D)
                If flag Then
                    dateKey = yearValue & "-" & monthValue & "-" & dayValue
                    SharedValues.SharedGlobals.CalendarJieQiTime = CStr(GlobalDefinitions.HuangLi.getCurrJieQiTime(dateKey))
                End If
                SharedValues.SharedGlobals.E7arv0kM0p4 = CStr(item6Text)
                SharedValues.SharedGlobals.CalendarDateText = CStr(dateText)
                ' The last four characters of field 7 are dropped. Math.Max keeps the length at 0
                ' when the text is shorter than four, which gives an empty string.
                SharedValues.SharedGlobals.gsMrv9gShPY = Mid(CStr(item7Text), 1, Math.Max(Len(item7Text) - 4, 0))
                SharedValues.SharedGlobals.NkErvH1mokq = CStr(item10Text)
                SharedValues.SharedGlobals.ElcrvkgcBxE = CStr(AppModules.AppFunctions.GetWeekOfYearText(FormatDate(CStr(Today), "yyyy-MM-dd")))
            Catch ex As Exception
                MsgBox("系统无法完成该操作，原因是：" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End Try
        End Sub

        ''' <summary>
        ''' Call this on mouse down, before MoveDockedForm runs, so that drag offsets are measured
        ''' from this point.
        ''' </summary>
        Public Sub SetModuleParams(ByVal firstValue As Integer, ByVal secondValue As Integer)
            MouseDownX = firstValue
            MouseDownY = secondValue
        End Sub

    End Module

End Namespace
