' Validates and converts user input and settings for the data-entry screens. It checks a typed
' number against an item's stored maximum, measures byte length, cleans money strings, turns a
' typed filter fragment into SQL condition text, derives birth date and sex from an ID number, and
' picks table or text display from the option row. The database lookups go through g_gainInfo and
' g_optionInfo, which return a pipe-delimited row that is split and read by position. Each index
' used therefore depends on the order of the field list passed in.
Imports VALLERIA
Imports System.Text
Imports SharedValues

Namespace Global.SystemRoutines
Partial Module GeneralModel


    ''' <summary>
    ''' 输入数字类型后，检查数字是否超过最大值,超过的话给出提示信息
    ''' </summary>
    Function CheckNumMaxValue(ByVal sOther As Object, ByVal Value As Object) As Boolean
        Dim RetStr() As String, MaxValue As Object, tmpValue As Object
        Dim bFunFlag As Boolean

        ' The flag starts True and is cleared only after every check passes, so True means
        ' rejected (not numeric, unknown item, bad maximum, over limit, or exception) and False
        ' means accepted.
        bFunFlag = True
        Try
            If IsNumeric(Value) = False Then
                MsgBox("本科目录入的值不为数字！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Try
            End If

            ' Existence is checked first so that a missing item gets its own message instead of
            ' failing later when the row is split.
            If Not g_gainInfo.In_Db("M_Sys_Item", "Item_Id", sOther) Then
                MsgBox("数据库没有该记录！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Try
            End If

            tmpValue = g_gainInfo.GetInfo("M_Sys_Item", _
                                          "Item_Id", _
                                          "Item_Id|Item_Name|Parent_Item_Id|Item_Remark|Item_Type_Id|Max_Value|Sort_Height|Warned_Flag|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date", _
                                          sOther)

            RetStr = Split(tmpValue, "|")
            ' Index 5 is read as Max_Value, the sixth name in the field list above, so the list
            ' and this index must stay in step.
            MaxValue = RetStr(5)
            If IsNumeric(MaxValue) = False Then
                MsgBox("本科目允许录入的最大值不为数字！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Try
            End If
            ' A maximum of zero or less means no limit. With Max_Value 100, 100 is accepted and
            ' 100.5 is rejected. The *1 forces numeric rather than string comparison of the Object
            ' values.
            If MaxValue * 1 > 0 Then
                If Value * 1 > MaxValue * 1 Then
                    MsgBox("本科目录入的值超过了允许录入的最大值，本科目允许录入的最大值为【" & ChangePrecision(MaxValue, 4) & "】，请重新录入！", MsgBoxStyle.Exclamation, "持家系统提示")
                    Exit Try
                End If
            End If

            bFunFlag = False
        Catch expError As Exception
            ' After an exception the flag is still True, so the value counts as rejected.
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & expError.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return bFunFlag
    End Function

    ''' <summary>
    ''' 获得字符串sString的长度，中文字符占两个字节
    ''' </summary>
    Public Function LenWithDBCS(ByVal sString As Object) As Integer
        Dim lLenWithDBCS As Integer
        Dim nStr() As Byte
        Dim Unicode As System.Text.Encoding

        ' Under a double-byte default code page, each Chinese character encodes to two bytes and
        ' each ASCII character to one, so "ab中" gives 4.
        Unicode = System.Text.Encoding.Default

        nStr = Unicode.GetBytes(CStr(sString))

        lLenWithDBCS = nStr.Length
        LenWithDBCS = lLenWithDBCS

    End Function

    ''' <summary>
    ''' 金额转换，将金额字符串的符号￥除掉，并将格式化成可计算的字符串
    ''' </summary>
    Function ChangeValue(ByVal sMoney As Object) As Object
        Dim sRetVal As Object, sChangeVal As Object, bFind As Boolean

        ' An empty amount becomes 0, so clearing a field still yields a value that can be
        ' calculated.
        bFind = IsEmptyValue(sMoney)
        If bFind = True Then
            '用户删除该金额时给0
            sChangeVal = 0
        Else
            bFind = InStr(CStr(sMoney), "￥") = 0
            If bFind = True Then
                sChangeVal = sMoney
            Else
                sChangeVal = Replace(CStr(sMoney), "￥", "")
            End If
        End If

        ' Every path, including the 0 case and the stripped "￥12.5" → "12.5", goes through
        ' ChangePrecision with 4.
        sRetVal = ChangePrecision(sChangeVal, 4)

        ChangeValue = sRetVal
    End Function

    ''' <summary>
    '''  主要是用于子串内的处理
    ''' </summary>
    Function ChangeConditive(ByVal s As Object) As Object
        Dim sRetVal As Object, a_sSrcStr As Object

        ' The typed text is normalised first: spaced and/or are collapsed, ";", "1=1" and "|" are
        ' removed, doubled double quotes become two single quotes, and "**" becomes "*". The
        ' result is an operator plus a quoted literal that is appended after a column name.
        a_sSrcStr = Trim(s)
        a_sSrcStr = Replace(a_sSrcStr, " and ", "and")
        a_sSrcStr = Replace(a_sSrcStr, " or ", "or")
        a_sSrcStr = Replace(a_sSrcStr, ";", "")
        a_sSrcStr = Replace(a_sSrcStr, "1=1", "")
        a_sSrcStr = Replace(a_sSrcStr, "|", "")
        a_sSrcStr = Replace(a_sSrcStr, """""", "''")
        a_sSrcStr = Replace(a_sSrcStr, "**", "*")

        ' These special cases are tested before quotes are doubled, so "is null" and a bare ''
        ' keep their meaning.
        If a_sSrcStr.ToLower = "is null" Then
            sRetVal = " Is Null "
            GoTo OutFucntion
        End If

        If a_sSrcStr.ToLower = "is not null" Then
            sRetVal = " Is Not Null "
            GoTo OutFucntion
        End If

        If a_sSrcStr = "''" Then
            sRetVal = " = ''"
            GoTo OutFucntion
        End If

        ' Embedded quotes are doubled so they stay inside the SQL literal: O'Neil becomes =
        ' 'O''Neil'.
        a_sSrcStr = Replace(a_sSrcStr, "'", "''")

        ' "!=abc" becomes " <> 'abc'".
        If Left(a_sSrcStr, 2) = "!=" Then
            sRetVal = " <> '" & Right(a_sSrcStr, Len(a_sSrcStr) - 2) & "'"
            GoTo OutFucntion
        End If

        ' "not like a*" becomes " not like 'a%'"; the first nine characters are dropped.
        If Left(a_sSrcStr, 9).ToLower = "not like " Then
            a_sSrcStr = Replace(a_sSrcStr, "*", "%")
            sRetVal = " not like '" & Right(a_sSrcStr, Len(a_sSrcStr) - 9) & "'"
            GoTo OutFucntion
        End If

        ' Any remaining "*" makes it a pattern: "ab*" becomes " like 'ab%'".
        If InStr(a_sSrcStr, "*") <> 0 Then
            a_sSrcStr = Replace(a_sSrcStr, "*", "%")
            sRetVal = " like '" & a_sSrcStr & "'"
            GoTo OutFucntion
        End If

        sRetVal = " = '" & a_sSrcStr & "'"

