Imports VALLERIA
Imports System.Math
Imports System.IO.Ports
Imports ADODB
Imports Microsoft.Win32
Imports SharedValues

Namespace Global.SystemRoutines
Partial Module AppRoutines

    ''' <summary>
    ''' Runs the query named by SqlName (through GetSqlStr, with sqlSuffix appended), joins the
    ''' first column of each row into one string and binds the split result to cboTarget's
    ''' DataSource. cboTarget must be a ComboBox. Every path closes the shared Rs and disconnects.
    ''' </summary>
    Public Sub FillComboFromSql(ByVal cboTarget As Object, ByVal SqlName As Object, Optional ByVal useAtSeparator As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal sqlSuffix As String = "", Optional ByVal withBlankFirst As Boolean = True)
        Dim ItemList() As Object
        Dim SplitChar As String
        Dim SqlStr As String
        Dim Buffstr As String
        Dim bFlag As Boolean
        Dim kPubTable As ComboBox
        Dim kPubComb As ComboBox
        Buffstr = ""
        SplitChar = "|"
        Try
            SqlStr = GetSqlStr(SqlName) & sqlSuffix

            ' With m set, the database state is marked busy during the query. It is set idle
            ' afterwards whether or not m was set.
            bFlag = m
            If bFlag Then
                RuntimeState.DatabaseState = RuntimeState.DatabaseStateBusy
            End If

            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(SqlStr)
            RuntimeState.DatabaseState = RuntimeState.DatabaseStateIdle

            bFlag = GlobalDefinitions.Rs.EOF
            If bFlag Then
                GlobalDefinitions.Rs.Close()
                GlobalDefinitions.Rs = Nothing
                GlobalDefinitions.DatabaseLink.DbDisconnect()
                ' An empty result still replaces the DataSource, so old items do not stay in the
                ' list.
                ItemList = Split("", SplitChar)
                kPubTable = cboTarget
                kPubTable.BeginUpdate()
                kPubTable.DataSource = ItemList
                kPubTable.EndUpdate()
                kPubTable = Nothing
                Exit Sub
            End If

            ' Using "@" keeps values that contain "|" whole.
            bFlag = useAtSeparator
            If bFlag Then
                SplitChar = "@"
            End If

            Do While Not GlobalDefinitions.Rs.EOF
                ' Each value is prefixed with the separator, so the string starts with one and the
                ' split gives a blank first item: values A and B give "|A|B", then "", "A", "B".
                Buffstr &= SplitChar & GlobalDefinitions.Rs.Fields(0).Value
                GlobalDefinitions.Rs.MoveNext()
            Loop

            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()

            bFlag = Not withBlankFirst
            If bFlag Then
                ' Cutting the leading separator removes that blank item and leaves "A|B".
                Buffstr = Right(Buffstr, Len(Buffstr) - 1)
            End If

            ItemList = Split(Buffstr, SplitChar)
            kPubComb = cboTarget
            kPubComb.BeginUpdate()
            kPubComb.DataSource = ItemList
            kPubComb.EndUpdate()
            kPubComb = Nothing
        Catch obj As Exception
            ' Only an open recordset is closed here, so Close is not called on one the failed
            ' query never opened.
            If GlobalDefinitions.Rs IsNot Nothing AndAlso (GlobalDefinitions.Rs.State And ObjectStateEnum.adStateOpen) <> 0 Then
                GlobalDefinitions.Rs.Close()
                GlobalDefinitions.Rs = Nothing
                GlobalDefinitions.DatabaseLink.DbDisconnect()
            End If
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & obj.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Returns "" for input that is not numeric or whose size reaches about 9.22E+14. Otherwise it
    ''' rounds to two decimals, swaps each digit for its capital, pairs digits with UnitNames
    ''' counted from the right, and then collapses the zeros.
    ''' </summary>
    Function AmountToChineseCapitals(ByVal amount As Object) As String
        Dim i As Long
        Dim UnitPos As Long
        Dim dblValue As Double
        Dim DotPos As Long
        Dim DigitNames As Object
        Dim UnitNames As Object
        Dim NumStr As String
        Dim ResultStr As String
        Dim bFlag As Boolean
        ResultStr = ""
        AmountToChineseCapitals = ""
        Try
            bFlag = Not IsNumeric(amount)
            If bFlag Then Exit Function

            dblValue = CDbl(amount)
            DigitNames = Split("零 壹 贰 叁 肆 伍 陆 柒 捌 玖", " ")
            ' Index 0 is 分, 1 is 角, 2 is 圆, and higher indices climb through the integer places.
            ' The highest index is 16.
            UnitNames = Split("分 角 圆 拾 佰 仟 万 拾 佰 仟 亿 拾 佰 仟 万 拾 佰", " ")

            bFlag = dblValue <= -9.22337203685477E+14 Or dblValue >= 9.22337203685477E+14
            If bFlag Then Exit Function

            NumStr = CStr(Round(dblValue, 2))
            NumStr = Replace(NumStr, "-", "")
            DotPos = InStr(NumStr, ".")
            ' UnitPos ends up as the first digit's unit index plus one. Without a dot, two slots
            ' for 角 and 分 are added, so 100 gives 5. With a dot, it is the length up to one digit
            ' past the dot, so 123.45 gives Len("123.4") = 5.
            If DotPos = 0 Then
                UnitPos = Len(NumStr) + 2
            Else
                UnitPos = Len(Left(NumStr, DotPos + 1))
            End If

            For i = 9 To 0 Step -1
                NumStr = Replace(Replace(NumStr, CStr(i), DigitNames(i)), ".", "")
            Next

            ' The loop bound is fixed at entry, while UnitPos drops by one before each use. For
            ' 123.45 the digits 壹贰叁肆伍 get indices 4 down to 0, giving 壹佰贰拾叁圆肆角伍分. For 100,
            ' positions 4 and 5 lie past the text and are skipped.
            For i = 1 To UnitPos
                UnitPos = UnitPos - 1
                If Mid(NumStr, i, 1) <> "" Then
                    ' If there are more integer digits than units, the loop stops and the
                    ' remaining digits are dropped.
                    If UnitPos > UBound(UnitNames) Then Exit For
                    ResultStr = ResultStr & Mid(NumStr, i, 1) & UnitNames(UnitPos)
                End If
            Next

            If ResultStr = "" Then
                AmountToChineseCapitals = ""
                Exit Function
            End If

            ' The rules run once per character of the starting text so that chained replacements
            ' settle. For 100, 壹佰零拾零圆 becomes 壹佰零零圆, then 壹佰零圆, then 壹佰圆 on the next pass. A
            ' leading 圆 or 零 is stripped, so 0.5 goes from 零圆伍角 to 伍角.
            For i = 1 To Len(ResultStr)
                ResultStr = Replace(ResultStr, "零亿", "亿零")
                ResultStr = Replace(ResultStr, "零万", "万零")
                ResultStr = Replace(ResultStr, "零仟", "零")
                ResultStr = Replace(ResultStr, "零佰", "零")
                ResultStr = Replace(ResultStr, "零拾", "零")
                ResultStr = Replace(ResultStr, "零圆", "圆")
                ResultStr = Replace(ResultStr, "零角", "零")
                ResultStr = Replace(ResultStr, "零零", "零")
                ResultStr = Replace(ResultStr, "亿万", "亿")
                bFlag = (Mid(ResultStr, 1, 1) = "圆" Or Mid(ResultStr, 1, 1) = "零")
                If bFlag Then
                    ResultStr = Mid(ResultStr, 2, Len(ResultStr) - 1)
                End If
            Next

            If DotPos = 1 Then ResultStr = "零圆" & ResultStr
            If dblValue < 0 Then ResultStr = "负" & ResultStr
            ' Whole amounts end with 整, giving 壹佰圆整. Zero always becomes 零圆整, and a negative
            ' amount gets 负 in front.
            If DotPos = 0 Then ResultStr = ResultStr & "整"
            If dblValue = 0 Then ResultStr = "零圆整"

            AmountToChineseCapitals = ResultStr
        Catch obj As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & obj.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns False without a query when tableName is empty. The row is found where keyField
    ''' equals keyValue, trimmed and with single quotes doubled; the other names go into the SQL as
    ''' given. The result reads the Enable_Flag column, so fieldName must select it.
    ''' </summary>
    Function IsRecordEnabled(ByVal fieldName As Object, ByVal tableName As Object, ByVal keyField As Object, ByVal keyValue As Object) As Boolean
        Dim bFlag As Boolean
        Dim mSQL
        bFlag = IsEmptyValue(tableName)
        If bFlag Then
            IsRecordEnabled = False
            Exit Function
        End If
        Try
            mSQL = "Select " & fieldName & " From " & tableName & " Where " & keyField & "='" & Replace(Trim(keyValue), "'", "''") & "'"
            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(mSQL)
            ' No row gives False. A row gives True unless its Enable_Flag equals False.
            bFlag = GlobalDefinitions.Rs.EOF Or _
                        GlobalDefinitions.Rs.BOF

            If bFlag Then
                IsRecordEnabled = False
            Else
                bFlag = (GlobalDefinitions.Rs.Fields("Enable_Flag").Value = False)
                If bFlag Then
                    IsRecordEnabled = False
                Else
                    IsRecordEnabled = True
                End If
            End If

            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()

            Exit Function
        Catch obj As Exception
            ' On failure the message is shown and the function returns its default, False.
            If GlobalDefinitions.Rs IsNot Nothing AndAlso (GlobalDefinitions.Rs.State And ObjectStateEnum.adStateOpen) <> 0 Then
                GlobalDefinitions.Rs.Close()
                GlobalDefinitions.Rs = Nothing
                GlobalDefinitions.DatabaseLink.DbDisconnect()
            End If
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & obj.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Function
        End Try
    End Function

End Module

End Namespace
