' Parses a delimited holiday string into a two-dimensional table and sorts it by a computed key.
' The input is split into items with one localized separator, and each item is split into fields
' with another. The fields are then transposed, so row j holds field j of every item. Column 2 is
' read as a date and formatted to digits. A suffix chosen from column 4 is appended, and the
' integer result goes into an extra last column that serves as the sort key.
Partial Public Class clsHoliday
    Inherits clsDatabaseLink

    Public Function getCurrYearHoliday(ByVal holStr)
        Dim str As String
        Dim month_str As String
        Dim day As String
        Dim week As String
        Dim i As Integer
        Dim j As Integer
        Dim holTmpStr() As String
        Dim SolTerm14Array()() As Object
        Dim tjItem(,) As Object
        Dim flag As Boolean

        Dim itemCnt As Integer
        Dim MaxRow As Integer
        Dim MaxCol As Integer

        If Is_Empty_Value(holStr) Then
            getCurrYearHoliday = ""
            Exit Function
        End If

        '去掉多余的","
        str = Right(holStr, 1)
        If str = "," Then
            holStr = Mid(holStr, 1, Len(holStr) - 1)
        End If

        holTmpStr = Split(holStr, gc_lang.GetString(88118), , CompareMethod.Binary)
        ' itemCnt is the last index, one less than the number of items.
        itemCnt = UBound(holTmpStr, 1)
        ReDim SolTerm14Array(itemCnt)

        month_str = Right(holTmpStr(0), 1)
        ' Only the first item's last character is tested, but when it matches, the last character
        ' is cut from every item.
        flag = month_str = gc_lang.GetString(88124)
        If flag Then
            For i = 0 To itemCnt
                holTmpStr(i) = Mid(holTmpStr(i), 1, Len(holTmpStr(i)) - 1)
            Next
        End If

        For i = 0 To itemCnt
            SolTerm14Array(i) = Split(holTmpStr(i), gc_lang.GetString(88130), , CompareMethod.Binary)
        Next

        '首先把字符串解析成矩阵形式
        MaxRow = UBound(SolTerm14Array(0), 1)
        ' Columns run from 0 to itemCnt+1. With five items (itemCnt 4), columns 0–4 hold fields
        ' and column 5 holds the sort key. MaxRow comes from the first item's field count.
        ReDim tjItem(MaxRow, itemCnt + 1)

        For j = 0 To MaxRow
            For i = 0 To itemCnt
                tjItem(j, i) = SolTerm14Array(i)(j)
            Next

            day = CStr(tjItem(j, 2))
            If IsDate(day) Then
                day = Format(CDate(day), gc_lang.GetString(88136))
                week = CStr(tjItem(j, 4))
                flag = Right(week, 6) = gc_lang.GetString(88156)
                If flag Then
                    day = day & gc_lang.GetString(88172)
                Else
                    day = day & gc_lang.GetString(88178)
                End If
                ' Rows whose column 2 is not a date leave the key column empty.
                tjItem(j, itemCnt + 1) = CInt(day)
            End If
        Next

        MaxCol = UBound(tjItem, 2)
        Call Sort_Array_By_Col(tjItem, MaxCol)

        getCurrYearHoliday = tjItem
    End Function
End Class
