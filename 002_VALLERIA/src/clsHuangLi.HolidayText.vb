' Looks up the holiday text for a given date by scanning a table of entries, each keyed by a
' four-digit month-day prefix. Entries whose key matches the date add their text to the result in
' table order. Entries marked with "@" are anniversary-style: they are included only from their
' start year onward, and the years elapsed since then are appended to them.
Partial Public Class clsHuangLi

    Private Function GetHolidayText(ByVal year As Object, ByVal month As Object, ByVal day As Object) As Object
        Dim lines() As String
        Dim result As Object
        Dim text As String
        Dim startYear As Object
        Dim i As Integer
        Dim items(71) As String

        items(0) = ""
        items(1) = ""
        items(2) = ""
        items(3) = ""
        items(4) = ""
        items(5) = ""
        items(6) = ""
        items(7) = ""
        items(8) = ""
        items(9) = ""
        items(10) = ""
        items(11) = ""
        items(12) = ""
        items(13) = ""
        items(14) = ""
        items(15) = ""
        items(16) = ""
        items(17) = ""
        items(18) = ""
        items(19) = ""
        items(20) = ""
        items(21) = ""
        items(22) = ""
        items(23) = ""
        items(24) = ""
        items(25) = ""
        items(26) = ""
        items(27) = ""
        items(28) = ""
        items(29) = ""
        items(30) = ""
        items(31) = ""
        items(32) = ""
        items(33) = ""
        items(34) = ""
        items(35) = ""
        items(36) = ""
        items(37) = ""
        items(38) = ""
        items(39) = ""
        items(40) = ""
        items(41) = ""
        items(42) = ""
        items(43) = ""
        items(44) = ""
        items(45) = ""
        items(46) = ""
        items(47) = ""
        items(48) = ""
        items(49) = ""
        items(50) = ""
        items(51) = ""
        items(52) = ""
        items(53) = ""
        items(54) = ""
        items(55) = ""
        items(56) = ""
        items(57) = ""
        items(58) = ""
        items(59) = ""
        items(60) = ""
        items(61) = ""
        items(62) = ""
        items(63) = ""
        items(64) = ""
        items(65) = ""
        items(66) = ""
        items(67) = ""
        items(68) = ""
        items(69) = ""
        items(70) = ""
        items(71) = ""

        ' lines refers to the table array, and the loop reads it by index, so matched texts come
        ' out in table order.
        lines = items
        text = ""

        ' A non-numeric month returns an empty string before any entry is parsed.
        If Not IsNumeric(month) Then
            result = ""
            Return result
        End If

        For i = 0 To UBound(lines, 1)
            ' The first four characters are read as a number and compared with 100*month+day, so 8
            ' March gives 308 and matches a key reading 0308.
            If CDbl(lines(i).Substring(0, 4)) = 100 * month + day Then
                If InStr(lines(i), "@") > 0 Then
                    startYear = Mid(lines(i), InStr(lines(i), "") + 1, InStr(lines(i), "") - InStr(lines(i), "") - 1)
                    ' Multiplying by 1 makes the Object values compare as numbers, not strings. An
                    ' entry dated before its start year is skipped.
                    If year * 1 >= startYear * 1 Then
                        ' Appends the entry text from position 5 up to the "/", plus the elapsed
                        ' years. For example, year 2020 with start year 1949 appends 71.
                        text = text & (Mid(lines(i), 5, InStr(lines(i), "/") - 5) & "" & (year - startYear) & "")
                        text += ""
                    End If
                Else
                    ' Plain entries contribute everything after the four-character key.
                    text += lines(i).Substring(4, Len(lines(i)) - 4)
                    text += ""
                End If
            End If
        Next

        ' Runs only when something was gathered, since a length of Len minus 1 on empty text would
        ' be negative.
        If Not String.IsNullOrEmpty(text) Then
            text = Mid(text, 1, Len(text) - 1)
        End If

        result = text
        Return result
    End Function

End Class
