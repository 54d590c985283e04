' Turns small integer codes into display text for lunar months, lunar days and other labels. Each
' function assembles its result from text fetched by number through
' StringLookup.HiddenStringTable.GetHiddenText, either a whole entry or characters indexed out of
' an entry. The functions share no state, so they can be called in any order.
Partial Public Class clsHuangLi

    Private Function LunarMonthName(ByVal d) As Object

        Dim h As String

        Dim n, m As Object
        Dim c As Char

        If Not IsNumeric(d) Then
            LunarMonthName = StringLookup.HiddenStringTable.GetHiddenText(112016)
            Exit Function
        End If
        n = Math.Abs(d)
        h = StringLookup.HiddenStringTable.GetHiddenText(112032)
        ' With n = 13, (n - 1) Mod 10 = 2, so c is h(2). Month 13 then becomes the 112068 text
        ' followed by h(2).
        c = h((n - 1) Mod 10)
        m = c    '第一位直接读出1,2...9
        If n > 10 Then
            If n = 11 Then
                m = StringLookup.HiddenStringTable.GetHiddenText(112056)
            ElseIf n = 12 Then
                m = StringLookup.HiddenStringTable.GetHiddenText(112062)
            Else
                m = StringLookup.HiddenStringTable.GetHiddenText(112068) & c
            End If
        End If
        ' This check comes after the n > 10 branch and overrides the character chosen for month 1.
        If n = 1 Then
            m = StringLookup.HiddenStringTable.GetHiddenText(112074)
        End If
        ' The sign of the original d, not of n, decides whether the 112080 prefix is added.
        If d < 0 Then
            m = StringLookup.HiddenStringTable.GetHiddenText(112080) & m
        End If
        LunarMonthName = m
    End Function
    Private Function LunarDayName(ByVal d) As Object

        Dim h, m As String

        h = StringLookup.HiddenStringTable.GetHiddenText(112086)
        ' The tens digit indexes from position 10 of h, and the units digit from position 0. For d
        ' = 23 the result is h(12) & h(3).
        m = h(Math.Floor(d / 10) + 10) & h((d Mod 10))
        If d = 10 Then
            m = StringLookup.HiddenStringTable.GetHiddenText(112132)
        End If
        LunarDayName = m
    End Function
    Private Function PairText(ByVal d)
        ' The result is a two-character slice at offset 2d - 2. For d = 3 that is characters 4 and
        ' 5.
        PairText = StringLookup.HiddenStringTable.GetHiddenText(112140).Substring((2 * d) - 2, 2)
    End Function
    Private Function SignText(ByVal d)
        If d = -1 Then
            ' When d is -1, the message box appears before the text is returned.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(112240))
            SignText = StringLookup.HiddenStringTable.GetHiddenText(112320)
        ElseIf d = 1 Then
            SignText = StringLookup.HiddenStringTable.GetHiddenText(112330)
        Else
            SignText = StringLookup.HiddenStringTable.GetHiddenText(112340)
        End If
    End Function


    Private Function YuanRenText(ByVal d, ByVal e)
        Dim yuanren = ""
        ' Multiplying by 1 makes d compare as a number.
        If d * 1 = 1 Then
            yuanren = StringLookup.HiddenStringTable.GetHiddenText(112350) & DayFractionToTime(e) & StringLookup.HiddenStringTable.GetHiddenText(112360)
        ElseIf (d = 15 Or d = 16) And e * 1 > 0 Then
            yuanren = StringLookup.HiddenStringTable.GetHiddenText(112366) & DayFractionToTime(e) & StringLookup.HiddenStringTable.GetHiddenText(112376)
        End If
        YuanRenText = yuanren
    End Function
    Private Function KindText(ByVal d)
        Dim h As String
        h = ""
        ' Codes other than 1, 2 and 3 return an empty string.
        If d = 1 Then
            h = StringLookup.HiddenStringTable.GetHiddenText(112382)
        End If
        If d = 2 Then
            h = StringLookup.HiddenStringTable.GetHiddenText(112390)
        End If
        If d = 3 Then
            h = StringLookup.HiddenStringTable.GetHiddenText(112400)
        End If
        KindText = h
    End Function
End Class
