Imports VALLERIA
Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO
    Public Function vIOxgHpNF2r(ByVal d As Object) As String
        Dim p As String = ""
        Dim m As String = ""
        Dim v As String
        Dim i, h, o As Long
        Dim n As Double
        Dim s, t As Object
        Try
            If Not IsNumeric(d) Then Return m
            n = d
            s = Split(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780194), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780236))
            t = Split(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780242), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780312))
            If n <= -922337203685477.0 Or n >= 922337203685477.0 Then Return m
            v = CStr(Math.Round(n, 2))
            v = Replace(v, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780318), "")
            o = InStr(v, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780324), CompareMethod.Binary)
            If o = 0 Then
                h = Len(v) + 2
            Else
                h = Len(Left(v, o + 1))
            End If
            For i = 9 To 0 Step -1
                v = Replace(Replace(v, i, s(i)), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780330), "")
            Next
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
            For i = 1 To Len(p)
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780336), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780344))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780352), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780360))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780368), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780376))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780382), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780390))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780396), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780404))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780410), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780418))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780424), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780432))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780438), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780446))
                p = Replace(p, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780452), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780460))
                If Mid(p, 1, 1) = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780466) Or Mid(p, 1, 1) = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780472) Then
                    p = Mid(p, 2, Len(p) - 1)
                End If
            Next
            If o = 1 Then
                p = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780478) & p
            End If
            If n < 0 Then
                p = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780486) & p
            End If
            If o = 0 Then
                p = p & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780492)
            End If
            If n = 0 Then
                p = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780498)
            End If
            m = p
        Catch err As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780508) & err.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780544))
        End Try
        Return (m)
    End Function
    Public Function hv0xgIjVjwb(ByVal d As Object, ByVal e As Object, ByVal h As Object, ByVal m As Object) As Boolean
        Dim t As Boolean = False
        If KntxQzGMOsb(e) Then
            t = False
        Else
            Try
                Dim n As Object
                n = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780560) & d & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780578) & e & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780594) & h & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780612) & Trim(m) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780620)
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.QueryExt(n)
                If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.EOF Or cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.BOF Then
                    t = False
                Else
                    If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Fields(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780626)).Value = False Then
                        t = False
                    Else
                        t = True
                    End If
                End If
            Catch ex As Exception
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780652) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780688))
            Finally
                If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 IsNot Nothing Then
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Close()
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = Nothing
                End If
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.DbDisconnect()
            End Try
        End If
        Return t
    End Function
    Public Function zKZxg3hMuc1(ByVal d As Object, ByVal e As Object) As Boolean
        Dim r() As Object
        Dim vl, rn As Object
        Dim bb As Boolean = True
        Try
            If Not IsNumeric(e) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780704), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780732))
                Return bb
            End If
            If Not cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Rs9x3Hb4pnC.In_Db(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780748), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780772), CStr(d)) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780790), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780812))
                Return bb
            End If
            vl = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Rs9x3Hb4pnC.GetInfo(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780828), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780852), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(780870), CStr(d))
            r = Split(CStr(vl), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781162))
            rn = r(5)
            If Not IsNumeric(rn) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781168), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781204))
                Return bb
            End If
            If (rn * 1) > 0 Then
                If (e * 1) > (rn * 1) Then
                    MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781220) & pXQxQUmJU44(rn, 4) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781288), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781308))
                    Return bb
                End If
            End If
            bb = False
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781324) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(781360))
        End Try
        Return bb
    End Function
    Public Function WD4xgMYfTCE(ByVal d As Object) As Integer
        Dim sofar, ue As Integer
        Dim cByt() As Byte
        Dim enc As System.Text.Encoding
        enc = System.Text.Encoding.Default
        cByt = enc.GetBytes(DirectCast(d, String))
        ue = cByt.Length
        sofar = ue
        Return sofar
    End Function
End Module
End Namespace