OutFucntion:
        ChangeConditive = sRetVal
    End Function

    ''' <summary>
    ''' 根据身份证号，获得人员的出生日期
    ''' </summary>
    Function GetBirthday(ByVal s As Object) As Object
        Dim sRetVal As Object, sDateStr As Object
        Dim ArrayRet(4) As String
        Dim sFront1 As String, sFront2 As String, sAfter1 As String

        Dim bError As Boolean

        sFront1 = ""
        sAfter1 = ""
        sFront2 = ""
        sRetVal = ""

        If IsEmptyValue(s) = True Then
            GoTo OutDateChange
        End If

        ' An 18-character number holds yyyymmdd at positions 7–14. A 15-character number holds
        ' yymmdd at positions 7–12, with "19" prepended. Any other length leaves all parts empty.
        If Len(s) = 18 Then
            sFront1 = Mid(s, 7, 4)
            sAfter1 = Mid(s, 11, 2)
            sFront2 = Mid(s, 13, 2)
        End If

        If Len(s) = 15 Then
            sFront1 = "19" + Mid(s, 7, 2)
            sAfter1 = Mid(s, 9, 2)
            sFront2 = Mid(s, 11, 2)
        End If

        ' Val removes leading zeros, so "03" becomes "3". Empty parts become "0", giving "0-0-0",
        ' which fails IsDate.
        sFront1 = CStr(Val(sFront1))
        sAfter1 = CStr(Val(sAfter1))
        sFront2 = CStr(Val(sFront2))

        ArrayRet(0) = sFront1
        ArrayRet(1) = "-"
        ArrayRet(2) = sAfter1
        ArrayRet(3) = "-"
        ArrayRet(4) = sFront2

        sDateStr = String.Concat(ArrayRet)

        '是日期就转成日期格式
        bError = Not IsDate(sDateStr)
        ' A string that is not a valid date, such as month 13, leaves the result as "".
        If bError = False Then
            sRetVal = CDate(sDateStr)
        End If

OutDateChange:
        GetBirthday = sRetVal
    End Function

    ''' <summary>
    ''' 根据身份证号，获得人员的性别
    ''' </summary>
    Function GetPersonSex(ByVal s As Object) As Object
        Dim sRetVal As Object
        Dim sFront1 As String, bFind As Boolean

        sFront1 = ""
        sRetVal = ""

        bFind = IsEmptyValue(s)
        If bFind = True Then
            GoTo OutSexOfPerson
        End If

        ' The sex digit is character 17 of an 18-character number or character 15 of a
        ' 15-character one. For any other length, or a non-numeric character, the result is "".
        If Len(s) = 18 Then
            sFront1 = Mid(s, 17, 1)
        End If

        If Len(s) = 15 Then
            sFront1 = Mid(s, 15, 1)
        End If

        bFind = Not IsNumeric(sFront1)

        If bFind = True Then
            GoTo OutSexOfPerson
        End If

        sFront1 = CStr(Val(sFront1))

        bFind = IsEmptyValue(sFront1)
        If bFind = True Then
            GoTo OutSexOfPerson
        End If

        ' An even digit gives 女 and an odd digit gives 男.
        bFind = CDbl(sFront1) Mod 2 = 0
        If bFind = True Then
            sRetVal = "女"
        Else
            sRetVal = "男"
        End If

