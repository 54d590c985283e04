' Measures the span between two dates as whole years, leftover months and leftover days, in the
' manner of a spreadsheet DATEDIF. One function returns a single count chosen by an interval code;
' the other formats the span as an age string. Both put the earlier date first, count full years
' by anniversary, then step months and days forward from that anniversary with DateSerial.
Imports System.Math
Partial Public Class clsHuangLi


    '计算日期之间的间隔

    Function copyDatedif(ByVal date1 As Date, ByVal date2 As Date, ByVal interval As String) As Long

        Dim totDate As Long
        Dim addDay As Integer
        Dim fromDate As Date, toDate As Date
        Dim addMonth As Integer, i As Integer
        Dim tmpDate As Date, cmpDate As Date
        Dim addYear As Integer
        Dim strInterval As String

        '如果开始时间大于结束时间 则交换两者
        '以保证开始时间总是小于结束时间
        If date1 > date2 Then
            fromDate = date2
            toDate = date1
        Else
            fromDate = date1
            toDate = date2
        End If

        If LCase(interval) = "w" Then
            toDate = DateAdd(DateInterval.Month, 1, date2)
        End If

        '计算相差年份
        i = Year(toDate) - Year(fromDate)
        ' The plain year difference is one too many when this year's anniversary falls after
        ' toDate, so it is reduced by one.
        If DateSerial(Year(fromDate) + i, Month(fromDate), DateAndTime.Day(fromDate)) > toDate Then
            i -= 1
        End If
        addYear = i

        '计算相差月份
        For i = 0 To 12
            ' This tries 0, 1, 2 and so on months past the anniversary and stops one before the
            ' first date beyond toDate. For example, from 2020-03-15 to 2023-05-10, addYear is 3,
            ' the offset 2 gives 2023-05-15, which is too late, so addMonth is 1.
            tmpDate = DateSerial(Year(fromDate) + addYear, Month(fromDate) + i, DateAndTime.Day(fromDate))
            cmpDate = DateSerial(Year(toDate), Month(toDate), DateAndTime.Day(toDate))
            If tmpDate > cmpDate Then
                i -= 1
                Exit For
            End If
        Next
        addMonth = i

        '计算相差天数
        For i = 0 To 31
            ' DateSerial rolls an overflowing day into the next month. Continuing the example,
            ' 2023-04-15 plus 25 days is 2023-05-10, while plus 26 is too late, so addDay is 25.
            tmpDate = DateSerial(Year(fromDate) + addYear, Month(fromDate) + addMonth, DateAndTime.Day(fromDate) + i)
            cmpDate = DateSerial(Year(toDate), Month(toDate), DateAndTime.Day(toDate))
            If tmpDate > cmpDate Then
                i -= 1
                Exit For
            End If
        Next
        addDay = i

        '以输入参数值结尾的不同区间类型 计算不同的值
        strInterval = LCase(interval)
        ' Using the example, "y" gives 3, "m" gives 37 and "md" gives 25, while "d" counts the
        ' total days directly. Any code without a case here returns 0.
        Select Case strInterval
            Case "y", "dy"
                totDate = addYear
            Case "m"
                totDate = 12 * addYear + addMonth
            Case "d"
                totDate = DateDiff(DateInterval.Day, fromDate, toDate)
            Case "dm"
                totDate = addMonth
            Case "md"
                totDate = addDay
        End Select

        Return totDate

    End Function

    ''' <summary>
    ''' The span is computed in the same way as copyDatedif. It is returned as text built from the
    ''' non-zero parts, with txtYear as the year unit.
    ''' </summary>
    Function ageDatedif(ByVal date1 As Date, ByVal date2 As Date, Optional ByVal txtYear As String = "岁") As String

        Dim ageDay As Integer
        Dim fromDate As Date, toDate As Date
        Dim ageMonth As Integer, i As Integer
        Dim tmpDate As Date, cmpDate As Date
        Dim ageTot As String
        Dim ageYear As Integer

        ageTot = ""

        '如果开始时间大于结束时间 则交换两者
        '以保证开始时间总是小于结束时间
        If (date1 > date2) Then
            fromDate = date2
            toDate = date1
        Else
            fromDate = date1
            toDate = date2
        End If

        '计算相差年份
        i = Year(toDate) - Year(fromDate)
        If DateSerial(Year(fromDate) + i, Month(fromDate), DateAndTime.Day(fromDate)) > toDate Then
            i -= 1
        End If
        ageYear = i

        '计算相差月份
        For i = 0 To 12
            tmpDate = DateSerial(Year(fromDate) + ageYear, Month(fromDate) + i, DateAndTime.Day(fromDate))
            cmpDate = DateSerial(Year(toDate), Month(toDate), DateAndTime.Day(toDate))
            If tmpDate > cmpDate Then
                i -= 1
                Exit For
            End If
        Next
        ageMonth = i

        '计算相差天数
        For i = 0 To 31
            tmpDate = DateSerial(Year(fromDate) + ageYear, Month(fromDate) + ageMonth, DateAndTime.Day(fromDate) + i)
            cmpDate = DateSerial(Year(toDate), Month(toDate), DateAndTime.Day(toDate))
            If tmpDate > cmpDate Then
                i -= 1
                Exit For
            End If
        Next
        ageDay = i

        If (ageYear > 0) Then
            ageTot = ageTot & ageYear & txtYear
        End If

        If (ageMonth > 0) Then
            ageTot = ageTot & ageMonth & "月"
        End If

        If (ageDay > 0) Then
            ageTot = ageTot & ageDay & "日"
        End If

        ' If every part is zero, the result is "0日" rather than an empty string. If the dates were
        ' passed in reverse order, a minus sign is put in front.
        If (ageYear = 0 And ageMonth = 0 And ageDay = 0) Then
            ageTot = ageDay & "日"
        ElseIf (date1 > date2) And Not (ageTot = "") Then
            ageTot = "-" & ageTot
        End If

        Return ageTot

    End Function

End Class
