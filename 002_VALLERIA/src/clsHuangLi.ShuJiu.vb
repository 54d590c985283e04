' Builds an annotation string for the date given by d, e and h. It derives a day value and the
' day's positions in a 10-step and a 12-step cycle, then compares them with SolarTermDayOfYear
' values for terms 11, 12, 13, 15 and 24. Each window test that matches appends fixed
' HiddenStringTable text, and some appends also embed the offset iFirst or a group-and-day count.
' All state is local, and the result joins the appended pieces in the order the tests run.
Imports Microsoft.VisualBasic.CompilerServices
Imports StringLookup
Partial Public Class clsHuangLi
    Private Function ShuJiuText(ByVal d, ByVal e, ByVal h)


        Dim strFulltime As String
        Dim iToday As Object
        Dim iGan As Object
        Dim iZhi As Object
        Dim iFirst As Object
        Dim iGengDay As Object
        Dim vNum As Object
        Dim iJieQi11 As Object
        Dim iJieQi12 As Object
        Dim iJieQi13 As Object
        Dim iJieQi15 As Object
        Dim iJieQi24 As Object
        Dim iLastJieQi24 As Object
        Dim iDaysFromDongZhi As Object
        Dim iDaysFromLastDongZhi As Object
        Dim iNine As Object
        Dim iDay As Object
        Dim arrWeekMonth(23) As Object
        Dim arrHL() As String
        Dim arrTemp() As String

        Dim i As Integer

        ' Pads single-digit numbers with a leading zero, so i=3 gives "03" followed by
        ' PairText(3).
        For i = 1 To 24
            If i < 10 Then
                vNum = 0 & i
            Else
                vNum = i
            End If
            arrWeekMonth(i - 1) = vNum & "" & PairText(i)
        Next

        ' Only slots 6 and 8 hold table text, and arrTemp refers to this same array.
        ReDim arrHL(23)
        arrHL(0) = ""
        arrHL(1) = ""
        arrHL(2) = ""
        arrHL(3) = ""
        arrHL(4) = ""
        arrHL(5) = ""
        arrHL(6) = HiddenStringTable.GetHiddenText(108844)
        arrHL(7) = ""
        arrHL(8) = HiddenStringTable.GetHiddenText(108850)
        arrHL(9) = ""
        arrHL(10) = ""
        arrHL(11) = ""
        arrHL(12) = ""
        arrHL(13) = ""
        arrHL(14) = ""
        arrHL(15) = ""
        arrHL(16) = ""
        arrHL(17) = ""
        arrHL(18) = ""
        arrHL(19) = ""
        arrHL(20) = ""
        arrHL(21) = ""
        arrHL(22) = ""
        arrHL(23) = ""
        arrTemp = arrHL

        strFulltime = ""
        iToday = D0(d, e, h)
        ' Mod10 and Mod12 reduce the cycle indexes to the values that are tested against 3 and 8
        ' below.
        iGan = Mod10(GetDayCycleIndex(d, e, h, 0, HiddenStringTable.GetHiddenText(108860), False))
        iZhi = Mod12(GetDayCycleIndex(d, e, h, 0, HiddenStringTable.GetHiddenText(108882), False))

        ' Each solar-term day goes through a Math method that is named at run time by the table,
        ' so the result is an Object and later comparisons are late-bound.
        iJieQi11 = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(108904), New Object() {SolarTermDayOfYear(d, 11, 1)}, Nothing, Nothing, Nothing)
        ' The term-13 test is nested here, so its text can only follow this window's text.
        If iToday >= iJieQi11 And iToday < iJieQi11 + 10 And iGan = 3 Then
            strFulltime &= HiddenStringTable.GetHiddenText(108918)
            iJieQi13 = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(108926), New Object() {SolarTermDayOfYear(d, 13, 1)}, Nothing, Nothing, Nothing)
            If iToday >= iJieQi13 And iToday < iJieQi13 + 12 And iZhi = 8 Then
                strFulltime &= HiddenStringTable.GetHiddenText(108940)
            End If
        End If

        iJieQi12 = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(108948), New Object() {SolarTermDayOfYear(d, 12, 1)}, Nothing, Nothing, Nothing)
        iJieQi15 = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(108962), New Object() {SolarTermDayOfYear(d, 15, 1)}, Nothing, Nothing, Nothing)
        ' For iGan from 0 to 9, iFirst runs from 1 to 10 and points back to the latest day whose
        ' iGan is 7. For example, iGan=2 gives (-5 Mod 10)+1 = -4, which is raised to 6, so
        ' iGengDay is 5 days before today.
        iFirst = ((iGan - 7) Mod 10) + 1
        If iFirst <= 0 Then
            iFirst = iFirst + 10
        End If
        iGengDay = iToday - iFirst + 1
        ' These windows are 10 days wide and are tested with iGengDay rather than today.
        If iGengDay >= iJieQi12 + 20 And iGengDay < iJieQi12 + 30 Then
            strFulltime &= HiddenStringTable.GetHiddenText(108976) & iFirst & HiddenStringTable.GetHiddenText(108986)
        End If
        ' A match in the term-15 window skips the 30-day and 40-day checks, and the 40-day text
        ' shows iFirst+10.
        If iGengDay >= iJieQi15 And iGengDay < iJieQi15 + 10 Then
            strFulltime &= HiddenStringTable.GetHiddenText(108992) & iFirst & HiddenStringTable.GetHiddenText(109002)
        Else
            If iGengDay >= iJieQi12 + 30 And iGengDay < iJieQi12 + 40 Then
                strFulltime &= HiddenStringTable.GetHiddenText(109008) & iFirst & HiddenStringTable.GetHiddenText(109018)
            End If
            If iGengDay >= iJieQi12 + 40 And iGengDay < iJieQi12 + 50 Then
                strFulltime &= HiddenStringTable.GetHiddenText(109024) & (iFirst + 10) & HiddenStringTable.GetHiddenText(109034)
            End If
        End If

        iJieQi24 = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(109040), New Object() {SolarTermDayOfYear(d, 24, 1)}, Nothing, Nothing, Nothing)
        ' The previous year's term-24 day lets the count run across the year boundary.
        iLastJieQi24 = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(109054), New Object() {SolarTermDayOfYear(d - 1, 24, 1)}, Nothing, Nothing, Nothing)
        iDaysFromDongZhi = iToday - iJieQi24
        ' Adds the difference of two D0 values for year d-1 so that the previous year's term day
        ' and today share one scale.
        iDaysFromLastDongZhi = iToday - iLastJieQi24 + D0(d - 1, 12, 31) - D0(d - 1, 1, 0)

        ' Multiplying by 1 forces a numeric comparison of the Object values, and counting
        ' continues up to 80 days after last year's term.
        If iDaysFromDongZhi * 1 >= 0 Or iDaysFromLastDongZhi * 1 <= 80 Then
            ' Day 1 is the term day itself, and only one rollover is applied, so day 10 becomes
            ' group 2, day 1.
            If e = 12 Then
                iNine = 1
                iDay = iDaysFromDongZhi + 1
                If iDay > 9 Then
                    iNine = iNine + 1
                    iDay = iDay - 9
                End If
            Else
                ' The group comes from the count divided by 9, and the day from the RealMod
                ' remainder plus 1. For example, 20 days gives a remainder of 2, so the day is 3.
                iNine = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(109068), New Object() {iDaysFromLastDongZhi / 9}, Nothing, Nothing, Nothing) + 1
                iDay = NewLateBinding.LateGet(Nothing, GetType(Math), HiddenStringTable.GetHiddenText(109082), New Object() {RealMod(iDaysFromLastDongZhi, 9)}, Nothing, Nothing, Nothing) + 1
            End If
            ' Bounds iNine before it indexes LunarDayName.
            If iNine * 1 >= 0 And iNine * 1 <= 30 Then
                ' Calls a table-named member with argument 1 on LunarDayName(iNine), then appends
                ' fixed text and iDay.
                strFulltime &= NewLateBinding.LateGet(LunarDayName(iNine), Nothing, HiddenStringTable.GetHiddenText(109096), New Object() {1}, Nothing, Nothing, Nothing) & HiddenStringTable.GetHiddenText(109110) & HiddenStringTable.GetHiddenText(109116) & iDay & HiddenStringTable.GetHiddenText(109122)
            End If
        End If

        ' The result is empty when no window test matched.
        ShuJiuText = strFulltime

    End Function


End Class
