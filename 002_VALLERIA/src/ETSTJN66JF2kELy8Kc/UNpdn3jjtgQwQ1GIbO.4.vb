Imports VALLERIA
Imports cV0f4diHATHKN6iuuF

Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO


    ''' <summary>
    ''' Sorts arr ascending between loIdx and hiIdx, and makes the same swaps in index so each index
    ''' entry stays paired with its value. Dates are compared by their difference in seconds, other
    ''' values by subtraction.
    ''' </summary>
    Public Sub NFSxgq06uVS(ByVal arr As Object, ByVal loIdx As Object, ByVal hiIdx As Object, ByVal index As Object)

        Dim i
        Dim j
        Dim temp
        Dim diff As Double
        Dim thisweek As Object
        Dim swp As Boolean

        i = loIdx
        j = hiIdx
        ' The pivot is the value at loIdx. It moves with each swap while i and j close in on it.
        thisweek = CType(arr, Object())(i)

        Do While i < j
            diff = 0
            ' swp starts False, so scanning begins from the right, looking for a value below the
            ' pivot. After each swap the scan switches sides.
            If Not swp Then
                If IsDate(CType(arr, Object())(j)) And IsDate(thisweek) Then
                    diff = DateDiff(DateInterval.Second, CDate(thisweek), CDate(CType(arr, Object())(j)))
                Else
                    diff = CType(arr, Object())(j) - thisweek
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
                If IsDate(CType(arr, Object())(i)) And IsDate(thisweek) Then
                    diff = DateDiff(DateInterval.Second, CDate(thisweek), CDate(CType(arr, Object())(i)))
                Else
                    diff = CType(arr, Object())(i) - thisweek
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

        ' When i = j the pivot has reached its final place. Each side is then sorted separately.
        If i < hiIdx Then
            NFSxgq06uVS(arr, j + 1, hiIdx, index)
        End If
        If loIdx < j Then
            NFSxgq06uVS(arr, loIdx, i, index)
        End If

    End Sub
    Public Function BCMxgSO6VFQ(ByVal strDate As Object)

        Dim iMaxWeek
        Dim iMinWeek
        Dim strTmp As String = ""
        Dim ArrStr1 As String = ""
        Dim nYear As String = ""
        Dim arrArrStr() As String
        Dim arrStr() As String
        Dim StringLeft As String

        ' A leading "=" is removed before splitting and then put back on the first part. It is
        ' passed on with that part.
        StringLeft = Left(strDate, 1)

        If StringLeft = "=" Then
            strTmp = Right(strDate, Len(strDate) - 1)
            ' The text must have at least three dash-separated parts, or reading index 2 fails.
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

        iMinWeek = IvMVFjmINM6r8NkuBh.hTSx3wmMRIk.D0(strTmp, ArrStr1, nYear)
        iMaxWeek = IvMVFjmINM6r8NkuBh.hTSx3wmMRIk.gWeek(strTmp, 1, 1)

        If iMaxWeek = 0 Then
            iMaxWeek = Math.Ceiling((iMinWeek + iMaxWeek + 6) / 7)
        Else
            iMaxWeek = Math.Ceiling((iMinWeek + iMaxWeek + 6) / 7) - 1
        End If

        iMaxWeek = "年" & iMaxWeek & "周"

        Return iMaxWeek
    End Function




    Public Function CyMxgKastNd(ByVal D)
        Dim strReturn

        ' Values that are not numeric return an empty label.
        If Not IsNumeric(D) Then
            Return ""
        End If

        ' Each band is two hours wide, with an exclusive upper limit. For example, 8 falls in "<
        ' 9", and 23 or more falls in Case Else.
        Select Case D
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

    Public Function pNwxgrestvo(ByVal StrSql1)
        Dim sql As String

        ' Set first so that an early exit or a caught error returns "".
        pNwxgrestvo = ""
        Try
            If KntxQzGMOsb(StrSql1) Then
                Exit Function
            End If
            IvMVFjmINM6r8NkuBh.itNxIP9sBoT = IvMVFjmINM6r8NkuBh.W3KxIjljZHT
            ' Single quotes are doubled so the key stays inside the SQL literal. Appending ""
            ' turns Nothing into an empty string.
            sql = "SELECT * FROM originaltab WHERE D001='" & Replace(StrSql1 & "", "'", "''") & "'"
            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.QueryExt(sql)
            IvMVFjmINM6r8NkuBh.itNxIP9sBoT = IvMVFjmINM6r8NkuBh.QvpxIm4wTG7
            ' Only the first matching row's D018 is read.
            If Not IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.EOF Then
                pNwxgrestvo = IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Fields("D018").Value
            End If
            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Close()
            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = Nothing
            IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.DbDisconnect()
        Catch ex As Exception
            Try
                If IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 IsNot Nothing Then IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Close()
            Catch
            End Try
            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = Nothing
            Try
                IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.DbDisconnect()
            Catch
            End Try
            MsgBox("从originaltab获取kmhj错误！" & ex.Message, vbExclamation, "Warning")
        End Try
    End Function

End Module
End Namespace
