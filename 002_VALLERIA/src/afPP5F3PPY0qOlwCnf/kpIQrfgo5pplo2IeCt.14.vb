Imports VALLERIA
Imports System.Management
Imports system
Imports System.Reflection
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.text
Imports ADODB
Imports System.Security.Cryptography
Namespace Global.afPP5F3PPY0qOlwCnf
    Partial Module kpIQrfgo5pplo2IeCt

        Public Hy2rRedIZkF As Integer
        Public OigrR3j5hkC As Integer

        '功能：检查个人用户是否已授权
        Public Function IsUserAuthorized() As Boolean
            Dim keyHash As Object
            Dim result As Boolean
            Dim userInfo As VALLERIA.clsUserInfo
            Dim hasCredentials, flag As Boolean

            result = False
            hasCredentials = Not JjKr5KumVQ8(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.dM3rvjjIPPo) And Not JjKr5KumVQ8(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.FeMrvGq879C)
            If hasCredentials Then
                flag = CBool(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.dM3rvjjIPPo = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.H5RrvhdZYyk And Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.NnErSxusfTa.md5(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.FeMrvGq879C, 32) = "-2z2840b20g4g0az-ggaz262z2b4b8yy")
                If flag Then
                    result = True
                    Return result
                End If
            End If

            flag = JjKr5KumVQ8(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.dM3rvjjIPPo) Or JjKr5KumVQ8(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.pAyrvcV7fEj)
            If Not flag Then
                keyHash = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.NnErSxusfTa.md5(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.NnErSxusfTa.My_Decode(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.pAyrvcV7fEj), 32)
                userInfo = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.YnArSarc5ya
                flag = Not userInfo.CheckUserAccountDirected(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.dM3rvjjIPPo, keyHash)
                If Not flag Then
                    userInfo = Nothing
                    flag = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.UIGrvEbgBsi
                    If Not flag Then
                        result = True
                    End If
                End If
            End If
            Return result
        End Function

        '功能：得到指定时间的八字时辰干支
        Public Function GetBaziHourText(ByVal dateValue As Object) As Object
            Dim dayValue, hourValue, monthValue As Integer
            Dim ganZhi, hourText As Object
            Dim result As Object = ""
            Dim yearValue As Integer
            Try
                yearValue = Year(dateValue)
                monthValue = Month(dateValue)
                dayValue = DateAndTime.Day(dateValue)
                hourValue = Hour(dateValue)
                ganZhi = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.UF8rSugfm7C.hGz(yearValue, monthValue, dayValue, hourValue, "节气交接日(八字)", False)
                hourText = " " & Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.UF8rSugfm7C.gzStr(ganZhi) & "时"
                result = hourText
            Catch ex As Exception
                MsgBox("系统无法完成该操作，原因是：" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            End Try
            Return result
        End Function

        '功能：刷新当前日期的农历、节气及星期信息
        Public Sub RefreshCurrentDateInfo()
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
                calendarInfo = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.UF8rSugfm7C.NongCalendarInfo(yearValue, monthValue, dayValue, hourValue, minuteValue, Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.xJcrvKNsa0Q, False)
                flag = Not JjKr5KumVQ8(calendarInfo)
                If flag Then
                    infoParts = Split(CStr(calendarInfo), "|")
                    lunarText = infoParts(3)
                    timeKey = yearValue & "-" & monthValue & "-" & dayValue & "-" & hourValue
                    solarTerm = Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.UF8rSugfm7C.lSolarTerm(timeKey)
                    flag = Not JjKr5KumVQ8(solarTerm)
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
                    flag = yearNumber <= 0
                    If flag Then
                        yearText = "公元前" & CStr(0 - yearNumber + 1) & "年"
                    End If
                    monthText = CStr(Month(nowTime)) & "月"
                    dayText = CStr(DateAndTime.Day(nowTime)) & "日"
                    dateText = yearText & monthText & dayText
                End If
                dateText = dateText & Format(nowTime, "(dddd)")
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.VvxrvoIfWja = CStr(lunarDateText)
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.A76rvgali49 = CStr(item3Text)
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.nCOrvLcNJyB = CStr(item2Text)
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.KwarvFwOO5D = CStr(item11Text)
                flag = Not JjKr5KumVQ8(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.KwarvFwOO5D)
                If flag Then
                    dateKey = yearValue & "-" & monthValue & "-" & dayValue
                    Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.pklrvNIyw96 = CStr(Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.UF8rSugfm7C.getCurrJieQiTime(dateKey))
                End If
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.E7arv0kM0p4 = CStr(item6Text)
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.CN1rvykfZgc = CStr(dateText)
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.gsMrv9gShPY = Mid(CStr(item7Text), 1, Math.Max(Len(item7Text) - 4, 0))
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.NkErvH1mokq = CStr(item10Text)
                Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.ElcrvkgcBxE = CStr(dtJr5Z5XcWA(prdrRTkI5qI(CStr(Today), "yyyy-MM-dd")))
            Catch ex As Exception
                MsgBox("系统无法完成该操作，原因是：" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End Try
        End Sub

        Public Sub SetModuleParams(ByVal firstValue As Integer, ByVal secondValue As Integer)
            Hy2rRedIZkF = firstValue
            OigrR3j5hkC = secondValue
        End Sub

    End Module

End Namespace
