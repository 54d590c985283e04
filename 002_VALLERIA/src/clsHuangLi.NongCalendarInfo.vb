Partial Public Class clsHuangLi

    Private Pic_YearMin As Object
    Private Pic_YearMax As Object


    ''' <summary>
    ''' 获取日期对应农历日期
    ''' </summary>
    ''' <param name="y"></param>
    ''' <param name="m"></param>
    ''' <param name="d"></param>
    ''' <param name="TianGanType">节气交接日(八字)
    '''     年分界：立春
    '''     月分界：节气
    '''     时分界：早子时</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NongCalendarInfo(ByVal y, ByVal m, ByVal d, ByVal h, ByVal mm1, _
                                     Optional ByVal TianGanType = "节气交接日(八字)", Optional ByVal BanZiShi = False)
        ' The year's numeric form and range are checked first. Multiplying y by 1 turns a text year into a number, so
        ' the comparison with the bounds is numeric rather than textual.
        If Not IsNumeric(y) OrElse (y * 1 > Pic_YearMax Or y * 1 < Pic_YearMin) Then
            NongCalendarInfo = ""
        Else
            ' Only the numeric form of year, month and day is checked here, not their ranges.
            If Not IsNumeric(y) Or Not IsNumeric(m) Or Not IsNumeric(d) Then
                NongCalendarInfo = ""
            Else
                Dim b_Day, s_Hm, InLieTemp

                InLieTemp = lunMon(y, m, d, False)

                s_Hm = lunDayInfo(y, m, d, 1)

                '获取公农历 转换 信息
                b_Day = lunDate(y, m, d)

                ' TianGanType and BanZiShi are passed on unchanged.
                NongCalendarInfo = BuildNongCalendarInfo(y, m, d, h, mm1, InLieTemp, s_Hm, TianGanType, BanZiShi)
            End If
        End If
    End Function

End Class
