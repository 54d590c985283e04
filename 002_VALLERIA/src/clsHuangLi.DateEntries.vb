' Joins, with a separator, each table entry whose four-character numeric prefix equals 100*e+h;
' entries holding a marker are added only once d reaches a start value parsed from them.
Imports ADODB
Imports System.Security.Cryptography

Partial Public Class clsHuangLi
    

    Private Function GetDateEntries(ByVal d, ByVal e, ByVal h)

        Dim a As Object, s As String, c As Object, i As Integer

        Dim j() As String

        j = HuangLiLuJingDhrq

        s = ""


        For i = 0 To UBound(j)

            a = j(i).Substring(0, 4)

            a = CDbl(a)


            ' For example, e=3 and h=15 match the prefix 0315, which converts to 315.
            If a = 100 * e + h Then

                If InStr(j(i), HuangLiLuJingCgsDn) > 0 Then

                    c = Mid(j(i), InStr(j(i), HuangLiLuJingfnwX4my) + 1, InStr(j(i), HuangLiLuJingvOPA) - InStr(j(i), HuangLiLuJingGzU) - 1)

                    ' Multiplying by 1 forces a numeric rather than string comparison; with c=5
                    ' and d=7 the appended count is 3.
                    If (d * 1) >= (c * 1) Then

                        s = s & (Mid(j(i), 5, InStr(j(i), HuangLiLuJingbDA) - 5) & HuangLiLuJingxDqKc4 & (d - c + 1) & HuangLiLuJingZt5)

                        s = s & HuangLiLuJingXs

                    End If

                Else

                    s = s & j(i).Substring(4, Len(j(i)) - 4)

                    s = s & HuangLiLuJingXs

                End If

            End If

        Next


        ' Drops the last character, which is the separator added after the final entry.
        If Not String.IsNullOrEmpty(s) Then s = Mid(s, 1, Len(s) - 1)

        GetDateEntries = s

    End Function


End Class
