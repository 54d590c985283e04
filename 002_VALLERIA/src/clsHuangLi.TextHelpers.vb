' Converts numeric calendar values into Chinese display text: day officers, month-start phrases,
' clock times, zodiac signs, stem-branch pairs, zodiac animals and festival labels. Each helper
' indexes a fixed character string or formats numbers, and GetFestivalText scans a table keyed by
' month and day.
Partial Public Class clsHuangLi
    Private Function JianChuChar(ByVal d)
        JianChuChar = "毕业执成危收开建除满平定执破".Chars(d Mod 7)
    End Function
    Private Function MonthStartText(ByVal d)
        Dim t
        If d <= 0 Then
            ' For d of zero or below the count moves into the previous year's twelfth month, e.g.
            ' d=0 gives 1 and d=-2 gives 3.
            t = "从上一年十二月" & -d + 1 & "开始算"
        Else
            t = "从正月" & d & "开始算"
        End If
        MonthStartText = t
    End Function
    Private Function DayFractionToTime(ByVal d)
        Dim v, r, s
        ' Hours and minutes are floored from the day fraction, e.g. 0.5625 gives 13.5 hours, so
        ' r=13 and s=30, giving "13:30".
        r = Math.Floor(d * 24)
        s = Math.Floor((d * 24 - r) * 60)
        ' Minutes below ten are zero-padded so the result always shows two minute digits.
        If s < 10 Then
            s = "0" & s
        End If
        v = r & ":" & s
        DayFractionToTime = v
    End Function
    Public Function szodStr(ByVal v)
        ' Each sign name is two characters, so v from 0 to 11 selects the name starting at offset
        ' 2*v.
        szodStr = "摩羯水瓶双鱼白羊金牛双子巨蟹狮子处女天秤天蝎射手".Substring(2 * v, 2) & "座"
    End Function
    Public Function gzStr(ByVal v)
        ' The stem repeats every 10 and the branch every 12, so v from 0 to 59 covers each pairing
        ' once, e.g. v=12 gives stem 2 with branch 0.
        gzStr = "甲乙丙丁戊己庚辛壬癸".Chars(v Mod 10) & "子丑寅卯辰巳午未申酉戌亥".Chars(v Mod 12)
    End Function
    Private Function ShengXiaoChar(ByVal d)
        ShengXiaoChar = "鼠牛虎兔龙蛇马羊猴鸡狗猪".Chars(d)
    End Function

    Private Function GetFestivalText(d, e, h)
        Dim m() As String = {"", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", ""}
        Dim o As String
        Dim s
        Dim t As Integer
        o = ""
        For t = 0 To UBound(m, 1)
            ' An entry matches when its first four characters equal 100*e+h, e.g. e=3 and h=8
            ' match 308.
            If CDbl(m(t).Substring(0, 4)) = 100 * e + h Then
                If InStr(m(t), "") > 0 Then
                    s = Mid(m(t), InStr(m(t), "") + 1, InStr(m(t), "") - InStr(m(t), "") - 1)
                    If d * 1 >= s * 1 Then
                        o &= Mid(m(t), 5, InStr(m(t), "") - 5) & "" & d - s & ""
                        o &= ""
                    End If
                Else
                    o &= m(t).Substring(4, Len(m(t)) - 4)
                    o &= ""
                End If
            End If
        Next
        If Not String.IsNullOrEmpty(o) Then
            ' Drops the final character appended after the last matched entry.
            o = Mid(o, 1, Len(o) - 1)
        End If
        GetFestivalText = o
    End Function
End Class
