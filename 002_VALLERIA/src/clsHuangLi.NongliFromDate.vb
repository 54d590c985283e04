' Builds one text line of traditional-calendar data for a date string by parsing it, sometimes
' moving a working copy of the date forward one day, and then asking the class's helper methods
' for the lunar month, day and year and for the year, month, day and hour stem-branch values. The
' original parsed date (ss*) and the working date (nl*Str) are kept apart, and each helper gets
' one or the other. Two year stem-branch values are worked out by comparing dates with the dates
' from getSolarDateNewNongLiYear and getLiChunDate. The result joins two parts, or is a fixed
' string when ifGr returns -1.
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class clsHuangLi

    ''' <summary>
    ''' lDate must hold four separated fields (year, month, day, hour), with an optional leading
    ''' marker for a negative year, or the array reads fail; mm1 is only passed on to
    ''' isOverJieQiTime and getYearGanZhi, and TianGanType picks the branches below.
    ''' </summary>
    Function getNongliFromDate(lDate, mm1, Optional TianGanType = "节气交接日(八字)", Optional BanZiShi = False)
        Dim ssYear$, ssMon$, ssDay$, ssHour$
        Dim firstChar$
        Dim dateParts$(), negParts$()
        Dim nlYearStr$, nlMonStr$, nlDayStr$
        Dim yearFlag%, monFlag%
        Dim dateStr$
        Dim nextParts$(), nextSign$
        Dim nextParts2$(), nextSign2$
        Dim isBanZiShi As Boolean
        Dim IsOverJieQi As Boolean
        Dim grResult
        Dim lunMonth
        Dim dayInfo
        Dim lunDateNum
        Dim yearDays
        Dim monthDays
        Dim numChars$()
        Dim zodiacStr
        Dim lunDayNum
        Dim yearGz
        Dim tmpStr$
        Dim yearStr$
        Dim solarY%, solarM%, solarD%
        Dim nlYear
        Dim yearText
        Dim newYearDate
        Dim newYearParts$(), newYearSign$
        Dim newYearDayDiff
        Dim liChunDate, nextLiChun
        Dim liChunParts$(), nextLiChunParts$()
        Dim liChunGz, nextLiChunGz
        Dim yearGzJieQi
        Dim yueGz
        Dim nyParts$()
        Dim nyYear$, nyMon$, nyDay$
        Dim cmpYear$, cmpMon$, cmpDay$
        Dim diffDays
        Dim newYearDiff
        Dim pYear$, pMon$, pDay$, pDate$, pParts$(), pSign$
        Dim pAdd%
        Dim qYear$, qMon$, qDay$, qDate$, qParts$(), qSign$
        Dim qAdd%
        Dim rYear$, rMon$, rDay$, rDate$, rParts$(), rSign$
        Dim rAdd%
        Dim lunYearRaw
        Dim yearLen%
        Dim i%
        Dim digit, digitChar
        Dim monName
        Dim part1, part2

        ssYear = ""
        ssMon = ""
        ssDay = ""
        ssHour = ""
        ' When the leading marker is present, it is stripped, the rest is split, and the year is
        ' negated, so marker + "100", "3", "5", "12" gives ssYear -100.
        firstChar = Left(lDate, 1)
        If firstChar = StringTable.GetString(214968) Then
            ssYear = Right(lDate, Len(lDate) - 1)
            negParts = Split(ssYear, StringTable.GetString(214974))
            ssYear = negParts(0) * -1
            ssMon = negParts(1)
            ssDay = negParts(2)
            ssHour = negParts(3)
        Else
            dateParts = Split(lDate, StringTable.GetString(214980))
            ssYear = dateParts(0)
            ssMon = dateParts(1)
            ssDay = dateParts(2)
            ssHour = dateParts(3)
        End If

        ' The nl*Str fields start as the input date and become the working date used for the year
        ' and month stem-branches; ss* always keeps the input.
        nlYearStr = ssYear
        nlMonStr = ssMon
        nlDayStr = ssDay
        yearFlag = 0
        monFlag = 0
        dateStr = ssYear & StringTable.GetString(214986) & ssMon & StringTable.GetString(214992) & ssDay
        isBanZiShi = BanZiShi
        IsOverJieQi = isOverJieQiTime(ssYear, ssMon, ssDay, ssHour, mm1)

        ' In one TianGanType mode, once isOverJieQiTime is true and the hour is below 23, the
        ' working date moves one day forward. If addDate's result starts with the marker, every
        ' field sits one index later, so the year is read from index 1 and negated.
        If TianGanType = StringTable.GetString(214998) And IsOverJieQi And ssHour * 1 < 23 Then
            dateStr = addDate(dateStr, 1)
            nextParts = Split(dateStr, StringTable.GetString(215020))
            nextSign = Left(dateStr, 1)
            If nextSign = StringTable.GetString(215026) Then
                nlYearStr = nextParts(1) * -1
                nlMonStr = nextParts(2)
                nlDayStr = nextParts(3)
            Else
                nlYearStr = nextParts(0)
                nlMonStr = nextParts(1)
                nlDayStr = nextParts(2)
            End If
        End If

        ' A 23 o'clock hour moves the working date forward one day, either in one mode with
        ' BanZiShi False or in any mode other than a second one. This block needs hour = 23 and
        ' the one above needs hour < 23, so at most one of them moves the date.
        If (TianGanType = StringTable.GetString(215032) And ssHour * 1 = 23 And Not isBanZiShi) Or (TianGanType <> StringTable.GetString(215054) And ssHour * 1 = 23) Then
            dateStr = nlYearStr & StringTable.GetString(215076) & nlMonStr & StringTable.GetString(215082) & nlDayStr
            dateStr = addDate(dateStr, 1)
            nextParts2 = Split(dateStr, StringTable.GetString(215088))
            nextSign2 = Left(dateStr, 1)
            If nextSign2 = StringTable.GetString(215094) Then
                nlYearStr = nextParts2(1) * -1
                nlMonStr = nextParts2(2)
                nlDayStr = nextParts2(3)
            Else
                nlYearStr = nextParts2(0)
                nlMonStr = nextParts2(1)
                nlDayStr = nextParts2(2)
            End If
        End If

        ' A -1 from ifGr ends the call here with a fixed string, before any lunar or stem-branch
        ' lookup.
        grResult = ifGr(ssYear, ssMon, ssDay, 1)
        If grResult = -1 Then
            getNongliFromDate = StringTable.GetString(215100)
            Exit Function
        End If

        ' These lunar values use the input date, not the working date, so a day shift above does
        ' not change the printed lunar month or day.
        lunMonth = lunMon(ssYear, ssMon, ssDay, False)
        dayInfo = getDayInfo(ssYear, ssMon, ssDay, 1)
        lunDateNum = lunDate(ssYear, ssMon, ssDay)
        yearDays = D0(ssYear, 12, 31) - D0(ssYear, 1, 0)
        monthDays = D0(ssYear, ssMon + 1, 1) - D0(ssYear, ssMon, 1)
        numChars = New String() {StringTable.GetString(215146), StringTable.GetString(215152), StringTable.GetString(215158), StringTable.GetString(215164), StringTable.GetString(215170), StringTable.GetString(215176), StringTable.GetString(215182), StringTable.GetString(215188), StringTable.GetString(215194), StringTable.GetString(215200)}
        zodiacStr = szodStr(sZod(ssMon, ssDay))
        ' lunDayNum comes from lunDateNum minus 100 times a Math method applied to lunDateNum /
        ' 100, passed through a second Math method; both methods are found by name at run time.
        lunDayNum = NewLateBinding.LateGet(Nothing, GetType(Math), StringTable.GetString(215206), New Object() {lunDateNum - NewLateBinding.LateGet(Nothing, GetType(Math), StringTable.GetString(215220), New Object() {lunDateNum / 100}, Nothing, Nothing, Nothing) * 100}, Nothing, Nothing, Nothing)

        yearGz = getYearGanZhi(nlYearStr, nlMonStr, nlDayStr, yearFlag, mm1)
        tmpStr = ""
        yearStr = ssYear
        solarM = 0
        solarY = 0
        solarD = 0
        nlYear = ssYear
        yearText = ""
        ' The new-year solar date is parsed only when CheckValue rejects it; otherwise solarY,
        ' solarM and solarD stay 0. For a marked year, month and day are read one index later,
        ' overwriting the first reads.
        newYearDate = getSolarDateNewNongLiYear(nlYear)
        If Not CallTable.CheckValue(newYearDate) Then
            newYearParts = Split(newYearDate, StringTable.GetString(215234))
            newYearSign = Mid(newYearDate, 1, 1)
            solarM = newYearParts(1)
            solarD = newYearParts(2)
            If newYearSign = StringTable.GetString(215240) Then
                solarM = newYearParts(2)
                solarY = newYearParts(1) * -1
                solarD = newYearParts(3)
            Else
                solarY = newYearParts(0)
            End If
        End If
        newYearDayDiff = getDayNum(ssYear, ssMon, ssDay) - getDayNum(solarY, solarM, solarD)

        yearStr = nlYear
        ' Both getLiChunDate results get the same treatment: the marker is stripped before
        ' splitting and then field 0 is negated. Because yearStr + 1 adds a string to an integer,
        ' it is numeric addition, so the second call gets the next year.
        liChunDate = getLiChunDate(yearStr)
        If Mid(liChunDate, 1, 1) = StringTable.GetString(215246) Then
            tmpStr = Mid(liChunDate, 2, Len(liChunDate) - 1)
        Else
            tmpStr = liChunDate
        End If
        liChunParts = Split(tmpStr, StringTable.GetString(215252))
        If Mid(liChunDate, 1, 1) = StringTable.GetString(215258) Then
            liChunParts(0) = liChunParts(0) * -1
        End If

        nextLiChun = getLiChunDate(yearStr + 1)
        If Mid(nextLiChun, 1, 1) = StringTable.GetString(215264) Then
            tmpStr = Mid(nextLiChun, 2, Len(nextLiChun) - 1)
        Else
            tmpStr = nextLiChun
        End If
        nextLiChunParts = Split(tmpStr, StringTable.GetString(215270))
        If Mid(nextLiChun, 1, 1) = StringTable.GetString(215276) Then
            nextLiChunParts(0) = nextLiChunParts(0) * -1
        End If

        ' These two values are the fallback year stem-branches for dates on either side of the two
        ' getLiChunDate dates, and both are computed with flags 0 and 0.
        liChunGz = getYearGanZhi(liChunParts(0), liChunParts(1), liChunParts(2), 0, 0)
        nextLiChunGz = getYearGanZhi(nextLiChunParts(0), nextLiChunParts(1), nextLiChunParts(2), 0, 0)
        ' yearGzJieQi and yearGz keep these starting values unless CheckValue rejects newYearDate,
        ' because only then does the block below replace them.
        yearGzJieQi = yearGz
        ' In every TianGanType except one, yueGz is recomputed further down by getYueGanZhiStr.
        yueGz = gzStr(getYueGanZhi(nlYearStr, nlMonStr, nlDayStr, ssHour, monFlag, TianGanType, BanZiShi))

        If Not CallTable.CheckValue(newYearDate) Then
            If Mid(newYearDate, 1, 1) = StringTable.GetString(215282) Then
                tmpStr = Mid(newYearDate, 2, Len(newYearDate) - 1)
            Else
                tmpStr = newYearDate
            End If
            nyParts = Split(tmpStr, StringTable.GetString(215288))
            nyYear = nyParts(0)
            If Mid(newYearDate, 1, 1) = StringTable.GetString(215294) Then
                nyYear = nyYear * -1
            End If
            nyMon = nyParts(1)
            nyDay = nyParts(2)
            nlYear = lunMon(ssYear, ssMon, ssDay, True)
            cmpYear = nlYearStr
            cmpMon = nlMonStr
            cmpDay = nlDayStr

            ' In this mode, yearGz is only changed when the working date falls on or before the
            ' first getLiChunDate date, the isOverJieQiTime check is false and the hour is below
            ' 23. In that case yearGz comes from the day before that date. For example, equal
            ' dates give diffDays 0, so the preceding day is used.
            If TianGanType = StringTable.GetString(215300) Then
                diffDays = getDayNum(cmpYear, cmpMon, cmpDay) - getDayNum(liChunParts(0), liChunParts(1), liChunParts(2))
                If diffDays * 1 <= 0 And Not IsOverJieQi And ssHour * 1 < 23 Then
                    pYear = liChunParts(0)
                    pMon = liChunParts(1)
                    pDay = liChunParts(2)
                    pDate = pYear & StringTable.GetString(215322) & pMon & StringTable.GetString(215328) & pDay
                    pAdd = -1
                    pDate = addDate(pDate, pAdd)
                    pParts = Split(pDate, StringTable.GetString(215334))
                    pSign = Left(pDate, 1)
                    If pSign = StringTable.GetString(215340) Then
                        pYear = pParts(1) * -1
                        pMon = pParts(2)
                        pDay = pParts(3)
                    Else
                        pYear = pParts(0)
                        pMon = pParts(1)
                        pDay = pParts(2)
                    End If
                    yearGz = getYearGanZhi(pYear, pMon, pDay, 0, 0)
                End If
            Else
                ' Other modes compare the working date with the new-year date. If it is earlier
                ' and that date's month is below 10, yearGz uses the day before the first
                ' getLiChunDate date. If it is the same or later and the month is 10 or more,
                ' yearGz uses the next year's value. Every other case keeps liChunGz.
                newYearDiff = getDayNum(cmpYear, cmpMon, cmpDay) - getDayNum(nyYear, nyMon, nyDay)
                If newYearDiff * 1 < 0 And nyMon * 1 < 10 Then
                    qYear = liChunParts(0)
                    qMon = liChunParts(1)
                    qDay = liChunParts(2)
                    qDate = qYear & StringTable.GetString(215346) & qMon & StringTable.GetString(215352) & qDay
                    qAdd = -1
                    qDate = addDate(qDate, qAdd)
                    qParts = Split(qDate, StringTable.GetString(215358))
                    qSign = Left(qDate, 1)
                    If qSign = StringTable.GetString(215364) Then
                        qYear = qParts(1) * -1
                        qMon = qParts(2)
                        qDay = qParts(3)
                    Else
                        qYear = qParts(0)
                        qMon = qParts(1)
                        qDay = qParts(2)
                    End If
                    yearGz = getYearGanZhi(qYear, qMon, qDay, 0, 0)
                ElseIf newYearDiff * 1 >= 0 And nyMon * 1 >= 10 Then
                    yearGz = nextLiChunGz
                Else
                    yearGz = liChunGz
                End If
            End If

            ' yearGzJieQi follows the same three-way rule, but it always uses the input date,
            ' whatever TianGanType is set to.
            diffDays = getDayNum(ssYear, ssMon, ssDay) - getDayNum(nyYear, nyMon, nyDay)
            If diffDays * 1 < 0 And nyMon * 1 < 10 Then
                rYear = liChunParts(0)
                rMon = liChunParts(1)
                rDay = liChunParts(2)
                rDate = rYear & StringTable.GetString(215370) & rMon & StringTable.GetString(215376) & rDay
                rAdd = -1
                rDate = addDate(rDate, rAdd)
                rParts = Split(rDate, StringTable.GetString(215382))
                rSign = Left(rDate, 1)
                If rSign = StringTable.GetString(215388) Then
                    rYear = rParts(1) * -1
                    rMon = rParts(2)
                    rDay = rParts(3)
                Else
                    rYear = rParts(0)
                    rMon = rParts(1)
                    rDay = rParts(2)
                End If
                yearGzJieQi = getYearGanZhi(rYear, rMon, rDay, 0, 0)
            ElseIf diffDays * 1 >= 0 And nyMon * 1 >= 10 Then
                yearGzJieQi = nextLiChunGz
            Else
                yearGzJieQi = liChunGz
            End If
        End If

        If TianGanType <> StringTable.GetString(215394) Then
            yueGz = getYueGanZhiStr(nlYearStr, nlMonStr, nlDayStr, 24, 60, TianGanType, BanZiShi)
        End If

        ' Year 0 and negative raw lunar years become positive by negating and adding 1, so 0 gives
        ' 1 and -5 gives 6. Each decimal digit then indexes the ten-entry numChars array, so 2024
        ' gives four characters.
        nlYear = lunMon(ssYear, ssMon, ssDay, True)
        lunYearRaw = nlYear
        If nlYear * 1 <= 0 Then
            nlYear = nlYear * -1 + 1
        End If
        yearLen = Len(nlYear.ToString())
        For i = 1 To yearLen
            digit = Mid(nlYear, i, 1)
            digitChar = numChars(digit)
            yearText = yearText & digitChar
        Next
        ' Which prefix and suffix pair wraps yearText depends on the sign of the input solar year,
        ' not the lunar year.
        If Not CallTable.CheckValue(yearText) Then
            If ssYear * 1 <= 0 Then
                yearText = StringTable.GetString(215416) & yearText & StringTable.GetString(215428)
            Else
                yearText = StringTable.GetString(215436) & yearText & StringTable.GetString(215442)
            End If
        End If

        monName = getLunarMonthName(lunMonth)
        ' For these two raw lunar year values, month 1 gets a fixed prefix on its name.
        If (lunYearRaw = -1045 Or lunYearRaw = 9) And lunMonth = 1 Then
            monName = StringTable.GetString(215450) & monName
        End If

        ' The first part uses yearGzJieQi, with Mod 12 giving the zodiac index, followed by the
        ' lunar month, the lunar day and the year text.
        part1 = gzStr(yearGzJieQi) & StringTable.GetString(215456) & getShengXiao(yearGzJieQi Mod 12) & StringTable.GetString(215462) & monName & StringTable.GetString(215470) & getLunarDayName(lunDayNum) & yearText
        ' The second part uses yearGz and yueGz. The day and hour stem-branches come from the
        ' input date and hour, with the mode and BanZiShi passed through.
        part2 = gzStr(yearGz) & StringTable.GetString(215476) & getShengXiao(yearGz Mod 12) & StringTable.GetString(215482) & StringTable.GetString(215490) & yueGz & StringTable.GetString(215496) & StringTable.GetString(215502) & gzStr(getRiGanZhi(ssYear, ssMon, ssDay, ssHour, TianGanType, isBanZiShi)) & StringTable.GetString(215508) & StringTable.GetString(215514) & gzStr(hGz(ssYear, ssMon, ssDay, ssHour, TianGanType, isBanZiShi)) & StringTable.GetString(215520)
        getNongliFromDate = part1 & StringTable.GetString(215526) & part2
    End Function

End Class
