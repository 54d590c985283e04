' Converts a Gregorian DateTime into a text description of the matching lunar date, then appends
' solar-term and festival names. WDateToEDate fills local lookup tables, counts days from a fixed
' 1921 base date, and walks the per-year month-size bits in LunarData to find the lunar year,
' month and day. It then builds the text from the sexagenary year, the month (leap months
' included) and the day, and compares the input against two GetTerms results for its Gregorian
' month. Nothing is kept between calls, because every table is rebuilt on each call.
Partial Public Class clsConvertAndCalcDate

    ''' <summary>
    ''' 将公历日期转换为农历日期(1921-2020)，并附加节气和特殊节日的名称。
    ''' </summary>
    ''' <param name="curTime">公历日期</param>
    ''' <returns>农历日期的文字</returns>
    ''' <remarks></remarks>
    Public Function WDateToEDate(ByVal curTime As DateTime) As String

        ' These variables are declared without As, so they are Object and late-bound; the later
        ' arithmetic, Mod and Int calls work on boxed numbers at run time.
        Dim EYear, EMonth, EDay

        Dim SolarStr, DayCount, isEnd, YearIndex, MonthCount, BitIndex, bit, i

        Dim LunarYearStr, LunarDayStr, TermDate1, TermDate2

        Dim ReturnDate As String

        Dim MonthAdd(11)
        ' There are 100 entries, and index YearIndex stands for lunar year 1921 + YearIndex, so
        ' only lunar years 1921 through 2020 can be resolved.
        Dim LunarData(99)
        Dim TianGan(9)
        Dim DiZhi(11)
        Dim ShuXiang(11)
        Dim DayName(30)
        Dim MonName(12)
        Dim TermName(24)
        Dim SpecialFestival(10, 10)

        ' 天干
        TianGan(0) = ""
        TianGan(1) = ""
        TianGan(2) = ""
        TianGan(3) = ""
        TianGan(4) = ""
        TianGan(5) = ""
        TianGan(6) = ""
        TianGan(7) = ""
        TianGan(8) = ""
        TianGan(9) = ""

        ' 地支
        DiZhi(0) = ""
        DiZhi(1) = ""
        DiZhi(2) = ""
        DiZhi(3) = ""
        DiZhi(4) = ""
        DiZhi(5) = ""
        DiZhi(6) = ""
        DiZhi(7) = ""
        DiZhi(8) = ""
        DiZhi(9) = ""
        DiZhi(10) = ""
        DiZhi(11) = ""

        ' 属相
        ShuXiang(0) = ""
        ShuXiang(1) = ""
        ShuXiang(2) = ""
        ShuXiang(3) = ""
        ShuXiang(4) = ""
        ShuXiang(5) = ""
        ShuXiang(6) = ""
        ShuXiang(7) = ""
        ShuXiang(8) = ""
        ShuXiang(9) = ""
        ShuXiang(10) = ""
        ShuXiang(11) = ""

        ' 农历日的名称
        DayName(0) = ""
        DayName(1) = ""
        DayName(2) = ""
        DayName(3) = ""
        DayName(4) = ""
        DayName(5) = ""
        DayName(6) = ""
        DayName(7) = ""
        DayName(8) = ""
        DayName(9) = ""
        DayName(10) = ""
        DayName(11) = ""
        DayName(12) = ""
        DayName(13) = ""
        DayName(14) = ""
        DayName(15) = ""
        DayName(16) = ""
        DayName(17) = ""
        DayName(18) = ""
        DayName(19) = ""
        DayName(20) = ""
        DayName(21) = ""
        DayName(22) = ""
        DayName(23) = ""
        DayName(24) = ""
        DayName(25) = ""
        DayName(26) = ""
        DayName(27) = ""
        DayName(28) = ""
        DayName(29) = ""
        DayName(30) = ""

        ' 农历月的名称
        MonName(0) = ""
        MonName(1) = ""
        MonName(2) = ""
        MonName(3) = ""
        MonName(4) = ""
        MonName(5) = ""
        MonName(6) = ""
        MonName(7) = ""
        MonName(8) = ""
        MonName(9) = ""
        MonName(10) = ""
        MonName(11) = ""
        MonName(12) = ""

        ' 二十四节气的名称
        TermName(1) = ""
        TermName(2) = ""
        TermName(3) = ""
        TermName(4) = ""
        TermName(5) = ""
        TermName(6) = ""
        TermName(7) = ""
        TermName(8) = ""
        TermName(9) = ""
        TermName(10) = ""
        TermName(11) = ""
        TermName(12) = ""
        TermName(13) = ""
        TermName(14) = ""
        TermName(15) = ""
        TermName(16) = ""
        TermName(17) = ""
        TermName(18) = ""
        TermName(19) = ""
        TermName(20) = ""
        TermName(21) = ""
        TermName(22) = ""
        TermName(23) = ""
        TermName(24) = ""

        ' 特殊气节
        SpecialFestival(1, 1) = ""
        SpecialFestival(1, 2) = ""
        SpecialFestival(2, 1) = ""
        SpecialFestival(2, 2) = ""
        SpecialFestival(3, 1) = ""
        SpecialFestival(3, 2) = ""
        SpecialFestival(4, 1) = ""
        SpecialFestival(4, 2) = ""
        SpecialFestival(5, 1) = ""
        SpecialFestival(5, 2) = ""
        SpecialFestival(6, 1) = ""
        SpecialFestival(6, 2) = ""
        SpecialFestival(7, 1) = ""
        SpecialFestival(7, 2) = ""

        ' 公历每月之前的天数
        MonthAdd(0) = 0
        ' Each entry holds the days before month n+1 in a non-leap year, read as MonthAdd(EMonth -
        ' 1); a leap day is added separately below.
        MonthAdd(1) = 31
        MonthAdd(2) = 59
        MonthAdd(3) = 90
        MonthAdd(4) = 120
        MonthAdd(5) = 151
        MonthAdd(6) = 181
        MonthAdd(7) = 212
        MonthAdd(8) = 243
        MonthAdd(9) = 273
        MonthAdd(10) = 304
        MonthAdd(11) = 334

        ' 农历数据(从1921年开始)，每一位表示月的大小，高位表示闰月
        LunarData(0) = 2635
        ' Each value is read bit by bit from bit 11, or bit 12 for a 13-month year, down to bit 0;
        ' a set bit means a 30-day month. Values above 4095 mark a 13-month year, and Int(value /
        ' 65536) gives the number of the month that the leap month follows.
        LunarData(1) = 333387
        LunarData(2) = 1701
        LunarData(3) = 1748
        LunarData(4) = 267701
        LunarData(5) = 694
        LunarData(6) = 2391
        LunarData(7) = 133423
        LunarData(8) = 1175
        LunarData(9) = 396438
        LunarData(10) = 3402
        LunarData(11) = 3749
        LunarData(12) = 331177
        LunarData(13) = 1453
        LunarData(14) = 694
        LunarData(15) = 201326
        LunarData(16) = 2350
        LunarData(17) = 465197
        LunarData(18) = 3221
        LunarData(19) = 3402
        LunarData(20) = 400202
        LunarData(21) = 2901
        LunarData(22) = 1386
        LunarData(23) = 267611
        LunarData(24) = 605
        LunarData(25) = 2349
        LunarData(26) = 137515
        LunarData(27) = 2709
        LunarData(28) = 464533
        LunarData(29) = 1738
        LunarData(30) = 2901
        LunarData(31) = 330421
        LunarData(32) = 1242
        LunarData(33) = 2651
        LunarData(34) = 199255
        LunarData(35) = 1323
        LunarData(36) = 529706
        LunarData(37) = 3733
        LunarData(38) = 1706
        LunarData(39) = 398762
        LunarData(40) = 2741
        LunarData(41) = 1206
        LunarData(42) = 267438
        LunarData(43) = 2647
        LunarData(44) = 1318
        LunarData(45) = 204070
        LunarData(46) = 3477
        LunarData(47) = 461653
        LunarData(48) = 1386
        LunarData(49) = 2413
        LunarData(50) = 330077
        LunarData(51) = 1197
        LunarData(52) = 2637
        LunarData(53) = 268877
        LunarData(54) = 3365
        LunarData(55) = 531109
        LunarData(56) = 2900
        LunarData(57) = 2922
        LunarData(58) = 398042
        LunarData(59) = 2395
        LunarData(60) = 1179
        LunarData(61) = 267415
        LunarData(62) = 2635
        LunarData(63) = 661067
        LunarData(64) = 1701
        LunarData(65) = 1748
        LunarData(66) = 398772
        LunarData(67) = 2742
        LunarData(68) = 2391
        LunarData(69) = 330031
        LunarData(70) = 1175
        LunarData(71) = 1611
        LunarData(72) = 200010
        LunarData(73) = 3749
        LunarData(74) = 527717
        LunarData(75) = 1452
        LunarData(76) = 2742
        LunarData(77) = 332397
        LunarData(78) = 2350
        LunarData(79) = 3222
        LunarData(80) = 268949
        LunarData(81) = 3402
        LunarData(82) = 3493
        LunarData(83) = 133973
        LunarData(84) = 1386
        LunarData(85) = 464219
        LunarData(86) = 605
        LunarData(87) = 2349
        LunarData(88) = 334123
        LunarData(89) = 2709
        LunarData(90) = 2890
        LunarData(91) = 267946
        LunarData(92) = 2773
        LunarData(93) = 592565
        LunarData(94) = 1210
        LunarData(95) = 2651
        LunarData(96) = 395863
        LunarData(97) = 1323
        LunarData(98) = 2707
        LunarData(99) = 265877

        '第一步,公历的年月日

        EYear = Year(curTime)

        ' EYear, EMonth and EDay first hold Gregorian parts and are later overwritten with the
        ' lunar results.
        EMonth = Month(curTime)

        EDay = DateAndTime.Day(curTime)

        SolarStr = EYear & ""

        If EMonth < 10 Then
            SolarStr = SolarStr & "" & EMonth & ""
        Else
            SolarStr = SolarStr & EMonth & ""
        End If

        If EDay < 10 Then
            SolarStr = SolarStr & "" & EDay & ""
        Else
            SolarStr = SolarStr & EDay & ""
        End If

        '第二步,计算距1921年农历正月初一的天数

        DayCount = (EYear - 1921) * 365 + Int((EYear - 1921) / 4) + EDay + MonthAdd(EMonth - 1) - 38

        ' Int((EYear-1921)/4) counts leap days in whole years before EYear, and this line adds the
        ' current year's leap day once February has passed. Example: 2000-03-01 gives 28835 + 19 +
        ' 1 + 59 - 38 = 28876, plus 1 here makes 28877. The date 1921-02-08 gives 1, the first
        ' lunar day.
        If (EYear Mod 4 = 0) And (EMonth > 2) Then
            DayCount = DayCount + 1
        End If

        '第三步,确定农历的年、月、日

        isEnd = 0

        YearIndex = 0

        ' The outer loop consumes one lunar year per pass until the remaining DayCount falls
        ' inside some month.
        Do
            If LunarData(YearIndex) < 4095 Then
                MonthCount = 11
            Else
                MonthCount = 12
            End If

            BitIndex = MonthCount

            Do
                If BitIndex < 0 Then
                    Exit Do
                End If

                ' 取得该月的大小
                bit = LunarData(YearIndex)
                ' Dividing by 2 BitIndex times shifts the year's value right, and Mod 2 then
                ' isolates that month's size flag.
                For i = 1 To BitIndex
                    bit = Int(bit / 2)
                Next
                bit = bit Mod 2

                ' bit is 1 for a 30-day month and 0 for a 29-day month, so DayCount of 1 to 29+bit
                ' is a day inside this month.
                If DayCount <= 29 + bit Then
                    isEnd = 1
                    Exit Do
                End If

                ' The whole month is consumed and DayCount carries over into the next month, taken
                ' from the next lower bit.
                DayCount = DayCount - 29 - bit

                BitIndex = BitIndex - 1
            Loop

            If isEnd = 1 Then
                Exit Do
            End If

            YearIndex = YearIndex + 1
        Loop

        EYear = 1921 + YearIndex

        ' Months are taken from the highest bit downward, so month position = MonthCount -
        ' BitIndex + 1. For example, with MonthCount 12 and BitIndex 12 this gives position 1.
        EMonth = MonthCount - BitIndex + 1

        EDay = DayCount

        ' 闰月的处理
        If MonthCount = 12 Then
            ' In a 13-month year, the position just after leap month L is the leap month itself
            ' and becomes the negative value -L. Later positions shift down by one. Example: with
            ' L = 4, position 5 becomes -4 and position 6 becomes 5.
            If EMonth = Int(LunarData(YearIndex) / 65536) + 1 Then
                EMonth = 1 - EMonth
            ElseIf EMonth > Int(LunarData(YearIndex) / 65536) + 1 Then
                EMonth = EMonth - 1
            End If
        End If

        '第四步,生成农历的文字

        LunarYearStr = TianGan(((EYear - 4) Mod 60) Mod 10) & DiZhi(((EYear - 4) Mod 60) Mod 12) & ""

        ' The index uses the lunar year, so January dates before the lunar new year get the
        ' previous year's stem, branch and animal. For example, EYear 1984 gives (1980 Mod 60) =
        ' 0, which selects index 0 in all three tables.
        LunarYearStr = LunarYearStr & "" & ShuXiang(((EYear - 4) Mod 60) Mod 12) & ""

        ' A negative EMonth marks a leap month, and negating it picks the same month name as the
        ' regular month it follows.
        If EMonth < 1 Then
            LunarDayStr = MonName(-1 * EMonth)
        Else
            LunarDayStr = MonName(EMonth)
        End If

        LunarDayStr = LunarDayStr & ""

        ' EDay is a day within the month, from 1 to 30, so it indexes DayName directly.
        LunarDayStr = LunarDayStr & DayName(EDay)

        ReturnDate = LunarYearStr & LunarDayStr

        '第五步,节气和特殊气节

        TermDate1 = CDate(Format(GetTerms(Year(curTime), Month(curTime) * 2 - 1), ""))

        ' Each Gregorian month is given two term indexes, 2m-1 and 2m, which match
        ' TermName(1..24). GetTerms' result is formatted and parsed back to a date for comparison.
        TermDate2 = CDate(Format(GetTerms(Year(curTime), Month(curTime) * 2), ""))

        ' This is an exact DateTime equality test, so a curTime that carries a time of day matches
        ' only if the parsed term date has the same time part.
        If curTime = CDate(TermDate1) Then
            i = Month(curTime) * 2L - 1L
            ReturnDate = ReturnDate & "" & TermName(i)
        End If

        If curTime = CDate(TermDate2) Then
            i = Month(curTime) * 2L
            ReturnDate = ReturnDate & "" & TermName(i)
        End If

        ' Rows are read from index 1 upward. Column 1 is the text searched for in the result built
        ' so far, and column 2 is the text appended when it is found. The scan stops at the first
        ' row whose key is empty, so filled rows must be contiguous.
        For i = 1 To UBound(SpecialFestival, 1)
            If SpecialFestival(i, 1) = "" Then
                Exit For
            End If
            If InStr(ReturnDate, SpecialFestival(i, 1)) > 0 Then
                ReturnDate = ReturnDate & "" & SpecialFestival(i, 2)
            End If
        Next

        ' The result is the lunar text followed by any matched term and festival names, in that
        ' order.
        Return ReturnDate

    End Function

End Class
