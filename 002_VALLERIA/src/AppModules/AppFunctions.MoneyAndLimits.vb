Imports VALLERIA
Namespace Global.AppModules
Partial Module AppFunctions
    ''' <summary>
    ''' Returns an empty string for a non-numeric amount, an amount at or beyond plus or minus
    ''' 922337203685477, an empty build, or any error. The amount is rounded to two places and
    ''' turned into text v. Each digit is swapped for the entry of list s at that digit's index, and
    ''' each resulting character is followed by an entry of list t chosen by its position.
    ''' </summary>
    Public Function ConvertToRmbUpper(ByVal amount As Object) As String
        Dim p As String = ""
        Dim m As String = ""
        Dim v As String
        Dim i, h, o As Long
        Dim n As Double
        Dim s, t As Object
        Try
            If Not IsNumeric(amount) Then Return m
            n = amount
            s = Split(StringLookup.HiddenStringTable.GetHiddenText(780194), StringLookup.HiddenStringTable.GetHiddenText(780236))
            t = Split(StringLookup.HiddenStringTable.GetHiddenText(780242), StringLookup.HiddenStringTable.GetHiddenText(780312))
            If n <= -922337203685477.0 Or n >= 922337203685477.0 Then Return m
            v = CStr(Math.Round(n, 2))
            v = Replace(v, StringLookup.HiddenStringTable.GetHiddenText(780318), "")
            ' o is the position of the marker in v, and it sets h, which is one more than the
            ' first t index used. With no marker h = Len(v) + 2; otherwise h = o + 1, but no more
            ' than Len(v).
            o = InStr(v, StringLookup.HiddenStringTable.GetHiddenText(780324), CompareMethod.Binary)
            If o = 0 Then
                h = Len(v) + 2
            Else
                h = Len(Left(v, o + 1))
            End If
            For i = 9 To 0 Step -1
                v = Replace(Replace(v, i, s(i)), StringLookup.HiddenStringTable.GetHiddenText(780330), "")
            Next
            ' The For limit is fixed when the loop starts, so decrementing h inside changes only
            ' the t index and not the number of passes. For example, if v holds three characters
            ' and h = 5, they get t(4), t(3) and t(2); positions 4 and 5 read an empty string and
            ' are skipped. An index above UBound(t) ends the loop.
            For i = 1 To h
                h = h - 1
                If Mid(v, i, 1) <> "" Then
                    If h > UBound(t) Then Exit For
                    p = p & Mid(v, i, 1) & t(h)
                End If
            Next
            If p = "" Then
                m = ""
                Return m
            End If
            ' The nine replacements and the leading-character trim run Len(p) times, with that
            ' count taken once at the start. This way a match produced by one pass is still
            ' handled by a later pass.
            For i = 1 To Len(p)
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780336), StringLookup.HiddenStringTable.GetHiddenText(780344))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780352), StringLookup.HiddenStringTable.GetHiddenText(780360))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780368), StringLookup.HiddenStringTable.GetHiddenText(780376))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780382), StringLookup.HiddenStringTable.GetHiddenText(780390))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780396), StringLookup.HiddenStringTable.GetHiddenText(780404))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780410), StringLookup.HiddenStringTable.GetHiddenText(780418))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780424), StringLookup.HiddenStringTable.GetHiddenText(780432))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780438), StringLookup.HiddenStringTable.GetHiddenText(780446))
                p = Replace(p, StringLookup.HiddenStringTable.GetHiddenText(780452), StringLookup.HiddenStringTable.GetHiddenText(780460))
                If Mid(p, 1, 1) = StringLookup.HiddenStringTable.GetHiddenText(780466) Or Mid(p, 1, 1) = StringLookup.HiddenStringTable.GetHiddenText(780472) Then
                    p = Mid(p, 2, Len(p) - 1)
                End If
            Next
            ' The prefixes and suffix depend on o and on the sign of n. A zero amount replaces the
            ' whole text with one fixed string.
            If o = 1 Then
                p = StringLookup.HiddenStringTable.GetHiddenText(780478) & p
            End If
            If n < 0 Then
                p = StringLookup.HiddenStringTable.GetHiddenText(780486) & p
            End If
            If o = 0 Then
                p = p & StringLookup.HiddenStringTable.GetHiddenText(780492)
            End If
            If n = 0 Then
                p = StringLookup.HiddenStringTable.GetHiddenText(780498)
            End If
            m = p
        Catch err As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(780508) & err.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(780544))
        End Try
        Return (m)
    End Function
    ''' <summary>
    ''' Returns False without a query when e is empty. Otherwise d, e, h and the trimmed m are
    ''' pasted between fixed strings into one query, which runs through the shared Rs. No row, or a
    ''' False value in the named field, gives False; any other value gives True.
    ''' </summary>
    Public Function hv0xgIjVjwb(ByVal d As Object, ByVal e As Object, ByVal h As Object, ByVal m As Object) As Boolean
        Dim t As Boolean = False
        If IsEmptyOrDbNull(e) Then
            t = False
        Else
            Try
                Dim n As Object
                n = StringLookup.HiddenStringTable.GetHiddenText(780560) & d & StringLookup.HiddenStringTable.GetHiddenText(780578) & e & StringLookup.HiddenStringTable.GetHiddenText(780594) & h & StringLookup.HiddenStringTable.GetHiddenText(780612) & Trim(m) & StringLookup.HiddenStringTable.GetHiddenText(780620)
                SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(n)
                If SharedState.GlobalDefinitions.Rs.EOF Or SharedState.GlobalDefinitions.Rs.BOF Then
                    t = False
                Else
                    If SharedState.GlobalDefinitions.Rs.Fields(StringLookup.HiddenStringTable.GetHiddenText(780626)).Value = False Then
                        t = False
                    Else
                        t = True
                    End If
                End If
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(780652) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(780688))
            Finally
                If SharedState.GlobalDefinitions.Rs IsNot Nothing Then
                    SharedState.GlobalDefinitions.Rs.Close()
                    SharedState.GlobalDefinitions.Rs = Nothing
                End If
                SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
            End Try
        End If
        Return t
    End Function
    ''' <summary>
    ''' True means the amount must be blocked. bb starts True and is cleared only after every check
    ''' passes, so a non-numeric amount, an unknown item, a non-numeric limit or any error all
    ''' return True after a message.
    ''' </summary>
    Public Function IsAmountOverLimit(ByVal item As Object, ByVal amount As Object) As Boolean
        Dim r() As Object
        Dim vl, rn As Object
        Dim bb As Boolean = True
        Try
            If Not IsNumeric(amount) Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(780704), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(780732))
                Return bb
            End If
            If Not SharedState.GlobalDefinitions.DatabaseLink.In_Db(StringLookup.HiddenStringTable.GetHiddenText(780748), StringLookup.HiddenStringTable.GetHiddenText(780772), CStr(item)) Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(780790), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(780812))
                Return bb
            End If
            vl = SharedState.GlobalDefinitions.DatabaseLink.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(780828), StringLookup.HiddenStringTable.GetHiddenText(780852), StringLookup.HiddenStringTable.GetHiddenText(780870), CStr(item))
            r = Split(CStr(vl), StringLookup.HiddenStringTable.GetHiddenText(781162))
            ' The sixth separated field is the limit. If there are fewer fields, an error is
            ' raised and the function returns True.
            rn = r(5)
            If Not IsNumeric(rn) Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(781168), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(781204))
                Return bb
            End If
            ' A limit of zero or less means there is no limit. With a limit of 500, an amount of
            ' 600 returns True, while 500 passes because the test is strictly greater than.
            If (rn * 1) > 0 Then
                If (amount * 1) > (rn * 1) Then
                    MsgBox(StringLookup.HiddenStringTable.GetHiddenText(781220) & RoundAndFormatNum(rn, 4) & StringLookup.HiddenStringTable.GetHiddenText(781288), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(781308))
                    Return bb
                End If
            End If
            bb = False
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(781324) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(781360))
        End Try
        Return bb
    End Function
    ''' <summary>
    ''' Counts bytes under the platform default encoding, so the result for non-ASCII text depends
    ''' on that encoding; "abc" gives 3. A Nothing or non-String argument throws, and nothing here
    ''' catches it.
    ''' </summary>
    Public Function GetByteLength(ByVal text As Object) As Integer
        Dim sofar, ue As Integer
        Dim cByt() As Byte
        Dim enc As System.Text.Encoding
        enc = System.Text.Encoding.Default
        cByt = enc.GetBytes(DirectCast(text, String))
        ue = cByt.Length
        sofar = ue
        Return sofar
    End Function
End Module
End Namespace
