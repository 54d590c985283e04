' Validates a 15- or 18-character Chinese resident ID number, showing a warning box and returning
' False at the first failed check. Length and digit checks run before the check-character
' comparison, because Get_One_SfzYhmCode multiplies each of the first 17 characters as a number.
' Get_One_SfzYhmCode computes the check character from a weighted sum.
Imports VALLERIA
Namespace Global.AppModules
Partial Module winApp
    '检查身份证 
    Public Function JYZDB_jcsfzhm(ByVal obj) As Boolean
        Dim SFZ As Object
        ' The result starts as True, so each failing check only sets False and exits. The early
        ' exit below returns True without running any checks.
        JYZDB_jcsfzhm = True
        If JYZDB_sfzhm(obj) = True Then Exit Function
        If Not Len(obj) = 18 And Not Len(obj) = 15 Then
            MsgBox("身份证号只有15位或18位。请检查。", MsgBoxStyle.Exclamation, "提示")
            JYZDB_jcsfzhm = False
            Exit Function
        End If
        If Len(obj) = 18 Then '身份证格式为18位
            ' Only the first 17 characters must be digits, because the 18th may be the letter X.
            If Not IsNumeric(Left(obj, 17)) Then
                MsgBox("身份证号前17位必须为数字格式！请检查。", MsgBoxStyle.Exclamation, "提示")
                JYZDB_jcsfzhm = False
                Exit Function
            End If
        Else '对15位身份证老证号的识别 
            If Not IsNumeric(obj) Then
                MsgBox("15位身份证号必须全部是数字。请检查。", MsgBoxStyle.Exclamation, "提示")
                JYZDB_jcsfzhm = False
                Exit Function
            End If
        End If
        ' Rejects the number when JYZDB_sfzhm returns True for either value extracted by
        ' Get_One_SfzCsrq or Get_One_SfzDqdm.
        If JYZDB_sfzhm(Get_One_SfzCsrq(obj)) Or JYZDB_sfzhm(Get_One_SfzDqdm(obj)) Then
            MsgBox("身份证号格式不正确。请检查。", MsgBoxStyle.Exclamation, "提示")
            JYZDB_jcsfzhm = False
            Exit Function
        End If
        '对身份证最后一位验证码的识别
        If Len(obj) = 18 Then
            ' UCase lets a lowercase x match the "X" that Get_One_SfzYhmCode returns.
            If UCase(Mid(obj, 18, 1)) <> CStr(Get_One_SfzYhmCode(obj)) Then
                MsgBox("不是有效的身份证号，身份证最后一位校验码错误。请检查。", MsgBoxStyle.Exclamation, "提示")
                JYZDB_jcsfzhm = False
                Exit Function
            End If
        Else
            ' A 15-digit number passes here; its 18-character form is only displayed, and the
            ' result stays True.
            SFZ = Left(obj, 6) & "19" & Right(obj, 9) & CStr(Get_One_SfzYhmCode(obj))
            MsgBox("15位身份证号对应的18位身份证号为 " & SFZ & " 。", MsgBoxStyle.Exclamation, "提示")
        End If
    End Function


    '身份证最后的校验码 1-17加权求值 
    Public Function Get_One_SfzYhmCode(ByVal obj) As Object
        Dim one_sfz As Object
        Dim N As Object
        Dim jym As Object
        Get_One_SfzYhmCode = ""
        one_sfz = ""
        If JYZDB_sfzhm(obj) = True Then Exit Function
        If Len(obj) = 15 Then
            ' Widens a 15-digit number to 17 digits by inserting "19" after the first six.
            ' 18-character input drops its check character.
            one_sfz = Left(obj, 6) & "19" & Right(obj, 9)
        ElseIf Len(obj) = 17 Or Len(obj) = 18 Then
            one_sfz = Left(obj, 17)
        End If
        N = Mid(one_sfz, 1, 1) * 7
        N = N + Mid(one_sfz, 2, 1) * 9
        N = N + Mid(one_sfz, 3, 1) * 10
        N = N + Mid(one_sfz, 4, 1) * 5
        N = N + Mid(one_sfz, 5, 1) * 8
        N = N + Mid(one_sfz, 6, 1) * 4
        N = N + Mid(one_sfz, 7, 1) * 2
        N = N + Mid(one_sfz, 8, 1) * 1
        N = N + Mid(one_sfz, 9, 1) * 6
        N = N + Mid(one_sfz, 10, 1) * 3
        N = N + Mid(one_sfz, 11, 1) * 7
        N = N + Mid(one_sfz, 12, 1) * 9
        N = N + Mid(one_sfz, 13, 1) * 10
        N = N + Mid(one_sfz, 14, 1) * 5
        N = N + Mid(one_sfz, 15, 1) * 8
        N = N + Mid(one_sfz, 16, 1) * 4
        N = N + Mid(one_sfz, 17, 1) * 2
        ' Mod binds before subtraction, so jym is 12 minus the remainder, giving 2 to 12. For
        ' example, remainder 2 gives 10, which becomes "X", and remainder 0 gives 12, which
        ' becomes "1".
        jym = 12 - N Mod 11
        If jym = 10 Then
            jym = "X"
        ElseIf jym = 12 Then
            jym = "1"
        ElseIf jym = 11 Then
            jym = "0"
        End If
        Get_One_SfzYhmCode = jym
    End Function

End Module
End Namespace
