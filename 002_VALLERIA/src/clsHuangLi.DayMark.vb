' Looks up a day index in almanacTable, lets fixed day numbers replace the looked-up entry, and
' converts the entry text into an integer mark of -1, 0, 1 or 2.
Partial Public Class clsHuangLi
    Private almanacTable As Object

    Private Function GetDayMark(ByVal d As Object) As Object
        Dim result As Object
        Dim entry As String, mark As String

        mark = ""
        entry = ""

        If d * 1 >= 0 And d * 1 < Len(almanacTable) Then
            entry = almanacTable(d)
        End If

        ' These listed days take their value from here, whatever the table holds for them.
        If (d = 7993 Or d = 14034 Or d = 14688 Or d = 15654) Then
            entry = "0"
        End If

        If (d = 13278 Or d = 14070 Or d = 14553) Then
            entry = "2"
        End If

        If (entry = "0" Or entry = "2") Then
            mark = entry
        End If

        If (entry = "测定") Then
            mark = "1"
        End If

        If (entry = "无") Then
            mark = "-1"
        End If

        ' An index outside the table leaves entry empty, so it yields 0.
        If (entry = "" Or entry = "不相关") Then
            mark = "0"
        End If

        result = CInt(mark)
        Return result
    End Function

End Class
