' Helper routines for forms: a file version lookup, a config value that is read and decoded into
' module state, removal of a temporary directory, and validation and formatting of numeric text in
' controls. The control helpers all read Control.Text and test it with IsNumeric. They then either
' rewrite the text in a formatted form or, on bad input, show a message box and often blank the
' field. The file and config routines catch their own exceptions and either return Nothing or show
' a message box, so callers never see an exception from them.
Imports VALLERIA
Namespace Global.AppModules
    Partial Module AppFunctions
        ''' <summary>
        ''' Read by DeleteTempDirectory; when it is Nothing or names no existing folder, nothing is
        ''' deleted.
        ''' </summary>
        Private TempDirPath As String
        Private DecodedConfigValue As String

        ''' <summary>
        ''' Returns Nothing both for a missing file and for any exception, including a file with no
        ''' version resource, where FileVersion is Nothing and ToString throws.
        ''' </summary>
        Friend Function GetFileVersion(ByVal filePath As Object) As String
            Try
                If Not IO.File.Exists(filePath) Then
                    Return Nothing
                End If
                Return FileVersionInfo.GetVersionInfo(filePath).FileVersion.ToString
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Sub LoadConfig()
            Try
                Dim configPath As String = Application.StartupPath & StringLookup.HiddenStringTable.GetHiddenText(777974)
                Dim k As VALLERIA.XmlFiles
                Dim kk As New Xml.XmlDocument
                k = New VALLERIA.XmlFiles(configPath)
                ' The node value is read first and then replaced in place by its decoded form.
                DecodedConfigValue = k.GetNodeValue(StringLookup.HiddenStringTable.GetHiddenText(778006))
                ' If De_Mi throws, DecodedConfigValue keeps the raw node value that was read on the line
                ' above.
                DecodedConfigValue = SharedState.RuntimeState.hc8x3vcglgo.De_Mi(DecodedConfigValue)
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778032) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778068))
            End Try
        End Sub

        Private Sub DeleteTempDirectory()
            Try
                If IO.Directory.Exists(TempDirPath) Then
                    ' Files are removed first because Directory.Delete without the recursive flag
                    ' needs an empty folder; a subfolder still makes it throw, and the catch below
                    ' reports it.
                    DeleteFiles(IO.Directory.GetFiles(TempDirPath))
                    IO.Directory.Delete(TempDirPath)
                End If
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778084) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778120))
            End Try
        End Sub

        Friend Sub DeleteFiles(ByVal files)
            Try
                Dim rToExist As Boolean
                '遍历目录表文件
                For i As Int16 = 0 To UBound(files)
                    '检查文件是否存在
                    rToExist = IO.File.Exists(files(i))
                    If rToExist Then
                        '存在，删除文件
                        IO.File.Delete(files(i))
                    End If
                Next
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778136) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778172))
            End Try
        End Sub

        ''' <summary>
        ''' Text that is not numeric is left as it is; numeric text is replaced by FormatCurrency
        ''' with its defaults, so the current culture's symbol and two decimals apply.
        ''' </summary>
        Public Sub FormatControlCurrency(ByVal ctrl As Object)
            Dim value As Object
            Dim isNum As Boolean
            value = CType(ctrl, Control).Text
            isNum = IsNumeric(value)
            If Not isNum Then Exit Sub
            CType(ctrl, Control).Text = FormatCurrency(value, , , , )
        End Sub


        Public Sub FormatControlNumber(ByVal ctrl As Object)
            Dim value As Object
            Dim isNum As Boolean
            value = CType(ctrl, Control).Text
            isNum = IsNumeric(value)
            If Not isNum Then Exit Sub
            ' CDbl converts the text before formatting, so numeric text in any form IsNumeric
            ' accepts is rewritten in one fixed pattern.
            CType(ctrl, Control).Text = Format(CDbl(value), StringLookup.HiddenStringTable.GetHiddenText(778188))
        End Sub

        '格式化数值
        Public Function RoundAndFormatNum(ByVal value, Optional ByVal digits = 4)
            Dim number As Double
            Dim formatText As String
            Dim result As Object
            Dim isNum As Boolean
            ' digits only chooses the format text, and only the value 2 switches it. Rounding
            ' below is always to four places, whatever digits is.
            formatText = StringLookup.HiddenStringTable.GetHiddenText(778212)
            If digits = 2 Then
                formatText = StringLookup.HiddenStringTable.GetHiddenText(778236)
            End If
            ' Non-numeric input is returned unchanged, as the same object, and is never formatted.
            result = value
            isNum = IsNumeric(result)
            If isNum = True Then
                number = result * 1
                '四舍五入
                number = Math.Round(number, 4)
                '格式化数值
                result = Format(number, formatText)
            End If

            '返回
            Return result
        End Function

        '检查空值
        Public Function IsEmptyOrDbNull(ByVal value) As Boolean
            IsEmptyOrDbNull = True
            If IsDBNull(value) Then Exit Function
            ' Nothing also counts as empty, because Len(Nothing) is 0.
            If Len(value) = 0 Then Exit Function
            IsEmptyOrDbNull = False
        End Function

        '检查输入类型的有效性
        Public Function ValidateNumericInput(ByVal ctrl As Object, Optional ByVal minValue As Double = -1, Optional ByVal maxValue As Double = -1 _
     ) As Boolean
            Dim InputValue As String = ""
            Dim minText As String = ""
            Dim maxText As String = ""
            InputValue = CType(ctrl, Control).Text
            ' Starts as True, so empty text passes without a message.
            ValidateNumericInput = True
            '空值，正确
            If IsEmptyOrDbNull(InputValue) Then Exit Function

            '验证数字格式
            If Not IsNumeric(InputValue) Or Len(InputValue) > 27 Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778256), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778294))
                CType(ctrl, Control).Text = ""
                CType(ctrl, Control).Focus()
                ValidateNumericInput = False
                Exit Function
            End If

            '未设定范围
            If minValue = -1 And maxValue = -1 Then Exit Function

            '检查范围
            If CDbl(InputValue) < minValue Or CDbl(InputValue) > maxValue Then
                minText = Format(minValue, StringLookup.HiddenStringTable.GetHiddenText(778310))
                maxText = Format(maxValue, StringLookup.HiddenStringTable.GetHiddenText(778334))
                '提示内容
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778358) & minText & StringLookup.HiddenStringTable.GetHiddenText(778370) & maxText & StringLookup.HiddenStringTable.GetHiddenText(778376), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778390))
                CType(ctrl, Control).Text = ""
                CType(ctrl, Control).Focus()
                ValidateNumericInput = False
            End If
        End Function

        ''' <summary>
        ''' Unlike ValidateNumericInput, empty text returns False without a message, and any shuxue other
        ''' than 1, -1 or 0 always returns False.
        ''' </summary>
        Public Function ValidateIntegerInput(ByVal ctrl As Object, Optional ByVal shuxue As Integer = 0) As Boolean
            Dim yutext As String = ""
            yutext = CType(ctrl, Control).Text
            ValidateIntegerInput = False
            If IsEmptyOrDbNull(yutext) Then Exit Function

            '验证数字格式
            If Not IsNumeric(yutext) Or Len(yutext) > 15 Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778406), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778444))
                Exit Function
            End If

            '正整数
            If shuxue = 1 Then
                ' The string is compared with a Double, so it is converted to a number first. "3"
                ' equals Int("3") and passes, while "3.5" differs from 3 and fails.
                If CDbl(yutext) > 0 And yutext = Int(yutext) Then
                    ValidateIntegerInput = True
                    Exit Function
                Else
                    MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778460), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778478))
                    ' Failed checks clear the field but do not set focus, and the result stays
                    ' False.
                    CType(ctrl, Control).Text = ""
                End If
            End If

            '负整数
            If shuxue = -1 Then
                If CDbl(yutext) < 0 And yutext = Int(yutext) Then
                    ValidateIntegerInput = True
                    Exit Function
                Else
                    MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778494), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778512))
                    CType(ctrl, Control).Text = ""
                End If
            End If

            '整数
            If shuxue = 0 Then
                ' Zero passes in this mode, although it fails both the positive and the negative
                ' modes.
                If yutext = Int(yutext) Then
                    ValidateIntegerInput = True
                Else
                    MsgBox(StringLookup.HiddenStringTable.GetHiddenText(778528), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(778544))
                    CType(ctrl, Control).Text = ""
                End If
            End If
        End Function

    End Module
End Namespace
