''' <summary>
''' The names the pieces of clsHuangLi call for routines that the class holds under another name;
''' each hands on to that routine.
''' </summary>
Partial Public Class clsHuangLi

    '------- 日数、儒略日 -------
    Private Function getDayNum(ByVal y, ByVal m, ByVal d)
        ' Forwards to GetTotalDays, the same day count that GetDayCycleIndex and
        ' SolarTermDayOfYear build on.
        Return GetTotalDays(y, m, d)
    End Function

    '------- 取模、小数部分 -------
    Private Function posMod(ByVal d, ByVal e)
        Return RealMod(d, e)
    End Function

    Private Function modValue(ByVal d, ByVal e)
        ' lSolarTerm calls this to fold its term indexes back into 1 to 24.
        Return RealMod(d, e)
    End Function

    Private Function getModulo(ByVal d, ByVal e)
        Return RealMod(d, e)
    End Function

    Private Function ModPositive(ByVal d, ByVal e)
        Return RealMod(d, e)
    End Function

    Private Function Remainder(ByVal d, ByVal e)
        Return RealMod(d, e)
    End Function

    Private Function FractionPart(ByVal d)
        Return FracPart(d)
    End Function

    Private Function GetDayFraction(ByVal d)
        Return FracPart(d)
    End Function

    Private Function getTimeFraction(ByVal d)
        Return FracPart(d)
    End Function

    Private Function getTimeOfDay(ByVal d)
        ' lSolarTerm takes the fractional part of a term's day number as its time of day and hands
        ' it to formatTime.
        Return FracPart(d)
    End Function

    '------- 天干、地支序号 -------
    Private Function GetYearValue(ByVal d)
        Return Mod10(d)
    End Function

    '------- 节气 -------
    Private Function GetJieQi(ByVal y, ByVal jq, ByVal fix)
        Return SolarTermDayOfYear(y, jq, fix)
    End Function

    Private Function getJieQiTime(ByVal y, ByVal jq, ByVal fix)
        ' lSolarTerm passes fix = 1, so the periodic corrections are included, and it floors the
        ' result before turning it into a month and day.
        Return SolarTermDayOfYear(y, jq, fix)
    End Function

    Private Function getTermDayOfYear(ByVal y, ByVal jq, ByVal fix)
        Return SolarTermDayOfYear(y, jq, fix)
    End Function

    Private Function TermDays(ByVal y, ByVal jq, ByVal fix)
        Return SolarTermDayOfYear(y, jq, fix)
    End Function

    Private Function calcDayNum(ByVal y, ByVal jq, ByVal fix)
        Return SolarTermDayOfYear(y, jq, fix)
    End Function

    Private Function yearOffset(ByVal d, ByVal e)
        Return calcDateValue(d, e)
    End Function

    Private Function getJieQiName(ByVal d)
        ' Callers pass a term number from 1 to 24. lSolarTerm folds its index into that range
        ' before calling, and ShuJiuText calls PairText directly for 1 to 24.
        Return PairText(d)
    End Function

    Private Function getTermName(ByVal d)
        Return PairText(d)
    End Function

    Private Function TermName(ByVal d)
        Return PairText(d)
    End Function

    '''<summary>
    ''' The number (1 to 24, 小寒 = 1) of the last solar term on or before the date; 0 before 小寒.
    '''</summary>
    Private Function jqIndex(ByVal y, ByVal m, ByVal d)
        Dim k
        ' Scanning from 24 downward makes the first hit the latest term already reached. For a
        ' date past term 3's floored day but before term 4's, every check from 24 to 4 fails and 3
        ' is returned. This relies on SolarTermDayOfYear growing with k, as its 15.218427 * jq
        ' term does. D0 is recomputed on each pass, though it does not change inside the loop.
        For k = 24 To 1 Step -1
            If D0(y, m, d) >= Math.Floor(SolarTermDayOfYear(y, k, 1)) Then
                Return k
            End If
        Next
        Return 0
    End Function

    '------- 月日 -------
    Private Function GetMonthDay(ByVal yr, ByVal dayNum)
        ' VB names ignore case, so lSolarTerm's calls to getMonthDay resolve here.
        Return DayToMonthDay(yr, dayNum)
    End Function

    Private Function getMonthDayByDayOfYear(ByVal yr, ByVal dayNum)
        Return DayToMonthDay(yr, dayNum)
    End Function

    Private Function dayNumToMonDay(ByVal yr, ByVal dayNum)
        Return DayToMonthDay(yr, dayNum)
    End Function

    Private Function formatTime(ByVal d)
        Return DayFractionToTime(d)
    End Function

    '------- 农历日、月 -------
    Private Function getDayInfo(ByVal y, ByVal m, ByVal d, Optional ByVal dayx = 1)
        ' dayx defaults to 1, the same value NongCalendarInfo passes explicitly through
        ' lunDayInfo.
        Return CalcLunarDate(y, m, d, dayx)
    End Function

    Private Function lunDayInfo(ByVal y, ByVal m, ByVal d, Optional ByVal dayx = 1)
        Return CalcLunarDate(y, m, d, dayx)
    End Function

    Private Function getDateInfo(ByVal y, ByVal m, ByVal d, Optional ByVal dayx = 1)
        Return CalcLunarDate(y, m, d, dayx)
    End Function

    Private Function dayCount(ByVal y, ByVal m, ByVal d, Optional ByVal dayx = 1)
        Return CalcLunarDate(y, m, d, dayx)
    End Function

    Private Function getLunarMonthName(ByVal d)
        Return LunarMonthName(d)
    End Function

    Private Function getLunMonName(ByVal d)
        ' getAllNongLiInMonth calls this and getLunDayName once for each day of the month to build
        ' its list.
        Return LunarMonthName(d)
    End Function

    Private Function getLunarDayName(ByVal d)
        Return LunarDayName(d)
    End Function

    Private Function getLunDayName(ByVal d)
        Return LunarDayName(d)
    End Function

    Private Function getShengXiao(ByVal d)
        Return ShengXiaoChar(d)
    End Function

    '------- 年、月、日干支 -------
    Private Function getYearGanZhi(ByVal y, ByVal m, ByVal d, ByVal h, ByVal mi)
        Return GetLiChunYearCycleIndex(y, m, d, h, mi)
    End Function

    Private Function GetLunarYear(ByVal y, ByVal m, ByVal d, ByVal h)
        Return GetYearCycleIndex(y, m, d, h)
    End Function

    Private Function getYueGanZhi(ByVal y, ByVal m, ByVal d, ByVal h, ByVal mi, ByVal sType, ByVal bFlag)
        Return GetGanZhiNienYueRi(y, m, d, h, mi, sType, bFlag)
    End Function

    Private Function getYueGanZhiStr(ByVal y, ByVal m, ByVal d, ByVal h, ByVal mi, ByVal s, ByVal mode)
        Return MonthGanZhiText(y, m, d, h, mi, s, mode)
    End Function

    ''' <summary>
    ''' The defaults match GetDayCycleIndex's own, so leaving them out gives the same index as
    ''' calling it directly.
    ''' </summary>
    Private Function getRiGanZhi(ByVal y, ByVal m, ByVal d, ByVal h, Optional ByVal TianGanType = "节气交接日(八字)", Optional ByVal BanZiShi = False)
        Return GetDayCycleIndex(y, m, d, h, TianGanType, BanZiShi)
    End Function

    '------- 节日 -------
    '''<summary>
    ''' The record NongCalendarInfo returns; the routine that built it is not in the sources, so the
    ''' callers get "" (no information), as for a year out of range.
    '''</summary>
    Private Function BuildNongCalendarInfo(ByVal y, ByVal m, ByVal d, ByVal h, ByVal mm1, ByVal lunM, ByVal lunInfo, ByVal TianGanType, ByVal BanZiShi)
        ' Every argument is ignored, so NongCalendarInfo returns an empty string on each path.
        ' That matches its result for a non-numeric or out-of-range year.
        Return ""
    End Function

    '------- 本类自身 -------
    Private ReadOnly Property g As clsHuangLi
        Get
            ' Both properties return this same instance, so calls made through g or gCalendar
            ' share all of its fields, such as the day-correction tables.
            Return Me
        End Get
    End Property

    Private ReadOnly Property gCalendar As clsHuangLi
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' The separator ConvertToGongli splits dates with; nothing in the sources sets it.
    ''' </summary>
    Private spstr As String

    ''' <summary>
    ''' The leap months of the years before -1187 (leapMon); nothing in the sources fills it.
    ''' </summary>
    Private EarlyLeapMonths As Object

    Private Class CallTable
        Public Shared Function CheckValue(ByVal Value As Object) As Boolean
            ' Being Shared, this can reach no instance member; it only forwards its argument to
            ' IsEmptyValue.
            Return IsEmptyValue(Value)
        End Function
    End Class

End Class
