' Fills the birthday section of the family-member edit form from the birthday picker and two
' checkboxes. bindCurrentData passes the picker value through GetSolarBirthday, which may convert
' it with NongLi.ConvertToGongli. It then splits the comma-separated result of
' NongLi.NongCalendarInfo into fields for the read-only text boxes and the age box. Nothing
' happens until mIsLoad is True, and errors are shown in message boxes rather than raised.
Imports System.Data.OleDb
Imports System.Management
Imports System.Data.SqlClient

Partial Public Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate read by bindCurrentData; while False, it returns immediately and leaves the text boxes
    ''' unchanged.
    ''' </summary>
    Private mIsLoad As Boolean

    Private Sub bindCurrentData()
        Dim lunarField7, inputDate, birthday, dayNum, birthText, hourNum, isLunar, isLeap, lunarField11, solarTerm, monthNum, lunarTimeText, lunarField10 As Object
        Dim Lunar() As Object
        Dim lunarDateInfo, Lunars, yearNum, solarDateText As Object
        Dim dayText, monthText As String
        Dim yearValue As Integer
        Dim yearText As String

        If mIsLoad = False Then
            Exit Sub
        End If

        Try
            Dim lunarText As Object = ""
            Dim lunarField2 As Object = ""
            birthText = ""
            lunarField7 = ""
            lunarField10 = ""
            lunarField11 = ""
            lunarTimeText = ""

            inputDate = Me.Dat_Birthday.Value
            isLunar = Me.chkAbnormal.Checked
            isLeap = Me.Chk_Leap.Checked
            ' This is the picker value itself unless chkAbnormal is checked and conversion
            ' succeeds.
            birthday = GetSolarBirthday(isLunar, isLeap, inputDate)

            yearNum = Year(birthday)
            monthNum = Month(birthday)
            dayNum = DateAndTime.Day(birthday)
            hourNum = Hour(birthday)
            Lunars = NongLi.NongCalendarInfo(yearNum, monthNum, dayNum, hourNum, 60, CalendarOption, False)
            If Not IsEmptyValue(Lunars) Then
                ' Fields 0, 2, 3, 7, 10, 11 and 12 are read, so a result with fewer than 13 fields
                ' raises an index error, which the Catch below reports.
                Lunar = Split(Lunars, ",")
                lunarDateInfo = Lunar(3)
                solarDateText = yearNum & "" & monthNum & "" & dayNum & "" & hourNum
                solarTerm = NongLi.lSolarTerm(solarDateText)
                If Not IsEmptyValue(solarTerm) Then
                    lunarDateInfo &= "" & solarTerm & ""
                End If
                birthText = Lunar(0)
                lunarField2 = Lunar(2)
                lunarText = lunarDateInfo
                lunarField7 = Lunar(7)
                lunarField10 = Lunar(10)
                lunarField11 = Lunar(11)
                lunarTimeText = Lunar(12)
            Else
                ' Fallback when NongCalendarInfo returns nothing; a year of 0 or below is shown as
                ' -year+1, e.g. 0 becomes 1 and -5 becomes 6.
                yearValue = Year(birthday)
                yearText = "" & yearValue & ""
                If yearValue <= 0 Then
                    yearText = "" & (-yearValue + 1) & ""
                End If
                monthText = Month(birthday) & ""
                dayText = DateAndTime.Day(birthday) & ""
                birthText = yearText & monthText & dayText
            End If

            birthText &= Format(birthday, "")
            If Not IsEmptyValue(lunarField11) Then
                birthText &= "" & lunarField11
            End If

            ' From hour 23, the time period is appended to field 12. Earlier hours replace field
            ' 12 with lunarText plus the period, so field 12 is kept only when lunarText is empty.
            If Hour(birthday) >= 23 Then
                If Not IsEmptyValue(lunarTimeText) Then
                    lunarTimeText &= "" & GetShiChen(Hour(birthday))
                End If
            Else
                If Not IsEmptyValue(lunarText) Then
                    lunarTimeText = lunarText & "" & GetShiChen(Hour(birthday))
                End If
            End If

            With Me
                .Txt_Birthday_Lunar.Text = lunarText
                .Txt_Birthday_Info.Text = birthText
                .Txt_Lunar_Info2.Text = lunarField2
                .Txt_Lunar_Info7.Text = lunarField7
                .Txt_Lunar_Info10.Text = lunarField10
                .Txt_Lunar_Time.Text = lunarTimeText
                .Txt_Birthday_Show.Text = birthText
                .Txt_age.Text = Frm_Family_Member_Mgr.getAge(birthday)
            End With

        Catch ex As Exception
            MsgBox("加载数据出错：" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns h itself when it is not a date or d is False; otherwise it returns the converted day
    ''' plus h's hour, with minutes dropped. e is passed through to the conversion.
    ''' </summary>
    Private Function GetSolarBirthday(ByVal d, ByVal e, ByVal h)
        Dim m, n
        n = ""
        m = h

        Try

            If Not IsDate(h) Then
                Exit Try
            Else
                h = CDate(h)
            End If

            If d = True Then
                n = NongLi.ConvertToGongli(Year(h), Month(h), DateAndTime.Day(h), e, CalendarOption, True)

                If Not IsDate(n) Then

                    MsgBox("选择了无效的分钟", MsgBoxStyle.Exclamation, "错误")
                    Me.chkAbnormal.Checked = False
                    ' On a failed conversion, the box is unchecked and the original h is returned.
                    Exit Try
                Else
                    m = DateAdd(DateInterval.Hour, Hour(h), n)
                End If
            End If
        Catch ex As Exception
            MsgBox("处理人员生日信息出错: " & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

        Return m
    End Function
End Class
