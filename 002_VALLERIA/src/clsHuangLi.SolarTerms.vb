' Converts a date and hour into positions in the 60-step day and hour cycles, estimates the day of
' the year on which a given solar term falls, looks up per-day corrections in two character
' tables, and checks text for known two-character pieces. The day index from GetDayCycleIndex
' feeds hGz, which needs the same TianGanType and BanZiShi values so that the hour-23 rollover
' agrees between the two. Both correction lookups read instance fields that must be filled before
' use. SolarTermDayOfYear relies on GetTotalDays, just as the cycle functions do.
Partial Public Class clsHuangLi
    Dim DayCorrectionTableB
    Dim DayCorrectionTableA
    Private Function GetDayCycleIndex(ByVal y, ByVal m, ByVal d, ByVal h, Optional ByVal TianGanType = "节气交接日(八字)", Optional ByVal BanZiShi = False)
        Dim dayNum
        Dim nextDay As Boolean
        ' Hour 23 moves the count to the next day, except when the type is "大月小月(八字)" and BanZiShi
        ' is True, where it stays on the current day.
        nextDay = (TianGanType = "大月小月(八字)" And h * 1 = 23 And BanZiShi = False Or TianGanType <> "大月小月(八字)" And h * 1 = 23) And h <> 24
        If nextDay Then
            dayNum = GetTotalDays(y, m, d) + 1
        Else
            dayNum = GetTotalDays(y, m, d)
        End If
        ' The day count, offset by 15, is reduced modulo 60 by RealMod, so GetTotalDays result n
        ' gives index (n + 15) mod 60.
        Return Math.Round(RealMod(dayNum + 15, 60))
    End Function
    Public Function hGz(ByVal y, ByVal m, ByVal d, ByVal h, Optional ByVal TianGanType = "节气交接日(八字)", Optional ByVal BanZiShi = False)
        ' Math.Round uses banker's rounding, so h=0 gives 0, h=1 and h=2 give 1 and 2, and h=3
        ' gives 2, pairing hours into two-hour slots.
        Dim hourNum = 12 * Mod10(GetDayCycleIndex(y, m, d, h, TianGanType, BanZiShi)) + Math.Round((h + 1) / 2) - 11
        ' Hour 23 gives 12*D + 12 - 11, and subtracting 12 makes it 12*D - 11. That equals hour 0
        ' of day D, which GetDayCycleIndex has already moved to.
        If h = 23 Then
            hourNum = hourNum - 12
        End If
        Return Math.Round(RealMod(hourNum, 60))
    End Function
    Private Function SolarTermDayOfYear(ByVal y, ByVal jq, ByVal fix)
        Dim jd
        Dim angle
        Dim corr1
        Dim corr2 As Double
        Dim result
        ' The estimate grows linearly with the term number jq, with 15.218427 days between terms.
        jd = y * (365.2423112 - 0.000000000000064 * (y - 100) * (y - 100) - 0.00000003047 * (y - 100)) + 15.218427 * jq + 1721050.71301
        angle = 0.0003 * y - 0.372781384 - 0.2617913325 * jq
        corr1 = (1.945 * Math.Sin(angle) - 0.01206 * Math.Sin(2 * angle)) * (1.048994 - 0.00002583 * y)
        corr2 = -0.0018 * Math.Sin(2.313908653 * y - 0.439822951 - 3.0443 * jq)
        ' Only fix = 1 adds the periodic corrections corr1 and corr2. Either way, subtracting
        ' GetTotalDays(y, 1, 0) and the constant makes the result relative to the start of year y.
        If fix = 1 Then
            result = jd + corr1 + corr2 - GetTotalDays(y, 1, 0) - 1721425
        Else
            result = jd - GetTotalDays(y, 1, 0) - 1721425
        End If
        Return result
    End Function
    Private Function GetDayCorrectionB(ByVal d)
        Dim flag As String
        Dim index
        flag = ""
        ' Shifts d so that it can be used as a position in DayCorrectionTableB; positions outside
        ' the checked range leave flag empty, which maps to 0.
        index = d - -82856
        If index * 1 >= 0 And index * 1 <= Len(DayCorrectionTableB) Then
            flag = DayCorrectionTableB.Chars(index)
        End If
        If flag = "一九" Then
            flag = 1
        End If
        If flag = "周七" Then
            flag = -1
        End If
        If flag = "" Or flag = "一七" Then
            flag = 0
        End If
        Return CInt(flag)
    End Function
    Private Function GetDayCorrectionA(ByVal d)
        Dim flag As String
        Dim ch As String
        flag = ""
        ch = ""
        If d * 1 >= 0 And d * 1 < Len(DayCorrectionTableA) Then
            ch = DayCorrectionTableA.Chars(d)
        End If
        If d = 18710 Then
            ch = 0
        End If
        If ch = "一九" Then
            flag = 1
        End If
        If ch = "周七" Then
            flag = -1
        End If
        If ch = "" Or ch = "一七" Then
            flag = 0
        End If
        Return CInt(flag)
    End Function
    Public Function validateJieQi(ByVal txt)
        Dim found As Boolean
        Dim part As String
        found = False
        ' Steps through the string two characters at a time and returns True as soon as any
        ' two-character piece appears in txt, using an exact binary comparison.
        For i As Integer = 1 To Len("初十十九廿廿廿 一初初初 三初初初 二初初初 七初初初 二初初初 三初初初 二初初初 五初初初 六初初初 十初初初 七初初初 元初初初 六初初初 二初初初 十初初初 一初初初 十初初初 二初初初 二初初初 冬廿冬冬大廿") Step 2
            part = Mid("初十十九廿廿廿 一初初初 三初初初 二初初初 七初初初 二初初初 三初初初 二初初初 五初初初 六初初初 十初初初 七初初初 元初初初 六初初初 二初初初 十初初初 一初初初 十初初初 二初初初 二初初初 冬廿冬冬大廿", i, 2)
            If InStr(txt, part, CompareMethod.Binary) > 0 Then
                found = True
                Exit For
            End If
        Next
        Return found
    End Function
End Class
