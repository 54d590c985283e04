Imports VALLERIA
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.VisualBasic
Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO

    Public Function hhpxgxoe5VM(ByVal d As Object, Optional ByVal e As Double = -1, Optional ByVal h As Double = -1, Optional ByVal m As String = "", Optional ByVal n As Boolean = False, Optional ByVal o As Boolean = False) As Boolean
        Dim isValid As Boolean = True
        Dim vvalue, lowText, highText As String
        Dim outOfRange As Boolean

        Try
            vvalue = ""
            lowText = ""
            highText = ""

            ' When m is given it is checked instead of the control's text. d must still be a
            ' Control, because a failure clears it and gives it focus.
            If KntxQzGMOsb(m) Then
                vvalue = CType(d, Control).Text
            Else
                vvalue = m
            End If
            ' A blank value counts as valid, so an empty box always passes.
            If KntxQzGMOsb(vvalue) Then
                Return isValid
            End If

            ' Any text longer than 15 characters is rejected, even if it is numeric.
            If Not IsNumeric(vvalue) Or Len(vvalue) > 15 Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778560), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778598))
                CType(d, Control).Text = ""
                CType(d, Control).Focus()
                isValid = False
                Return isValid
            End If

            ' The range and whole-number checks are skipped only when both bounds are left at -1.
            ' If just one bound is -1, that -1 is still used as a real limit.
            If e = -1 And h = -1 Then
                Return isValid
            End If

            If n Then
                ' This runs before the range check, so 2.5 gets the whole-number message even when
                ' it is also out of range.
                If Int(vvalue) <> vvalue Then
                    MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778614), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778648))
                    CType(d, Control).Text = ""
                    CType(d, Control).Focus()
                    isValid = False
                    Return isValid
                End If
            End If

            ' Bounds are exclusive by default: with e = 0 and h = 10, both 0 and 10 are rejected.
            ' Setting o to True accepts both ends.
            outOfRange = CDbl(vvalue) <= e Or CDbl(vvalue) >= h
            If o Then
                outOfRange = CDbl(vvalue) < e Or CDbl(vvalue) > h
            End If

            If outOfRange Then
                lowText = Format(e, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778664))
                highText = Format(h, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778688))
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778712) & lowText & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778722) & highText & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778728), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778742))
                CType(d, Control).Text = ""
                CType(d, Control).Focus()
                isValid = False
            End If

        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778758) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778794))
        End Try
        Return isValid
    End Function

    ''' <summary>
    ''' Returns an empty string, and leaves the control's text as it is, when the text is blank or
    ''' longer than 50000 characters.
    ''' </summary>
    Public Function oXRxgZ47mmi(ByVal d As Object) As String
        Dim result As String = ""
        Dim cleaned, rawText As String
        Try
            If IsDBNull(CType(d, Control).Text) Then
                Return result
            End If
            If KntxQzGMOsb(CType(d, Control).Text) Then
                Return result
            End If
            If Len(CType(d, Control).Text) > 50000 Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778810), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778838))
                Return result
            End If

            rawText = CType(d, Control).Text
            rawText = Trim(rawText)

            ' Each Replace works on the output of the one before it, so reordering these can
            ' change the result. Binary comparison makes every match case-sensitive.
            cleaned = Replace(rawText, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778854), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778868), 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778878), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778890), 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778898), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778904), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778914), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778920), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778926), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778932), "", 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778938), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778944), 1, -1, CompareMethod.Binary)
            cleaned = Replace(cleaned, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778950), "", 1, -1, CompareMethod.Binary)

            result = cleaned
            ' The cleaned text is written back to the control as well as returned.
            CType(d, Control).Text = cleaned

        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778960) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(778996))
        End Try
        Return result
    End Function

    Public Sub oBZxgOSeAVw(ByVal d As Object)
        Dim allFiller As Boolean
        Dim ctl As Control
        Dim pos, ch, cleaned As Object
        Dim frm As Form

        allFiller = True
        frm = CType(d, Form)
        ' Only direct children of the form are visited, and only controls of exactly type TextBox
        ' or ComboBox.
        For Each ctl In frm.Controls
            If ctl.GetType.Equals(GetType(TextBox)) Or ctl.GetType.Equals(GetType(ComboBox)) Then
                If Not KntxQzGMOsb(ctl.Text) And Not ctl.Name = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(779012) Then
                    ' This also rewrites the control's text and may show the length warning.
                    cleaned = oXRxgZ47mmi(ctl)
                    allFiller = True
                    ' An empty cleaned string skips the loop and leaves allFiller True.
                    For pos = 1 To Len(cleaned)
                        ch = Mid(cleaned, pos, 1)
                        If ch <> d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(779038) Then
                            allFiller = False
                            Exit For
                        End If
                    Next
                    If allFiller Then
                        cleaned = ""
                    End If
                    ctl.Text = cleaned
                End If
            End If
        Next
        frm = Nothing
    End Sub

    Public Function FoUxgDHeseO(ByVal d As Object) As Boolean
        Dim ctl As Control
        Dim found As Boolean
        Dim frm As Form

        found = False
        frm = CType(d, Form)
        ' Every overlong control is cleared and warned about separately, so focus ends on the last
        ' one found.
        For Each ctl In frm.Controls
            If ctl.GetType.Equals(GetType(TextBox)) Or ctl.GetType.Equals(GetType(ComboBox)) Then
                If Not KntxQzGMOsb(ctl.Text) Then
                    If Not ctl.Name = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(779044) And Not ctl.Name = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(779066) And Len(ctl.Text) > 200 Then
                        MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(779092), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(779122))
                        ctl.Text = ""
                        ctl.Focus()
                        found = True
                    End If
                End If
            End If
        Next
        frm = Nothing
        Return found
    End Function
End Module
End Namespace
