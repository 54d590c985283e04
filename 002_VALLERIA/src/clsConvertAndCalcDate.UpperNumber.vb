' Converts Gregorian year numbers into year labels written with Chinese numerals. CalculateEra_bak
' picks a year range, works out the year's count within that range and passes it to UpNumber.
' UpNumber walks the digit string from the right, maps each character through ConvertDigit, and
' applies a tens marker and rules that merge zeros. No state is shared between calls.
Option Strict Off
Option Explicit On
Partial Public Class clsConvertAndCalcDate

    ''' <summary>
    ''' Years below 1874 yield an empty string. Each later range counts years from its start and
    ''' writes the first year as 元年. Example: 1910 gives 1910-1909+1=2, which UpNumber renders as 二,
    ''' so the result is 二年.
    ''' </summary>
    Function CalculateEra_bak(ByVal Y As Long) As String
        Dim Result As String
        Select Case Y
            Case Is < 1874
                Result = ""
            Case Is <= 1908
                Result = ""
                If Y = 1874 Then
                    Result = Result & "元年"
                Else
                    ' In this range the count is Y-1874 with no one added, so 1875 gives 1 and the
                    ' result is 一年.
                    Result = Result + Me.UpNumber(Y - 1874) & "年"
                End If
            Case Is <= 1911
                Result = ""
                If Y = 1909 Then
                    Result = Result & "元年"
                Else
                    Result = Result + Me.UpNumber(Y - 1909 + 1) & "年"
                End If
            Case Is < 1949
                Result = ""
                If Y = 1912 Then
                    Result = Result & "元年"
                Else
                    Result = Result + Me.UpNumber(Y - 1912 + 1) & "年"
                End If
            Case Else
                Result = ""
                If Y = 1949 Then
                    Result = Result & "元年"
                Else
                    Select Case Y
                        ' The year 2000 is singled out and yields 元年 instead of a count.
                        Case 2000
                            Result = "元年"
                        Case Else
                            ' Counts of ten or more take the tens marker: 1960 gives 12, which
                            ' UpNumber renders as 一十二, so the result is 一十二年.
                            Result = Result + Me.UpNumber(Y - 1949 + 1) & "年"
                    End Select
                End If
        End Select
        CalculateEra_bak = Result
    End Function
    ''' <summary>
    ''' Dxs is a string, so callers passing a Long rely on implicit conversion under Option Strict
    ''' Off. Blank or whitespace-only input returns an empty string.
    ''' </summary>
    Public Function UpNumber(ByVal Dxs As String) As String
        Dim Dxsa As String
        Dim k As Integer
        Dim n As Integer
        Dim i As String
        Dim q As String

        If Trim(Dxs) = "" Then
            UpNumber = ""
            Exit Function
        End If

        n = Len(Trim(Dxs))
        Dxsa = ""
        For k = 1 To n
            ' Taking the rightmost k characters and then their first character reads the k-th
            ' digit from the right, so k-1 is that digit's place.
            q = Right(Trim(Dxs), k)
            q = Left(q, 1)
            q = ConvertDigit(q)
            Select Case k - 1
                ' A zero in the units place is dropped, so 20 becomes 二十.
                Case 0
                    If q = "零" Then
                        q = ""
                    Else
                        q = q & ""
                    End If
                Case 1
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & "十"
                    End If
                ' Places from the hundreds up add no place marker, so 105 becomes 一零五. Digits
                ' beyond the ninth place fall outside this Select and keep their plain numeral.
                Case 2
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
                Case 3
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
                Case 4
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
                Case 5
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
                Case 6
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
                Case 7
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
                Case 8
                    If q = "零" Then
                        q = "零"
                    Else
                        q = q & ""
                    End If
            End Select
            ' A zero is prepended only when the text built so far is non-empty and doesn't already
            ' start with 零. This merges runs of zeros into one and drops trailing zeros.
            i = Left(Trim(Dxsa), 1)
            If q = "零" Then
                Select Case i
                    Case "零"
                        Dxsa = Dxsa
                    Case ""
                        Dxsa = Dxsa
                    Case ""
                        Dxsa = Dxsa
                    Case Else
                        Dxsa = q + Dxsa
                End Select
            Else
                Dxsa = q + Dxsa
            End If
        Next

        UpNumber = Dxsa

    End Function
    Private Function ConvertDigit(ByVal d As String) As String
        Dim v As String
        Dim hour As Double
        v = ""
        ' Val turns any non-digit character into 0, so such a character comes back as 零.
        hour = Val(d)
        Select Case hour
            Case 0.0#
                v = "零"
            Case 1.0#
                v = "一"
            Case 2.0#
                v = "二"
            Case 3.0#
                v = "三"
            Case 4.0#
                v = "四"
            Case 5.0#
                v = "五"
            Case 6.0#
                v = "六"
            Case 7.0#
                v = "七"
            Case 8.0#
                v = "八"
            Case 9.0#
                v = "九"
        End Select
        Return v
    End Function
End Class
