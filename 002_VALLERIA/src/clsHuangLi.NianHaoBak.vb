' Builds a year label for the year y from three tables of era entries. Each entry holds a
' four-character start year followed by a name. Each table is scanned in order, and every entry
' whose start is at or before y overwrites that table's label with the name plus the count of
' years since the start. So the last matching entry in a table wins. The three per-table labels
' are then joined. The second and third are added only when they are non-empty, and no state
' outside the method is read or written.
Partial Public Class clsHuangLi


    ''' <summary>
    ''' y is untyped, so the subtraction and comparisons below are late-bound; the result is the
    ''' joined label of up to three tables.
    ''' </summary>
    Function nianHao_bak(ByVal y)
        Dim nianhao1() As String, nianhao2() As String, nianhao3() As String
        Dim nian As String
        Dim nianshu As Object
        Dim hao1 As String, hao2 As String, hao3 As String
        Dim i As Integer, j As Integer, k As Integer
        Dim kaishi1 As Object, kaishi2 As Object, kaishi3 As Object
        Dim ming2 As Object, ming3 As Object

        ' Later matches overwrite earlier ones, so entries are expected in ascending start-year
        ' order; the final match is then the latest era begun by y.
        nianhao1 = {"", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", ""}
        nianhao2 = {"", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    ""}
        nianhao3 = {"", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", ""}
        hao1 = ""
        hao2 = ""
        hao3 = ""

        For i = 0 To UBound(nianhao1)
            If Len(nianhao1(i)) >= 4 Then
                ' The first four characters are read as the start year; an entry shorter than four
                ' characters is parsed whole.
                kaishi1 = CDbl(nianhao1(i).Substring(0, 4))
            Else
                kaishi1 = CDbl(nianhao1(i).Substring(0, Len(nianhao1(i))))
            End If
            ' Worked example: a start of 1100 with y = 1105 gives 1105 - 1100 + 1 = 6, so an era's
            ' first year counts as 1; a y before the start gives zero or less and the entry is
            ' skipped.
            nianshu = y - kaishi1 + 1
            If nianshu > 0 Then
                If Len(nianhao1(i)) >= 4 Then
                    ' The name is everything after the four-character prefix, followed by the year
                    ' count.
                    hao1 = nianhao1(i).Substring(4, Len(nianhao1(i)) - 4) & nianshu & ""
                Else
                    hao1 = ""
                End If
            End If
            ' For y from 1111 to 1114, this check clears hao1 on every pass, so the first table
            ' contributes nothing for those years.
            If y >= 1111 And y < 1115 Then
                hao1 = ""
            End If
        Next

        For j = 0 To UBound(nianhao2)
            If Len(nianhao2(j)) >= 4 Then
                kaishi2 = CDbl(nianhao2(j).Substring(0, 4))
            Else
                kaishi2 = CDbl(nianhao2(j).Substring(0, Len(nianhao2(j))))
            End If
            nianshu = y - kaishi2 + 1
            If nianshu > 0 Then
                If Len(nianhao2(j)) >= 4 Then
                    ' Unlike the first table, a matching entry with an empty name clears hao2
                    ' instead of leaving a bare number.
                    ming2 = nianhao2(j).Substring(4, Len(nianhao2(j)) - 4)
                Else
                    ming2 = ""
                End If
                If ming2 <> "" Then
                    hao2 = ming2 & nianshu & ""
                Else
                    hao2 = ""
                End If
            End If
        Next

        ' The third table follows the same rule as the second.
        For k = 0 To UBound(nianhao3)
            If Len(nianhao3(k)) >= 4 Then
                kaishi3 = CDbl(nianhao3(k).Substring(0, 4))
            Else
                kaishi3 = CDbl(nianhao3(k).Substring(0, Len(nianhao3(k))))
            End If
            nianshu = y - kaishi3 + 1
            If nianshu > 0 Then
                If Len(nianhao3(k)) >= 4 Then
                    ming3 = nianhao3(k).Substring(4, Len(nianhao3(k)) - 4)
                Else
                    ming3 = ""
                End If
                If ming3 <> "" Then
                    hao3 = ming3 & nianshu & ""
                Else
                    hao3 = ""
                End If
            End If
        Next

        ' The first table's label is the base; when it is empty, the result is only whichever of
        ' the other two labels are set.
        nian = hao1
        If Not String.IsNullOrEmpty(hao2) Then
            nian = nian & "" & hao2
        End If
        If Not String.IsNullOrEmpty(hao3) Then
            nian = nian & "" & hao3
        End If
        If String.IsNullOrEmpty(nian) Then
            nian = ""
        End If
        Return nian
    End Function


End Class
