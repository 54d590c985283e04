' Converts a lunar year, month and day, with a leap-month flag, into a solar date string in g's
' format, optionally followed by the text from getNongliFromDate. It starts from the solar date of
' that lunar new year, steps forward whole lunar months by the lengths calcLunMon gives, then adds
' the day offset. The result is converted back with lunMon and lunDate and kept only on a match.
' An out-of-range year, a missing new-year date or any mismatch returns an empty string.
Partial Public Class clsHuangLi
    Private MinYear As Object
    Private MaxYear As Object

    Public Function ConvertToGongli(ByVal nY, ByVal nM, ByVal nD, ByVal rY, ByVal gzType, Optional ByVal OnlyGongLi = False)
        Dim ld, lM, solarNY, runMon, t, y, gDate, nextRunMon, lls, i
        Dim rtnValue As String
        Dim sY, sM, sD As String
        Dim tY, tM, tDay As String
        Dim fc1, fc2, fc3 As String
        Dim tz1(), tz2() As String

        rtnValue = ""
        ' y is the zero-based day offset and t the number of whole months to skip; for the third
        ' day of the fifth month, y = 2 and t = 4 before leap adjustments.
        y = nD - 1
        t = nM - 1
        If nY * 1 > MaxYear Or nY * 1 < MinYear Then
            ConvertToGongli = rtnValue
            Exit Function
        End If

        solarNY = g.getSolarDateNewNongLiYear(nY)
        If IsNothing(solarNY) Then
            ConvertToGongli = rtnValue
            Exit Function
        End If
        tz1 = Split(solarNY, g.spstr)
        sY = tz1(0)
        sM = tz1(1)
        sD = tz1(2)
        ' If the first character is empty, the fields are read one position later and the year is
        ' negated.
        fc1 = Mid(solarNY, 1, 1)
        If fc1 = "" Then
            sY = tz1(1) * -1
            sM = tz1(2)
            sD = tz1(3)
        End If

        '闰月
        If sM * 1 > 10 Then
            ' When the new year's solar month is above 10, leap data is read one year later.
            runMon = leapMon(nY + 1)
            ' A leap month earlier than nM adds one month to skip; with leap month 2 and nM = 3, t
            ' goes from 2 to 3.
            If runMon * 1 < nM * 1 And runMon * 1 > 0 Then
                t = t + 1
            End If
            ' A leap request is accepted only if the leap month equals nM or the next year's is
            ' 12; it skips one more month, otherwise the result is empty.
            If rY = True Then '闰月在后
                nextRunMon = leapMon(nY + 2)
                If runMon * 1 = nM Or nextRunMon * 1 = 12 Then
                    t = t + 1
                Else
                    ConvertToGongli = rtnValue
                    Exit Function
                End If
            End If
        Else
            runMon = leapMon(nY)
            If runMon * 1 < nM * 1 And runMon * 1 > 0 Then
                t = t + 1
            End If
            If rY = True Then '闰月在后
                nextRunMon = leapMon(nY + 1)
                If runMon * 1 = nM Or nextRunMon * 1 = 12 Then
                    t = t + 1
                Else
                    ConvertToGongli = rtnValue
                    Exit Function
                End If
            End If
        End If

        '设置农历月份
        lls = calcLunMon(sY, sM, sD, False)
        gDate = solarNY
        ' Each pass adds the current month's length, then recomputes the length for the month
        ' reached.
        For i = 1 To t
            gDate = addDate(gDate, lls)
            tz2 = Split(gDate, g.spstr)
            fc2 = Mid(gDate, 1, 1)
            tY = tz2(0)
            tM = tz2(1)
            tDay = tz2(2)
            If fc2 = "" Then
                tY = tz2(1) * -1
                tM = tz2(2)
                tDay = tz2(3)
            End If
            lls = calcLunMon(tY, tM, tDay, False)
        Next

        ' In 1582, dates from the nineteenth of the ninth month gain 10 extra days, and later
        ' months gain 9.
        If nY = 1582 Then
            If nM = 9 And nD * 1 >= 19 Then
                y = y + 10
            ElseIf nM * 1 > 9 Then
                y = y + 9
            End If
        End If

        gDate = addDate(gDate, y)
        tz1 = Split(gDate, g.spstr)
        fc3 = Mid(gDate, 1, 1)
        sY = tz1(0)
        sM = tz1(1)
        sD = tz1(2)
        If fc3 = "" Then
            sY = tz1(1) * -1
            sM = tz1(2)
            sD = tz1(3)
        End If

        lM = lunMon(sY, sM, sD, False)
        ld = Int(lunDate(sY, sM, sD))
        ' lunMon reports a leap month as negative, so a leap request matches when lM equals -nM.
        If (lM * 1 = nM * 1 And ld * 1 = nD * 1) Or (rY = True And lM * 1 = nM * -1 And ld * 1 = nD * 1) Then
            rtnValue = gDate
            If OnlyGongLi = False Then
                rtnValue = rtnValue & ("" & getNongliFromDate(gDate & "", 0, gzType, False))
            End If
        End If

        ConvertToGongli = rtnValue

    End Function

End Class
