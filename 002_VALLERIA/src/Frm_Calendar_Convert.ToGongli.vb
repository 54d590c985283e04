' Converts the year, month, day and leap-month choice entered on the form into a Gregorian date,
' then shows it with a weekday, a date note, a solar term and a pillar text. Convert_ToGongli maps
' the month and day texts to numbers through lookup tables and passes them to
' cls_iChing.ConvertToGongli. The first part of the dash-separated result is the Gregorian date.
' It is kept in d_solarNum and then feeds cls_iChing.gWeek, GetDateNote and cls_iChing.lSolarTerm.
' Results go to mingdan_date, Text_solarterm and T_year_pillar, and any exception is shown in a
' message box.
Partial Public Class Frm_Calendar_Convert
    Inherits Form

    Dim d_jiaqi_flag As Boolean
    ''' <summary>
    ''' Holds the date part of the last successful conversion and keeps it after the call ends.
    ''' </summary>
    Dim d_solarNum As String

    Private Sub Convert_ToGongli()
        '日期转换为公历日期
        Dim gong_dateName As String = ""
        Dim s_jiaqiresult As String = ""
        Dim s_dateName As String = ""
        ' Day names are indexed 1 to 30, and the search below never reads index 0.
        Dim s_mingdanValue(30) As String
        Dim dateName(12) As String
        Dim i_MonthBit As Integer = 0
        Dim i_dateBit As Integer = 0
        Dim s_yearName As String = Combo_year2.Text
        Dim s_Year As String = Combo_year1.Value
        Dim s_month As String = Text_month.Text
        Dim s_day As String = Text_day.Text
        Dim b_jiaqi_flag As Boolean = CB_leap_month.Checked

        Dim s_resultDate As String
        Dim mdNumber() As String
        Dim s_temp As String
        Dim weekName() As String
        Dim s_sign As String
        Dim refMonthNum() As String
        Dim mdjieqi() As String
        Dim o_year As Object
        Dim o_month As Object
        Dim o_day As Object
        Dim o_week As Object
        Dim s_yearText As String
        Dim s_gongliDate As String
        Dim s_jiaqiName As String
        Dim o_jieqi As Object
        Dim s_m As Integer
        Dim i_line As Integer

        s_mingdanValue(0) = ""
        s_mingdanValue(1) = ""
        s_mingdanValue(2) = ""
        s_mingdanValue(3) = ""
        s_mingdanValue(4) = ""
        s_mingdanValue(5) = ""
        s_mingdanValue(6) = ""
        s_mingdanValue(7) = ""
        s_mingdanValue(8) = ""
        s_mingdanValue(9) = ""
        s_mingdanValue(10) = ""
        s_mingdanValue(11) = ""
        s_mingdanValue(12) = ""
        s_mingdanValue(13) = ""
        s_mingdanValue(14) = ""
        s_mingdanValue(15) = ""
        s_mingdanValue(16) = ""
        s_mingdanValue(17) = ""
        s_mingdanValue(18) = ""
        s_mingdanValue(19) = ""
        s_mingdanValue(20) = ""
        s_mingdanValue(21) = ""
        s_mingdanValue(22) = ""
        s_mingdanValue(23) = ""
        s_mingdanValue(24) = ""
        s_mingdanValue(25) = ""
        s_mingdanValue(26) = ""
        s_mingdanValue(27) = ""
        s_mingdanValue(28) = ""
        s_mingdanValue(29) = ""
        s_mingdanValue(30) = ""

        dateName(0) = ""
        dateName(1) = ""
        dateName(2) = ""
        dateName(3) = ""
        dateName(4) = ""
        dateName(5) = ""
        dateName(6) = ""
        dateName(7) = ""
        dateName(8) = ""
        dateName(9) = ""
        dateName(10) = ""
        dateName(11) = ""
        dateName(12) = ""

        Try
            ' When the flag is clear, the method returns before writing any output, so earlier
            ' results stay on screen.
            If Not d_jiaqi_flag Then Exit Sub

            ' If any input is empty, the three outputs get the initial values of the result
            ' variables.
            If IsEmptyValue(s_yearName) Or IsEmptyValue(s_month) Or IsEmptyValue(s_day) Then
            Else
                ' Only the first character of the month text is compared, and the first matching
                ' index becomes the month number; with no match, 0 is passed on.
                For s_m = 1 To UBound(dateName)
                    If Mid(s_month, 1, 1) = dateName(s_m) Then
                        i_MonthBit = s_m
                        Exit For
                    End If
                Next

                ' Unlike the month, the whole day text must equal a table entry.
                For i_line = 1 To UBound(s_mingdanValue)
                    If s_day = s_mingdanValue(i_line) Then
                        i_dateBit = i_line
                        Exit For
                    End If
                Next

                s_resultDate = ""
                s_resultDate = cls_iChing.ConvertToGongli(s_Year, i_MonthBit, i_dateBit, b_jiaqi_flag, s_yearName, False)

                If s_resultDate <> "" Then
                    ' Needs at least three parts: the date, the solar-term text and the pillar
                    ' text.
                    mdNumber = Split(s_resultDate, "-")
                    s_temp = s_Year & "" & i_MonthBit & "" & i_dateBit
                    weekName = New String() {"", "", "", "", "", "", ""}
                    d_solarNum = mdNumber(0)       '公历的年
                    ' When the leading marker is present, it is removed before splitting and put
                    ' back on the year, so the year keeps its sign.
                    s_sign = Strings.Left(d_solarNum, 1)
                    If s_sign = "" Then
                        o_year = Strings.Right(d_solarNum, Len(d_solarNum) - 1)
                        refMonthNum = Split(o_year, "")
                        o_year = s_sign & refMonthNum(0)
                        o_month = refMonthNum(1)
                        o_day = refMonthNum(2)
                    Else
                        mdjieqi = Split(d_solarNum, "")
                        o_year = mdjieqi(0)
                        o_month = mdjieqi(1)
                        o_day = mdjieqi(2)
                    End If

                    ' Multiplying by 1 forces a numeric value, and years of 0 or less are shown as
                    ' 1 minus the year, so 0 shows as 1 and -4 as 5.
                    If o_year * 1 <= 0 Then
                        s_yearText = "" & o_year * -1 + 1 & "" & o_month & "" & o_day & ""
                    Else
                        s_yearText = "" & o_year & "" & o_month & "" & o_day & ""
                    End If

                    ' The result indexes the seven-entry weekName array, so it must be 0 to 6.
                    o_week = cls_iChing.gWeek(o_year, o_month, o_day)
                    s_gongliDate = o_year & "" & o_month & "" & o_day & ""
                    gong_dateName = s_yearText & "" & weekName(o_week) & "" & GetDateNote(s_gongliDate)
                    s_jiaqiresult = mdNumber(1)
                    s_dateName = mdNumber(2)
                    ' Removes the last four characters, so a ten-character part leaves six; a part
                    ' shorter than four makes Mid throw.
                    s_dateName = Mid(s_dateName, 1, Len(s_dateName) - 4)

                    '检查节气
                    s_jiaqiName = d_solarNum & ""
                    ' The term is looked up from the whole date part and appended only when it is
                    ' not empty.
                    o_jieqi = cls_iChing.lSolarTerm(s_jiaqiName)
                    If Not IsEmptyValue(o_jieqi) Then
                        s_jiaqiresult = s_jiaqiresult & ("" & o_jieqi & "")
                    End If
                End If
            End If

            mingdan_date.Text = gong_dateName
            Text_solarterm.Text = s_jiaqiresult
            T_year_pillar.Text = s_dateName

        Catch ex As Exception
            ' Any failure, including a short split result, ends here before the outputs are
            ' written.
            MsgBox("转换日期时发生了错误，原因：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub
End Class
