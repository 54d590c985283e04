' Three independent helpers on the AppRoutines module: an identity-number check character
' calculator, an in-place quicksort that reorders a parallel items array alongside its keys, and a
' week-of-year label builder. The sort changes the arrays it is given and keeps them aligned by
' making every swap on both. The week helper takes its day and weekday numbers from
' GlobalDefinitions.HuangLi.
Imports VALLERIA
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Namespace Global.SystemRoutines
Partial Module AppRoutines
    Public Function GetIdCardCheckCode(ByVal r As Object) As Object
        Dim result As Object
        Dim idNum As Object
        Dim sum As Object
        Dim checkCode As Object
        result = ""
        idNum = ""
        If IsEmptyValue(r) Then
            Return result
        End If
        ' A 15-character number gets "19" inserted after its first six characters, giving 17 body
        ' characters. A 17- or 18-character number keeps its first 17, which drops any existing
        ' check character.
        If Len(r) = 15 Then
            idNum = Left(r, 6) & "19" & Right(r, 9)
        ElseIf Len(r) = 17 Or Len(r) = 18 Then
            idNum = Left(r, 17)
        End If
        ' This is a weighted sum of the 17 body digits. The weights by position are
        ' 7,9,10,5,8,4,2,1,6,3,7,9,10,5,8,4,2.
        sum = CDbl(Mid(idNum, 1, 1)) * 7
        sum = sum + CDbl(Mid(idNum, 2, 1)) * 9
        sum = sum + CDbl(Mid(idNum, 3, 1)) * 10
        sum = sum + CDbl(Mid(idNum, 4, 1)) * 5
        sum = sum + CDbl(Mid(idNum, 5, 1)) * 8
        sum = sum + CDbl(Mid(idNum, 6, 1)) * 4
        sum = sum + CDbl(Mid(idNum, 7, 1)) * 2
        sum = sum + CDbl(Mid(idNum, 8, 1)) * 1
        sum = sum + CDbl(Mid(idNum, 9, 1)) * 6
        sum = sum + CDbl(Mid(idNum, 10, 1)) * 3
        sum = sum + CDbl(Mid(idNum, 11, 1)) * 7
        sum = sum + CDbl(Mid(idNum, 12, 1)) * 9
        sum = sum + CDbl(Mid(idNum, 13, 1)) * 10
        sum = sum + CDbl(Mid(idNum, 14, 1)) * 5
        sum = sum + CDbl(Mid(idNum, 15, 1)) * 8
        sum = sum + CDbl(Mid(idNum, 16, 1)) * 4
        sum = sum + CDbl(Mid(idNum, 17, 1)) * 2
        ' Mod binds tighter than subtraction, so this is 12 minus the remainder, in the range
        ' 2..12. A remainder of 2 gives 10, which becomes "X". A remainder of 0 gives 12, which
        ' becomes "1". A remainder of 1 gives 11, which becomes "0". Values 2..9 are returned as
        ' numbers.
        checkCode = 12 - sum Mod 11
        If checkCode = 10 Then
            checkCode = "X"
        ElseIf checkCode = 12 Then
            checkCode = "1"
        ElseIf checkCode = 11 Then
            checkCode = "0"
        End If
        result = checkCode
        Return result
    End Function
    ''' <summary>
    ''' Sorts txt ascending between low and high inclusive. Each swap also swaps items at the same
    ''' positions, so the two arrays stay paired. Two dates are compared by their difference in
    ''' seconds; anything else by the sign of the numeric difference.
    ''' </summary>
    Public Sub QuickSortByKey(ByVal txt As Object, ByVal low As Object, ByVal high As Object, ByVal items As Object)
        Dim DateFlag As Boolean, tmp As Object, i As Object, j As Object, dateDif As Integer, txtA As Object
        i = low
        j = high
        ' The pivot is the key at low. It moves with each swap and ends where i meets j.
        txtA = DirectCast(txt, Object())(i)
        Do While i < j
            dateDif = 0
            ' While DateFlag is False, j moves down until it finds a key below the pivot, which is
            ' swapped to i. Then i moves up until it finds a key above the pivot, which is swapped
            ' to j.
            If Not DateFlag Then
                If IsDate(DirectCast(txt, Object())(j)) And IsDate(txtA) Then
                    dateDif = CInt(DateDiff(DateInterval.Second, CDate(txtA), CDate(DirectCast(txt, Object())(j))))
                Else
                    dateDif = Math.Sign(CDbl(DirectCast(txt, Object())(j) - txtA))
                End If
                If dateDif * 1 < 0 Then
                    tmp = DirectCast(txt, Object())(j)
                    DirectCast(txt, Object())(j) = DirectCast(txt, Object())(i)
                    DirectCast(txt, Object())(i) = tmp
                    tmp = DirectCast(items, Object())(j)
                    DirectCast(items, Object())(j) = DirectCast(items, Object())(i)
                    DirectCast(items, Object())(i) = tmp
                    DateFlag = True
                Else
                    j = j - 1
                End If
            Else
                If IsDate(DirectCast(txt, Object())(i)) And IsDate(txtA) Then
                    dateDif = CInt(DateDiff(DateInterval.Second, CDate(txtA), CDate(DirectCast(txt, Object())(i))))
                Else
                    dateDif = Math.Sign(CDbl(DirectCast(txt, Object())(i) - txtA))
                End If
                If dateDif * 1 > 0 Then
                    tmp = DirectCast(txt, Object())(j)
                    DirectCast(txt, Object())(j) = DirectCast(txt, Object())(i)
                    DirectCast(txt, Object())(i) = tmp
                    tmp = DirectCast(items, Object())(j)
                    DirectCast(items, Object())(j) = DirectCast(items, Object())(i)
                    DirectCast(items, Object())(i) = tmp
                    DateFlag = False
                Else
                    i = i + 1
                End If
            End If
        Loop
        ' When the loop ends, i equals j, which is the pivot's final slot.
        If i < high Then QuickSortByKey(txt, j + 1, high, items)
        If low < j Then QuickSortByKey(txt, low, i, items)
    End Sub
    Public Function GetWeekOfYear(ByVal r As Object) As Object
        Dim tempGM As Object
        Dim str1 As String
        Dim tempDay As Object
        Dim sign As String : Dim s As String : Dim str As String
        Dim dd() As String : Dim gg() As String
        s = ""
        str = ""
        str1 = ""
        ' A leading minus marks a negative year. It is stripped before splitting on "-" and then
        ' put back on the year, so "-500-3-4" gives year "-500", month "3" and day "4".
        sign = Left(r, 1)
        If sign = "-" Then
            s = Right(r, Len(r) - 1)
            dd = Split(s, "-")
            s = sign & dd(0)
            str = dd(1)
            str1 = dd(2)
        Else
            gg = Split(r, "-")
            s = gg(0)
            str = gg(1)
            str1 = gg(2)
        End If
        tempDay = GlobalDefinitions.HuangLi.D0(s, str, str1)
        tempGM = GlobalDefinitions.HuangLi.gWeek(s, 1, 1)
        ' With tempDay 10 and tempGM 0, this gives Ceiling(16/7) = 3. With tempGM 3, it gives
        ' Ceiling(19/7) - 1 = 2.
        If tempGM = 0 Then
            tempGM = Math.Ceiling((tempDay + tempGM + 6) / 7)
        Else
            tempGM = Math.Ceiling((tempDay + tempGM + 6) / 7) - 1
        End If
        ' The week number is returned as a string wrapped in this text, not as a number.
        tempGM = "第" & tempGM & "周"
        Return tempGM
    End Function
End Module
End Namespace
