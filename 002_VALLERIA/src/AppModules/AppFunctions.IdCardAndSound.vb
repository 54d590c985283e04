' Helpers that turn marker-laden text into formatted numbers or joined path strings, read birth
' date and sex from 15- or 18-character ID numbers, switch a form on or off from a stored setting,
' and play a short assistant sound. The functions are independent and keep no state between calls.
' The last two rely on shared application state: SharedState settings and the main form's default
' instance. The ID functions return the empty string for Nothing or DBNull input, and the numeric
' formatter treats such input as 0.
Imports VALLERIA
Namespace Global.AppModules
Partial Module AppFunctions
    ''' <summary>
    ''' Text containing "&amp;" first has every "+-;|+-" marker removed, while text without "&amp;"
    ''' passes through untouched; either way the value is handed to RoundAndFormatNum with 4.
    ''' </summary>
    Public Function wbWxg4mRcLw(ByVal d As Object) As Object
        Dim res As Object
        Dim str_src As Object
        Dim blnResult As Boolean = IsEmptyOrDbNull(d)
        If blnResult Then
            str_src = 0
        Else
            blnResult = InStr(d, "&") = 0
            If blnResult Then
                str_src = d
            Else
                str_src = Replace(d, "+-;|+-", "")
            End If
        End If
        res = RoundAndFormatNum(str_src, 4)
        Return res
    End Function

    ''' <summary>
    ''' Joins d to a cleaned form of e, with the first matching branch below choosing the suffix;
    ''' both arguments go through DirectCast, so each must be a String or Nothing.
    ''' </summary>
    Public Function MIIxgaDWeyM(ByVal d As Object, _
        ByVal e As Object) As Object
        Dim res As Object
        Dim m As Object
        Dim n As Boolean
        m = Trim(DirectCast(e, String))
        '顺序不能改变
        m = Replace(m, "&", "ZXYX")
        ' This runs after the "&" swap and inserts the same ZXYX token right after each marker.
        m = Replace(m, "+-;|+-", "+-;|+-ZXYX")
        m = Replace(m, " ", "")
        m = Replace(m, " ", "")
        m = Replace(m, " ", "")
        m = Replace(m, "ZOP", "ZXYX")
        m = Replace(m, "ZXG", "ZOXG")
        n = m.ToLower = "+-;|+-"
        If n Then
            res = "" & DirectCast(d, String) & ""
        Else
            n = m.ToLower = "|"
            If n Then
                res = "" & DirectCast(d, String) & ""
            Else
                ' An e that is Nothing or blank ends up here and gives d followed by "&&".
                n = m = ""
                If n Then
                    res = DirectCast(d, String) & "&&"
                Else
                    'UNC 驱动路径保护
                    n = Left(m, 2) = "\\"
                    ' For example, e = "\\srv\share" gives d & "ZMRSK" & "srv\share", with the two
                    ' leading backslashes dropped.
                    If n Then
                        res = DirectCast(d, String) & "ZMRSK" & Right(m, Len(m) - 2) & ""
                    Else
                        ' The prefix test ignores case, but the "R1R" replacement below does not,
                        ' since Replace compares in binary mode by default.
                        n = Left(m, 9).ToLower = "resources"
                        If n Then
                            m = Replace(m, "R1R", "\")
                            ' For example, "resourcesR1Rimg.png" becomes "resources\img.png", and
                            ' dropping the nine prefix characters leaves d & "&&\img.png".
                            res = DirectCast(d, String) & "&&" & Right(m, Len(m) - 9) & ""
                        Else
                            n = Not (InStr(m, "/") = 0)
                            If n Then
                                m = Replace(m, "/", "\")
                                res = DirectCast(d, String) & "" & m & "&&"
                            Else
                                res = DirectCast(d, String) & "" & m & ""
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Returns a Date when the ID yields parsable text, else the empty string; only lengths 15 and
    ''' 18 fill the parts.
    ''' </summary>
    Public Function GetBirthdayFromIdNo(ByVal idNo As Object) As Object
        Dim str_date As Object
        Dim str_month As String, str_day As String
        Dim str_years As String
        Dim strResult As Object
        Dim h As Boolean
        Dim str_src As String()

        str_years = ""
        str_month = ""
        str_day = ""
        strResult = ""
        h = IsEmptyOrDbNull(idNo)
        If Not h Then
            h = Len(idNo) = 18
            If h Then
                ' For example, "110101199003071234" gives year "1990", month "03" and day "07".
                str_years = Mid(idNo, 7, 4)
                str_month = Mid(idNo, 11, 2)
                str_day = Mid(idNo, 13, 2)
            End If
            h = Len(idNo) = 15
            If h Then
                ' The two-digit year is always prefixed with 20, so "90" becomes 2090.
                str_years = "20" & Mid(idNo, 7, 2)
                str_month = Mid(idNo, 9, 2)
                str_day = Mid(idNo, 11, 2)
            End If
            ' Val drops leading zeros, so "03" becomes 3, and parts left empty by other lengths
            ' become 0.
            str_years = Val(str_years)
            str_month = Val(str_month)
            str_day = Val(str_day)
            ReDim str_src(4)
            str_src(0) = str_years
            str_src(1) = "年"
            str_src(2) = str_month
            str_src(3) = "月"
            str_src(4) = str_day
            ' The example joins as "1990年3月7", with no marker after the day.
            str_date = String.Concat(str_src)
            h = Not IsDate(str_date)
            If Not h Then
                strResult = CDate(str_date)
            End If
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' Returns "女:" for an even digit, "男:" for an odd one, and the empty string for other lengths
    ''' or a non-numeric digit.
    ''' </summary>
    Public Function GetSexFromIdNo(ByVal idNo As Object) As Object
        Dim str_date As String
        Dim res As Object
        Dim h As Boolean

        str_date = ""
        res = ""
        h = IsEmptyOrDbNull(idNo)
        If Not h Then
            h = Len(idNo) = 18
            If h Then
                ' In "110101199003071234" the seventeenth character is "3", which is odd, so the
                ' result is "男:".
                str_date = Mid(idNo, 17, 1)
            End If
            h = Len(idNo) = 15
            If h Then
                str_date = Mid(idNo, 15, 1)
            End If
            h = Not IsNumeric(str_date)
            If Not h Then
                str_date = Val(str_date)
                h = IsEmptyOrDbNull(str_date)
                If Not h Then
                    h = CDbl(str_date) Mod 2 = 0
                    If h Then
                        res = "女:"
                    Else
                        res = "男:"
                    End If
                End If
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Calls Enable or Disable on formObj through late binding, chosen by the eighth
    ''' GLARY-separated field of the returned setting.
    ''' </summary>
    Public Sub ApplyFormEnableSetting(ByVal formObj As Object)
        Dim arr() As Object
        Dim obj As Object, item As Object
        Dim blnResult As Boolean
        Try
            Dim res As String = SharedState.GlobalDefinitions.SystemSetting.GetInfo("ChineseNameP", _
                                                                                     "ChineseName", _
                                                                                     "GLARY", CType(1, String))
            arr = Split(res, "GLARY")
            obj = formObj
            ' Fewer than eight fields makes this index throw, so the catch shows the message box
            ' instead.
            item = arr(7)
            '1-启用  0-禁用
            blnResult = item = "1"
            If blnResult Then
                obj.Enable()
            Else
                ' Any value other than "1" or "0" leaves the form as it is.
                blnResult = item = "0"
                If blnResult Then
                    obj.Disable()
                End If
            End If
            obj = Nothing
        Catch ex As Exception
            MsgBox("拷贝控件时出错：" & ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    Public Sub PlayAssistantSound()
        Dim strWavFile As String, intWavLength As Integer
        Try
            Dim objMain As VALLERIA.Frm_Main

            objMain = My.Forms.Frm_Main
            objMain.StopBackgroundSound()
            ' The folder path is joined without a separator, so it must already end with one.
            strWavFile = SharedState.RuntimeState.SoundFolderPath & "Assistant.mp3"
            objMain.PlayBackgroundSound(strWavFile, False, False)
            intWavLength = Environment.TickCount
            ' The wait pumps messages with DoEvents, so the UI stays responsive, but other
            ' handlers can run before this returns.
            Do While (Environment.TickCount - intWavLength) <= 1000
                Application.DoEvents()
            Loop
            objMain = Nothing
        Catch ex As Exception
            MsgBox("播放背景音乐时出错：" & ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub
End Module
End Namespace
