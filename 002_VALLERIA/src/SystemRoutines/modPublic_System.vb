' Helpers for form input: deleting the files in a list, listing a directory's files, reformatting
' a text box's contents as money or with four decimals, rounding numeric strings for display, and
' checking control text. The validators start with gfIsBlank, then apply IsNumeric plus a length
' cap, then optional integer or range checks. On failure most of them show a message box and clear
' the control's text, and some return focus to it. Passing -1 for both iMin and iMax means that no
' range is checked, so the range [-1,-1] cannot be requested.
Option Explicit On

Imports VALLERIA
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports ADODB
Imports JRO
Namespace Global.SystemRoutines
Partial Module modPublic_System

    ''' <summary>
    ''' Loops from 0 to UBound and skips names that do not exist. The first exception, such as a
    ''' locked file, ends the loop with a message, and files deleted before it stay deleted.
    ''' </summary>
    Private Sub StrDelete(ByVal AryFileList As Object)
        '**************************************************
        '作  用：删除列表中存在的文件
        '参  数：AryFileList-要删除的文件集合
        '返回值：无
        '**************************************************
        Try
            Dim intI As Short
            Dim bytRet As Boolean
            For intI = 0 To UBound(AryFileList)
                bytRet = IO.File.Exists(AryFileList(intI))
                If bytRet = True Then
                    IO.File.Delete(AryFileList(intI))
                End If


            Next
        Catch ex As Exception
            '发生错误的处理。
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, 48, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns full paths of the files directly in strPath, not subdirectories, as an array that
    ''' StrDelete's loop can index.
    ''' </summary>
    Private Function GetFileList(ByVal strPath As Object) As Array
        '取得目录下的全部文件
        Return IO.Directory.GetFiles(strPath)
    End Function


    ''' <summary>
    ''' The currency symbol and separators come from the current regional settings. Non-numeric text
    ''' is left unchanged.
    ''' </summary>
    Public Sub txtSetMoney(ByVal objTextPic As Object)
        '******************************************************
        '功能：设置货币输入界面风格。
        '入口参数：文本输入框，例如，用户在文本输入框中的输入值为"1900"，
        '本过程将其改为货币格式“1,900.00”
        '返回值：无
        '******************************************************
        Dim strMoney As Object
        With objTextPic
            strMoney = .Text

            If Not IsNumeric(strMoney) Then Exit Sub
            .Text = FormatCurrency(strMoney)

        End With
    End Sub


    ''' <summary>
    ''' With the "0" placeholders, "1900" becomes "1,900.0000" and "0.5" becomes "0.5000".
    ''' Non-numeric text is left as typed.
    ''' </summary>
    Public Sub txtSetCurrency(ByVal objTextPic As Object)
        '******************************************************
        '功能：设置货币输入界面风格。
        '入口参数：文本输入框，例如，用户在文本输入框中的输入值为"1900"，
        '本过程将其改为“1,900.0000”
        '返回值：无
        '******************************************************
        Dim strMoney As Object
        With objTextPic
            strMoney = .Text

            If Not IsNumeric(strMoney) Then Exit Sub
            .Text = Format(CDbl(strMoney), "#,##0.0000")

        End With
    End Sub
    ''' <summary>
    ''' Any iLen other than 2 gives four decimals. The value is rounded to four places first and
    ''' then formatted, so with iLen=2 it is rounded twice: 123.45678 becomes 123.4568 and then
    ''' "123.46". Non-numeric input is returned unchanged.
    ''' </summary>
    Public Function gfStr2Deci(ByVal strNum As Object, Optional ByVal iLen As Object = 4) As Object
        '******************************************************
        '功能：保存金额为“1900.00”时，避免出现“1000.0000009999999”的情况。
        '入口参数：strNum：Double型字符串，如：“1900.000000001”
        '         iLen：精度，为2时保留两位小数，否则保留四位
        '出口参数：“1,900.00”
        '返回值：例，ctrl.Text = gfStr2Deci(123.45678，2)，返回“123.46”
        '******************************************************
        Dim iNum As Double
        Dim strB As String
        Dim strRet As Object
        strB = "#,##0.0000"
        If iLen = 2 Then
            strB = "#,##0.00"
        End If

        strRet = strNum
        If IsNumeric(strRet) Then
            ' Multiplying by 1 converts the string to Double through late binding.
            iNum = strRet * 1
            ' Math.Round defaults to round-half-to-even. "1900.000000001" becomes 1900 and then
            ' "1,900.0000".
            iNum = Math.Round(iNum, 4)
            strRet = Format(iNum, strB)
        End If

        gfStr2Deci = strRet
    End Function
    ''' <summary>
    ''' Only DBNull or a zero-length value counts as blank. A string of spaces such as "  " has
    ''' length 2 and is not blank.
    ''' </summary>
    Public Function gfIsBlank(ByVal ControlArray As Object) As Boolean
        '******************************************************
        '功能：判断控件内容是否为空。
        '入口参数：ControlArray：控件Text值
        '返回值：TRUE或FALSE
        '******************************************************
        Dim varRet As Boolean
        With ControlArray

            If Not IsDBNull(ControlArray) Then
                If Len(ControlArray) = 0 Then
                    varRet = True
                Else
                    varRet = False
                End If

            Else
                varRet = True
            End If

        End With
        gfIsBlank = varRet

    End Function

    ''' <summary>
    ''' Blank text passes with no message. The bounds are inclusive, so with iMin=0 and iMax=100,
    ''' "100" passes and "100.5" fails. If only one bound is -1, the -1 is used as a real limit.
    ''' </summary>
    Public Function gfValidateDouble(ByVal ctrl As Object, Optional ByVal iMin As Double = -1, Optional ByVal iMax As Double = -1) As Boolean
        '******************************************************
        '功能：检查文本框中输入的Double型（包括负数）数字的正确性，文本框为空时返回TRUE
        '要求：当文本框中的值不在iMin~iMax之间时，能够提示用户修改
        '入口参数：ctrl.Value：控件Text的值；
        'iMin、iMax:分别为数字的最小、最大值。
        '返回值：正确，返回TRUE，否则返回FALSE
        '******************************************************
        Dim strNumber As String = ""
        Dim strNumberLeft As String = ""
        Dim strNumberRight As String = ""
        Dim bytRet As Boolean

        strNumber = ctrl.Text
        gfValidateDouble = True
        If gfIsBlank(strNumber) Then
            Exit Function
        End If

        '输入大于27位的数值不允许
        bytRet = Not IsNumeric(strNumber) Or (Len(strNumber) > 27)
        ' The cap is on characters, so separators and the sign count toward the 27.
        If bytRet = True Then
            '输入的不是数字
            MsgBox("请输入数字，且长度不能大于27位！", 48, "持家系统提示")
            ctrl.Text = ""
            ctrl.Focus()
            gfValidateDouble = False
            Exit Function
        End If

        If iMin = -1 And iMax = -1 Then
            '只检查是否是数字
            Exit Function
        End If

        '检查数字是否在[iMin,iMax]之间
        bytRet = CDbl(strNumber) < iMin Or CDbl(strNumber) > iMax
        ' The message shows both bounds with four decimals, such as "0.0000到100.0000".
        If bytRet = True Then
            strNumberLeft = Format(iMin, "#,##0.0000")
            strNumberRight = Format(iMax, "#,##0.0000")
            MsgBox("请输入在" & strNumberLeft & "到" & strNumberRight & "之间的数字", 48, "持家系统提示")
            ctrl.Text = ""
            ctrl.Focus()
            gfValidateDouble = False
            Exit Function
        End If

    End Function
    ''' <summary>
    ''' Unlike the other validators, blank text returns False, with no message. Non-numeric or
    ''' too-long text shows a message but keeps the text. An iR other than 1, -1 or 0 returns False
    ''' silently. Failures below clear the text but do not move focus.
    ''' </summary>
    Public Function gfValidateInteger(ByVal ctrl As Object, Optional ByVal iR As Integer = 0) As Boolean
        '******************************************************
        '功能：检查文本框中输入的整数的正确性，若文本框为空时，也不能通过检查
        '入口参数：ctrl.Value：控件Text的值；
        ' iR：1要求正整数，-1要求负整数，0要求整数。
        '返回值：正确，返回TRUE，否则返回FALSE
        '******************************************************
        Dim strNum As String = ""
        Dim bytRet As Boolean

        strNum = ctrl.Text
        gfValidateInteger = False
        If gfIsBlank(strNum) Then Exit Function

        bytRet = Not IsNumeric(strNum) Or Len(strNum) > 15
        If bytRet = True Then
            MsgBox("请输入数字，且长度不能大于15位！", 48, "持家系统提示")
            Exit Function
        End If

        If iR = 1 Then
            ' The value passes only when Int leaves it unchanged: "7" passes and "7.5" fails. Zero
            ' fails here and in the negative branch.
            If CDbl(strNum) > 0 And strNum = Int(strNum) Then
                gfValidateInteger = True
                Exit Function
            End If
            MsgBox("请输入正整数！", 48, "持家系统提示")
            ctrl.Text = ""
        End If

        If iR = -1 Then
            If CDbl(strNum) < 0 And strNum = Int(strNum) Then
                gfValidateInteger = True
                Exit Function
            End If
            MsgBox("请输入负整数！", 48, "持家系统提示")
            ctrl.Text = ""
        End If

        If iR = 0 Then
            If strNum = Int(strNum) Then
                gfValidateInteger = True
                Exit Function
            End If
            MsgBox("请输入整数！", 48, "持家系统提示")
            ctrl.Text = ""
        End If

    End Function

    ''' <summary>
    ''' A non-blank sValue is checked instead of the control's text, yet a failure still clears the
    ''' control. Blank input returns True.
    ''' </summary>
    Public Function gfValidateNumber(ByVal ctrl As Object, Optional ByVal iMin As Double = -1, Optional ByVal iMax As Double = -1, Optional ByVal sValue As String = "", Optional ByVal bInteger As Boolean = False, Optional ByVal bEqual As Boolean = False) As Boolean
        '******************************************************
        '功能：检查文本框中输入的Double型（包括负数）数字的正确性，为空时返回TRUE
        '要求：当文本框中的值不在iMin~iMax之间时，能够提示用户修改
        '入口参数：ctrl.Value：控件Text的值；
        'iMin、iMax:分别为数字的最小、最大值。
        'sValue：不为空时检查该值，否则检查控件Text的值
        'bInteger：是否必须为整数；bEqual：是否允许等于iMin、iMax
        '返回值：正确，返回TRUE，否则返回FALSE
        '******************************************************
        Dim vText As String, sFormat As String, sMax As String
        Dim bQueue As Boolean, bQueue1 As Boolean
        gfValidateNumber = True
        Try
            sFormat = ""
            vText = ""
            sMax = ""
            If gfIsBlank(sValue) Then
                sFormat = ctrl.Text
            Else
                sFormat = sValue
            End If
            If gfIsBlank(sFormat) Then Exit Function

            bQueue1 = Not IsNumeric(sFormat) Or (Len(sFormat) > 15)
            If bQueue1 Then
                '输入的不是数字
                MsgBox("请输入数字，且长度不能大于15位！", 48, "持家系统提示")
                ctrl.Text = ""
                ctrl.Focus()
                gfValidateNumber = False
                Exit Function
            End If

            ' Returning here also skips the bInteger check, so whole numbers are enforced only
            ' when a range is given.
            If iMin = -1 And iMax = -1 Then
                '只检查是否是数字
                Exit Function
            End If

            '检查是否为整数
            If bInteger Then
                If Int(sFormat) <> sFormat Then
                    MsgBox("您输入的不是整数，请输入整数！", 48, "持家系统提示")
                    ctrl.Text = ""
                    ctrl.Focus()
                    gfValidateNumber = False
                    Exit Function
                End If
            End If

            '检查数字是否在(iMin,iMax)之间
            bQueue = CDbl(sFormat) <= iMin Or CDbl(sFormat) >= iMax
            ' bEqual swaps in the inclusive test, so "0" and "10" would pass.
            If bEqual Then
                bQueue = CDbl(sFormat) < iMin Or CDbl(sFormat) > iMax
            End If


            If bQueue Then
                vText = Format(iMin, "#,##0.0000")
                sMax = Format(iMax, "#,##0.0000")
                MsgBox("请输入" & vText & "到" & sMax & "之间的数字", 48, "持家系统提示")
                ctrl.Text = ""
                ctrl.Focus()
                gfValidateNumber = False
                Exit Function
            End If
        Catch ex As Exception
            '发生错误的处理。
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, 48, "持家系统提示")
        End Try
    End Function
End Module

End Namespace
