' Calendar helpers: sZod turns a month and day into a 0–11 zodiac sign index, getCurrMonthLastDay
' gives the month length for a "year-month-day" string, and GetYearCycleIndex places a year in the
' 60-year cycle, counting dates before the LiChun date from getLiChunDate as the previous year.
' RealMod and FracPart give a remainder that stays non-negative for negative years.
Imports System.Math

Partial Public Class clsHuangLi

    ''' <summary>
    ''' 星座转换
    ''' </summary>
    ''' <param name="m">月份</param>
    ''' <param name="d">日期</param>
    ''' <remarks></remarks>
    Public Function sZod(m, d)
        Dim tArr() As Integer
        tArr = New Integer(12) {}
        tArr(0) = 1222
        tArr(1) = 121
        tArr(2) = 219
        tArr(3) = 321
        tArr(4) = 421
        tArr(5) = 522
        tArr(6) = 622
        tArr(7) = 723
        tArr(8) = 824
        tArr(9) = 923
        tArr(10) = 1024
        tArr(11) = 1123
        tArr(12) = 1222
        Dim tIndex

        ' 100*m+d packs the date into one number, so March 25 becomes 325; the sign spanning Dec
        ' 22 to Jan 20 needs its own test because its range crosses the year end.
        If 100 * m + d >= tArr(0) Or 100 * m + d < tArr(1) Then
            tIndex = 0
        Else
            ' Each index i covers tArr(i) up to tArr(i+1); 325 stops at 3 since 321 <= 325 < 421.
            For tIndex = 1 To 11 Step 1
                If 100 * m + d >= tArr(tIndex) And 100 * m + d < tArr(tIndex + 1) Then
                    Exit For
                End If
            Next
        End If

        sZod = tIndex
    End Function

    ''' <summary>
    ''' 获取指定月的最后一天（二月按闰年取29或28）
    ''' </summary>
    ''' <param name="tDate">日期字符串（年、月、日），年份可带负号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getCurrMonthLastDay(ByVal tDate)
        Dim tReturn, tMonthStr, tDayStr As String
        Dim a() As String
        Dim b() As String
        Dim tYear(), tMonth() As Integer
        Dim tLastDay
        tReturn = ""
        tMonthStr = ""
        tDayStr = ""
        Dim tFlag As String
        tFlag = Left(tDate, 1)
        ' A leading "-" marks a negative year; it is removed before splitting so it is not read as
        ' a separator, then the year is negated.
        If tFlag = "-" Then
            tReturn = Right(tDate, Len(tDate) - 1)
            a = Split(tReturn, "-")
            tReturn = a(0) * -1
            tMonthStr = a(1) '月份字符串
            tDayStr = a(2) '日字符串
        Else
            b = Split(tDate, "-")
            tReturn = b(0)
            tMonthStr = b(1) '月份字符串
            tDayStr = b(2) '日字符串
        End If

        ReDim tYear(12)
        tYear(0) = 0
        tYear(1) = 31
        tYear(2) = 28
        tYear(3) = 31
        tYear(4) = 30
        tYear(5) = 31
        tYear(6) = 30
        tYear(7) = 31
        tYear(8) = 31
        tYear(9) = 30
        tYear(10) = 31
        tYear(11) = 30
        tYear(12) = 31

        tMonth = tYear
        ' Only February depends on the year; isRunNian picks 29 or 28.
        If tMonthStr = 2 Then
            If isRunNian(tReturn, tMonthStr, tDayStr) = True Then
                tMonth(2) = 29
            Else
                tMonth(2) = 28
            End If
        End If

        tLastDay = tMonth(tMonthStr)
        Return tLastDay
    End Function

    ''' <summary>
    ''' 实数取模
    ''' </summary>
    ''' <param name="d"></param>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RealMod(ByVal d, ByVal e)
        ' Unlike Mod, this stays non-negative for positive e: RealMod(-5, 60) is about 55.
        Return FracPart(d / e) * e
    End Function

    Private Function FracPart(d)
        Return d - Math.floor(d)
    End Function

    ''' <summary>
    ''' VB Mod keeps the dividend's sign, so negative input gives a negative result.
    ''' </summary>
    Private Function Mod10(ByVal d) As Object
        Return d Mod 10
    End Function

    Private Function Mod12(ByVal d) As Object
        Return d Mod 12
    End Function

    Private Function GetYearCycleIndex(ByVal d, ByVal e, ByVal h, ByVal m)
        Dim n, o, s, t As String
        Dim tLiChunDate
        Dim tArr1() As String

        tLiChunDate = getLiChunDate(d)
        tArr1 = Split(tLiChunDate, "-")
        t = Left(tLiChunDate, 1)
        n = tArr1(2)
        o = tArr1(1)
        s = tArr1(0)
        ' For a negative year Split yields an empty first item, so year, month and day sit one
        ' place further right.
        If t = "-" Then
            s = tArr1(1) * -1
            o = tArr1(2)
            n = tArr1(3)
        End If

        ' A date before LiChun, or on the LiChun day itself, counts as the previous year.
        If d * 1 < s * 1 _
               Or d * 1 = s * 1 And e * 1 < o * 1 _
               Or d * 1 = s * 1 And e = o And h * 1 <= n * 1 Then
            d = d - 1 '未到立春点，按上一年计
        End If

        ' The offset of 3 maps year 63 to index 0.
        Return Math.floor(RealMod(d - 3, 60))
    End Function

End Class
