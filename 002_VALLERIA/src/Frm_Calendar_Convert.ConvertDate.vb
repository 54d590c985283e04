' Reads the date, hour, zone and calendar type from the form's controls and joins them into a
' "year-month-day hour" string. It passes that string to objLunar to get the lunar day and
' time-of-day text, and appends any solar term in parentheses. The results go to R_Day and R_Time,
' and nothing is computed while bLleap is False.
Partial Public Class Frm_Calendar_Convert
    Inherits System.Windows.Forms.Form

    Private bLleap As Boolean

    Private Sub ConvertDate()
        '求出日期的农历和时辰
        Dim strType As String = cboType.Text
        Dim lyear As String = CStr(numYear.Value)
        Dim lMonth As Decimal = numMonth.Value
        Dim lDay As Decimal = numDay.Value
        Dim lHour As Decimal = numHour.Value
        Dim lZone As Decimal = numZone.Value
        Dim leap As Boolean = chkLeap.Checked

        ' Returning here, before the Try, leaves R_Day and R_Time showing their previous text.
        If Not bLleap Then Exit Sub

        Try
            Dim strDay As String = ""
            Dim strTime As String = ""

            ' If any input is empty, both results are set to empty strings.
            If Not (IsEmptyValue(strType) Or IsEmptyValue(lyear) Or IsEmptyValue(lMonth) Or IsEmptyValue(lDay) Or IsEmptyValue(lHour)) Then
                ' Holds seven elements, indices 0 to 6; for example 2024, 3, 5 and 14 give
                ' "2024-3-5 14".
                Dim arr(6) As String
                arr(0) = lyear
                arr(1) = "-"
                arr(2) = CStr(lMonth)
                arr(3) = "-"
                arr(4) = CStr(lDay)
                arr(5) = " "
                arr(6) = CStr(lHour)
                Dim strDate As String = String.Concat(arr)

                ' The leap-month flag is passed on only when the input type is "农历"; any other
                ' type forces it to False.
                If strType <> "农历" Then
                    leap = False
                End If

                Dim strr As String = CStr(objLunar.getNongliFromDate(strDate, lZone, strType, leap))
                If Not IsEmptyValue(strr) Then
                    ' The text before the first "#" becomes the day and the text after it becomes
                    ' the time.
                    Dim d() As String = Split(strr, "#")
                    strDay = d(0)
                    strTime = d(1)
                End If

                Dim SolarTerm As Object = objLunar.lSolarTerm(strDate)
                If Not IsEmptyValue(SolarTerm) Then
                    strDay &= "(" & SolarTerm & ")"
                End If
            End If

            R_Day.Text = strDay
            R_Time.Text = strTime

        Catch ex As Exception

            MsgBox("计算出错" & ex.Message, vbExclamation, "警告")
        End Try

    End Sub
End Class
