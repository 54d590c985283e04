' Converts a Gregorian date string into a lunar-calendar description. GetNL checks the date,
' slices the fixed-width records for its year and the year before, and picks the lunar year whose
' start the date falls on or after. It then subtracts month lengths to find the lunar month and
' day, and uses the year's place in the 60-year cycle to choose the stem-branch and animal
' characters. cyclical maps a number to a character pair by mod 10 and mod 12.
Partial Public Class clsConvertAndCalcDate

    '國曆轉農曆
    Public Function GetNL(ByVal strDate As String) As String
        Dim myDate As Date '公曆日期
        Dim CalcDate() As String
        Dim CalcNo As Integer '農曆當月天數
        Dim Y As Integer, M As Integer, D As Integer
        Dim CalcM As Integer
        Dim sInterYear As String
        Dim bInterYear As Boolean
        Dim iMonth As Integer
        Dim myDateNo As Integer
        Dim myStartDate As Date
        Dim iDays As Integer
        Dim iIndex As Integer
        Dim X As Integer
        Dim sMonth As String
        Dim sDay As String
        Dim sGanZhi As String
        Dim sAnimal As String

        Dim myStrDate() As String
        Dim myYear As Integer

        If IsDate(strDate) = False Then Return ""

        myDate = strDate
        '取出年份
        myYear = Year(myDate)
        iMonth = Month(myDate)
        myDateNo = CInt(myDate.ToString(""))
        ' Years outside 1901–2100 have no record in the table, so they return an empty string.
        If myYear > 2100 OrElse myYear < 1901 Then Return ""
        ReDim CalcDate(1)
        ReDim myStrDate(59)

        Try
            ' Each year's record is 18 characters at a stride of 19, counted from 1901. Index 0
            ' holds the previous year's record and index 1 holds this year's.
            CalcDate(0) = "".Substring((myYear - 1900 - 1) * 19, 18)
            CalcDate(1) = "".Substring((myYear - 1900) * 19, 18)
            Y = myYear
            iIndex = 1
            ' If the date comes before this lunar year's start, the loop falls back to the
            ' previous record and Y-1. iDays equals 1 on the start day itself.
            Do While True
                M = CInt(Mid(CalcDate(iIndex), 15, 2))
                D = CInt(Mid(CalcDate(iIndex), 17, 2))
                myStartDate = DateSerial(Y, M, D)
                iDays = DateDiff(DateInterval.Day, myStartDate, myDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                If iDays > 0 Then Exit Do
                Y = Y - 1
                iIndex = iIndex - 1
            Loop

            sInterYear = Left(CalcDate(iIndex), 14)
            '取出閏月
            CalcM = CInt(Val("0" & Right(sInterYear, 1)))
            If CalcM > 0 Then
                ' Moves the 13th length flag in after the leap month. With CalcM=4 the order
                ' becomes months 1–4, the leap month, then 5–12.
                sInterYear = Left(sInterYear, CalcM) & Mid(sInterYear, 13, 1) & Mid(sInterYear, CalcM + 1)
            End If
            sInterYear = Left(sInterYear, 13)

            For X = 1 To 13
                ' A flag of 0 gives a 29-day month and a flag of 1 gives a 30-day month.
                CalcNo = 29 + CInt(Mid(sInterYear, X, 1))
                If iDays > CalcNo Then
                    iDays = iDays - CalcNo
                Else
                    If CalcM > 0 Then
                        If X = CalcM + 1 Then
                            '是閏月
                            bInterYear = True
                        End If
                        ' From the leap month onward, the position is shifted back by one. This
                        ' makes the leap month report its base month number.
                        If X > CalcM Then
                            X = X - 1
                        End If
                    End If
                    M = X
                    D = iDays
                    Exit For
                End If
            Next

            sDay = Mid("", (D - 1) * 2 + 1, 2)
            sMonth = Mid("", M, 1) & "月"
            ' With Y=1984, X is 0, so both mod 10 and mod 12 select the first character.
            X = (Y - 4) Mod 60
            sGanZhi = Mid("", X Mod 10 + 1, 1) & Mid("", X Mod 12 + 1, 1)
            sAnimal = Mid("", (Y - 4) Mod 12 + 1, 1)
            If bInterYear Then
                sMonth = "閏 " & sMonth
            End If

            Return "" & sGanZhi & "" & sAnimal & "" & sMonth & sDay

        Catch ex As System.Exception

            ' Any parsing or slicing failure gives an empty string.
            Return ""
        End Try
    End Function

    Public Function cyclical(ByVal num)
        Dim Zhi() As String = {"", "", "", "", "", "", "", "", "", ""}
        Dim Gan() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}

        ' Picks one entry from the 10-element array by num mod 10 and one from the 12-element
        ' array by num mod 12.
        Return Zhi(num Mod 10) + Gan(num Mod 12)
    End Function

End Class
