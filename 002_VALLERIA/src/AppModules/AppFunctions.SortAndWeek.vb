' Groups unrelated helpers that share no state with each other: an in-place ascending sort that
' moves a parallel index array along with it, text for a week number and for an hour band, and a
' one-field lookup in originaltab. The lookup reuses the recordset and connection held in
' GlobalDefinitions, overwriting any recordset already stored there.
Imports VALLERIA
Imports SharedState

Namespace Global.AppModules
Partial Module AppFunctions


    ''' <summary>
    ''' Sorts arr(loIdx..hiIdx) ascending in place and repeats every swap in index, so index(k)
    ''' still names the original slot of arr(k). Pairs that are both dates compare by seconds, and
    ''' all other pairs by late-bound subtraction.
    ''' </summary>
    Public Sub QuickSortWithIndex(ByVal arr As Object, ByVal loIdx As Object, ByVal hiIdx As Object, ByVal index As Object)

        Dim i
        Dim j
        Dim temp
        Dim diff As Double
        Dim pivot As Object
        ' When swp is False, j moves left looking for a value below the pivot, and when it is
        ' True, i moves right looking for one above it. Each swap flips swp. For {3,1,2}, the 2
        ' swaps to give {2,1,3}, then i moves up to 2.
        Dim swp As Boolean

        i = loIdx
        j = hiIdx
        pivot = CType(arr, Object())(i)

        ' A value equal to the pivot gives diff 0 and stays put; the loop ends with i = j at the
        ' pivot's final slot.
        Do While i < j
            diff = 0
            If Not swp Then
                If IsDate(CType(arr, Object())(j)) And IsDate(pivot) Then
                    diff = DateDiff(DateInterval.Second, CDate(pivot), CDate(CType(arr, Object())(j)))
                Else
                    diff = CType(arr, Object())(j) - pivot
                End If

                If diff * 1 < 0 Then
                    temp = CType(arr, Object())(j)
                    CType(arr, Object())(j) = CType(arr, Object())(i)
                    CType(arr, Object())(i) = temp
                    temp = CType(index, Object())(j)
                    CType(index, Object())(j) = CType(index, Object())(i)
                    CType(index, Object())(i) = temp
                    swp = True
                Else
                    j = j - 1
                End If
            Else
                If IsDate(CType(arr, Object())(i)) And IsDate(pivot) Then
                    diff = DateDiff(DateInterval.Second, CDate(pivot), CDate(CType(arr, Object())(i)))
                Else
                    diff = CType(arr, Object())(i) - pivot
                End If

                If diff * 1 > 0 Then
                    temp = CType(arr, Object())(j)
                    CType(arr, Object())(j) = CType(arr, Object())(i)
                    CType(arr, Object())(i) = temp
                    temp = CType(index, Object())(j)
                    CType(index, Object())(j) = CType(index, Object())(i)
                    CType(index, Object())(i) = temp
                    swp = False
                Else
                    i = i + 1
                End If
            End If
        Loop

        ' The right call runs only when slots remain after the pivot; the left call spans
        ' loIdx..i, including the pivot slot.
        If i < hiIdx Then
            QuickSortWithIndex(arr, j + 1, hiIdx, index)
        End If
        If loIdx < j Then
            QuickSortWithIndex(arr, loIdx, i, index)
        End If

    End Sub
    ''' <summary>
    ''' A leading "=" is stripped before splitting on hyphens and then put back on the first part,
    ''' so "=a-b-c" gives "=a", "b", "c". Input with fewer than three parts raises an index error.
    ''' </summary>
    Public Function GetWeekOfYearText(ByVal strDate As Object)

        Dim iMaxWeek
        Dim iMinWeek
        Dim strTmp As String = ""
        Dim ArrStr1 As String = ""
        Dim nYear As String = ""
        Dim arrArrStr() As String
        Dim arrStr() As String
        Dim StringLeft As String

        StringLeft = Left(strDate, 1)

        If StringLeft = "=" Then
            strTmp = Right(strDate, Len(strDate) - 1)
            arrArrStr = Split(strTmp, "-", -1, CompareMethod.Binary)
            strTmp = StringLeft & arrArrStr(0)
            ArrStr1 = arrArrStr(1)
            nYear = arrArrStr(2)
        Else
            arrStr = Split(strDate, "-", -1, CompareMethod.Binary)
            strTmp = arrStr(0)
            ArrStr1 = arrStr(1)
            nYear = arrStr(2)
        End If

        iMinWeek = GlobalDefinitions.HuangLi.D0(strTmp, ArrStr1, nYear)
        iMaxWeek = GlobalDefinitions.HuangLi.gWeek(strTmp, 1, 1)

        ' Rounds (iMinWeek + iMaxWeek + 6) / 7 up and takes one off when gWeek is nonzero: 10 and
        ' 3 give 3 − 1 = 2, while 10 and 0 give 3.
        If iMaxWeek = 0 Then
            iMaxWeek = Math.Ceiling((iMinWeek + iMaxWeek + 6) / 7)
        Else
            iMaxWeek = Math.Ceiling((iMinWeek + iMaxWeek + 6) / 7) - 1
        End If

        iMaxWeek = "年" & iMaxWeek & "周"

        Return iMaxWeek
    End Function




    ''' <summary>
    ''' Gives "" for non-numeric input. Otherwise the first Case whose bound exceeds hourValue wins,
    ''' so 2.9 lands in the "&lt; 3" band, negatives take the first name, and 23 or more take the
    ''' last.
    ''' </summary>
    Public Function GetHourPeriodName(ByVal hourValue)
        Dim strReturn

        If Not IsNumeric(hourValue) Then
            Return ""
        End If

        Select Case hourValue
            Case Is < 1
                strReturn = "JSHK"
            Case Is < 3
                strReturn = "CSN9BOUTX1"
            Case Is < 5
                strReturn = "SWAL"
            Case Is < 7
                strReturn = "CS"
            Case Is < 9
                strReturn = "JS22"
            Case Is < 11
                strReturn = "CSN9B"
            Case Is < 13
                strReturn = "VALLERIA"
            Case Is < 15
                strReturn = "CSH15A"
            Case Is < 17
                strReturn = "H17"
            Case Is < 19
                strReturn = "H19"
            Case Is < 21
                strReturn = "99022323"
            Case Is < 23
                strReturn = "99022312"
            Case Else
                strReturn = "H24"
        End Select

        Return strReturn
    End Function

    ''' <summary>
    ''' Gives D018 of the first row whose D001 matches, or "" for an empty or DBNull argument, no
    ''' match, or an error.
    ''' </summary>
    Public Function GetOriginalTabKmhj(ByVal StrSql1)
        Dim sql As String

        GetOriginalTabKmhj = ""
        Try
            If IsEmptyOrDbNull(StrSql1) Then
                Exit Function
            End If
            RuntimeState.DatabaseState = RuntimeState.DatabaseStateBusy
            ' Apostrophes are doubled so the value stays inside one SQL string literal.
            sql = "SELECT * FROM originaltab WHERE D001='" & Replace(StrSql1 & "", "'", "''") & "'"
            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(sql)
            RuntimeState.DatabaseState = RuntimeState.DatabaseStateIdle
            If Not GlobalDefinitions.Rs.EOF Then
                GetOriginalTabKmhj = GlobalDefinitions.Rs.Fields("D018").Value
            End If
            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()
        Catch ex As Exception
            ' Each cleanup step has its own Try, so a failed Close still lets the disconnect run.
            Try
                If GlobalDefinitions.Rs IsNot Nothing Then GlobalDefinitions.Rs.Close()
            Catch
            End Try
            GlobalDefinitions.Rs = Nothing
            Try
                GlobalDefinitions.DatabaseLink.DbDisconnect()
            Catch
            End Try
            MsgBox("从originaltab获取kmhj错误！" & ex.Message, vbExclamation, "Warning")
        End Try
    End Function

End Module
End Namespace