OutSexOfPerson:
        GetPersonSex = sRetVal
        Exit Function
    End Function

    ''' <summary>
    ''' 根据系统选项中数据的默认显示方式，以表格或文本方式显示数据
    ''' </summary>
    Sub GetOptionPrintModel(ByVal t As Object)
        Dim ArrOption() As String
        Dim OptionInfo As String
        Dim bFind As Boolean
        Dim p As Object, objView As Object

        Try
            ' Reads the option row with Id 1. Index 7 below is Data_Default_Display, the eighth
            ' field listed.
            OptionInfo = g_optionInfo.GetInfo("M_Sys_Option", _
                                            "Id", _
                                            "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", _
                                            1)

            ArrOption = Split(OptionInfo, "|")

            objView = t

            p = ArrOption(7)

            bFind = p = "表格"
            If bFind = True Then
                ' The calls are late-bound, so t must expose DataViewTable or DataViewText. A
                ' missing method raises an exception that is shown below. Any value other than 表格
                ' or 文本 does nothing.
                Call objView.DataViewTable()
            Else
                bFind = p = "文本"
                If bFind = True Then
                    Call objView.DataViewText()
                End If
            End If

            objView = Nothing

        Catch expError As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & expError.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub

        End Try
    End Sub
End Module
End Namespace
