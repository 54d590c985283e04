' Validates and normalises text typed into Windows Forms controls, reporting every problem in a
' message box instead of raising it. GetSafeText trims a control's text, removes or rewrites
' certain character sequences, and writes the result back to the control. CleanFormControls runs
' that step on each non-empty TextBox and ComboBox placed directly on a form, then blanks any
' value made only of asterisks. CheckTextLength clears over-long entries, and CheckIdCard checks
' an ID number's length, digits, derived birthday, region lookup and check character.
Imports VALLERIA
Namespace Global.SystemRoutines
Partial Module AppRoutines

#Region "从FROM窗口中得到字索GETFROMCONTROLS"
    Function GetSafeText(ByVal d As Object) As String '从FROM窗口中得到字索
        Dim r As String, f As String
        r = ""
        Try
            If IsDBNull(CType(d, Control).Text) Then
                '进行判断Null
                r = ""
            ElseIf IsEmptyValue(CType(d, Control).Text) Then
                '判断是否为空
                r = ""
            Else
                ' Over 50000 characters, the message is shown and r stays "", leaving the
                ' control's text untouched.
                If Len(CType(d, Control).Text) > 50000 Then
                    '首先进行长度验证 判断长度是否大于50000
                    MsgBox("长度不能大于50000！", vbExclamation + vbOKOnly, "持家系统提示")
                Else
                    f = CType(d, Control).Text
                    f = Trim(f)
                    ' These replacements also drop the surrounding spaces, so "a and b" becomes
                    ' "aandb". Each Replace runs over the result of the previous one, in this
                    ' order.
                    f = Replace(f, " and ", "and")
                    f = Replace(f, " or ", "or")
                    f = Replace(f, ";", "")
                    f = Replace(f, "1=1", "")
                    f = Replace(f, "|", "")
                    f = Replace(f, "@", "")
                    f = Replace(f, "<", "")
                    f = Replace(f, ">", "")
                    ' A single quote becomes a double-quote character, so O'Neil becomes O"Neil.
                    f = Replace(f, "'", """")
                    f = Replace(f, "%20", "")

                    r = f
                    CType(d, Control).Text = f
                End If
            End If
        Catch exc As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbNewLine & exc.Message, vbExclamation + vbOKOnly, "持家系统提示")
        End Try
        Return r
    End Function
#End Region


#Region "-FROM控件清空"
    Sub CleanFormControls(ByVal d As Object)
        Dim SN As Boolean, isInput As Boolean, isAllStar As Boolean
        Dim i As Object, value As Object, r As Object
        Dim f As Form
        Dim child As Control
        f = d
        ' Only the form's direct children are visited, so controls inside panels or group boxes
        ' are not reached.
        For Each child In f.Controls
            isInput = child.GetType().Equals(GetType(TextBox)) Or child.GetType().Equals(GetType(ComboBox))
            If isInput Then
                SN = Not IsEmptyValue(child.Text) And child.Name <> "rtbDataView"
                If SN Then
                    '判断为文本且不为空时 才处理
                    value = GetSafeText(child)
                    ' Starts True, so a value that sanitizing left empty also ends up as "".
                    isAllStar = True

                    ' Stops at the first character that is not an asterisk: "***" is cleared,
                    ' while "**a" is kept.
                    For i = 1 To Len(value) Step 1
                        r = Mid(value, i, 1)
                        If r <> "*" Then
                            isAllStar = False
                            Exit For
                        End If
                    Next

                    '判断是*时赋空值
                    If isAllStar Then
                        value = ""
                    End If
                    child.Text = value
                End If
            End If
        Next
        f = Nothing

    End Sub
#End Region

#Region "文本输入长度校验"
    Function CheckTextLength(ByVal d As Object) As Boolean '文本输入长度校验
        Dim f As Form, r As Control
        Dim SN As Boolean, hasText As Boolean, tooLong As Boolean, found As Boolean
        found = False
        f = d
        ' The loop never stops early. Each offending control gets its own message and is cleared
        ' and focused, so focus ends on the last one found.
        For Each r In f.Controls
            SN = r.GetType().Equals(GetType(TextBox)) Or r.GetType().Equals(GetType(ComboBox))
            If SN Then
                hasText = Not IsEmptyValue(r.Text)
                If hasText Then
                    '判断长度是否大于200
                    tooLong = r.Name <> "txtRemark" And r.Name <> "rtbDataView" And Len(r.Text) > 200
                    If tooLong Then
                        MsgBox("输入文本长度不能大于200", vbExclamation + vbOKOnly, "持家系统提示")
                        r.Text = ""
                        r.Focus()
                        found = True
                    End If
                End If
            End If
        Next
        f = Nothing
        ' True means at least one field was too long and has been cleared.
        CheckTextLength = found

    End Function
#End Region

#Region "身份校验"
    Function CheckIdCard(ByVal d As Object) As Boolean '身份校验
        Dim SN As Boolean
        Dim bad As Boolean
        Dim newId As Object
        ' Defaults to True, so an empty ID passes. Each failing check sets False before leaving.
        CheckIdCard = True

        If IsEmptyValue(d) Then
            Exit Function
        End If

        SN = Not (Len(d) = 18) And Not (Len(d) = 15)
        If SN Then
            MsgBox("身份证号码应为18或15位！", vbExclamation + vbOKOnly, "持家系统提示")
            CheckIdCard = False
            Exit Function
        End If

        SN = Len(d) = 18
        If SN Then
            ' Only the first 17 characters must be numeric; the 18th is compared later against the
            ' computed check code.
            bad = Not IsNumeric(Left(d, 17))
            If bad Then
                MsgBox("18位身份证号码除最后一位可以为字母外，其他应为数字！", vbExclamation + vbOKOnly, "持家系统提示")
                CheckIdCard = False
                Exit Function
            End If
        Else
            bad = Not IsNumeric(d)
            If bad Then
                MsgBox("身份证号码应为数字！", vbExclamation + vbOKOnly, "持家系统提示")
                CheckIdCard = False
                Exit Function
            End If
        End If

        ' Fails if either the birthday derived from the number or the region lookup comes back
        ' empty.
        bad = IsEmptyValue(GeneralModel.GetBirthday(d)) Or IsEmptyValue(AppModules.winApp.Get_One_SfzDqdm(d))
        If bad Then
            MsgBox("身份证号码有误，请检查！", vbExclamation + vbOKOnly, "持家系统提示")
            CheckIdCard = False
            Exit Function
        End If

        bad = Len(d) = 18
        If bad Then
            ' Upper-casing makes a lowercase last letter match the check code. A mismatch sets
            ' False but still shows only this message.
            SN = UCase(Mid(d, 18, 1)) <> CStr(GetIdCardCheckCode(d))
            If SN Then
                MsgBox("身份证号码校验错误，请检查！", vbExclamation + vbOKOnly, "持家系统提示")
                CheckIdCard = False
            End If
        Else
            ' A 15-character number still passes, and the user is shown its 18-character form:
            ' 123456780101123 becomes 123456, then "19", then 780101123, then the check character.
            newId = Left(d, 6) & "19" & Right(d, 9) & CStr(GetIdCardCheckCode(d))
            MsgBox("升位成18位的身份证号码是【" & newId & "】", vbExclamation + vbOKOnly, "持家系统提示")
        End If
    End Function
#End Region

End Module
End Namespace
