' Reads data through the shared AppCommon.Globals connection, recordset and cursor mode to return
' one stored value, fill combo boxes, and find a zodiac sign for a date. Both fill routines first
' call GetSingleValue to fetch SQL text from the named table. They append the suffix, run that
' query, and bind its first-column values to the combo as a string array. Every routine reuses the
' one shared recordset, so it closes and clears it and disconnects before the next query opens it
' again.
Imports VALLERIA
Namespace Global.AppModules
Partial Module DbFunctions
    Public Function GetSingleValue(ByVal tableName) As String
        GetSingleValue = ""
        Try
            ' Only the first row's second column (index 1) is read, so the table must have at
            ' least two columns.
            Dim s As String = "select * from " & tableName
            ' The client cursor applies to this one query only and is reset straight after; the
            ' catch resets it too, so a failure doesn't leave it switched.
            AppCommon.Globals.CursorMode = AppCommon.Globals.CursorModeClient
            AppCommon.Globals.Rs = AppCommon.Globals.Db.QueryExt(s)
            AppCommon.Globals.CursorMode = AppCommon.Globals.CursorModeDefault
            If Not AppCommon.Globals.Rs.EOF Then
                GetSingleValue = AppCommon.Globals.Rs(1).Value
            Else
                ' An empty table gives "", which the fill routines then run as an empty SQL
                ' string.
                GetSingleValue = ""
            End If

            AppCommon.Globals.Rs.Close()
            AppCommon.Globals.Rs = Nothing
            AppCommon.Globals.Db.DbDisconnect()
        Catch ex As Exception
            MsgBox("获取单个值错误：" & ex.Message, MsgBoxStyle.Exclamation, "数据库操作")
            AppCommon.Globals.CursorMode = AppCommon.Globals.CursorModeDefault
            If AppCommon.Globals.Rs IsNot Nothing Then
                AppCommon.Globals.Rs.Close()
                AppCommon.Globals.Rs = Nothing
            End If
            AppCommon.Globals.Db.DbDisconnect()
        End Try
    End Function

    Public Function GetZodiacSign(ByVal dateValue) As Object
        Dim sz As String = ""
        Try
            If IsDate(dateValue) Then
                Dim Rws As VALLERIA.clsHuangLi
                Dim Mws As Integer = Month(dateValue)
                Dim Day As Integer = DateAndTime.Day(dateValue)
                Rws = AppCommon.Globals.HuangLi
                ' sZod maps month and day to an index, and szodStr turns that index into the sign
                ' text; the year is ignored.
                sz = Rws.szodStr(Rws.sZod(Mws, Day))
                Rws = Nothing
            End If
            ' Input that isn't a date returns "" without an error.
            GetZodiacSign = sz
        Catch ex As Exception
            MsgBox("获取层区块数 时发生了错误:" & ex.Message, MsgBoxStyle.Exclamation, "获取层区块数")
            GetZodiacSign = ""
            Exit Function
        End Try
    End Function

    Public Function GetTodayZodiac()
        ' Today is formatted to text, and IsDate in GetZodiacSign parses it back.
        Return GetZodiacSign(FormatDateString(Today, "yyyy-MM-dd"))
    End Function

    '填充一个自己的值
    Public Sub FillComboBox(ByVal combo As Object, ByVal tableName As Object, Optional ByVal sqlSuffix As String = "")
        Dim sql As String
        Dim s As String = ""
        Try
            ' The stored value is used as SQL text, and sqlSuffix is appended directly, such as a
            ' WHERE or ORDER BY clause. Unlike FillComboBoxEx, this query runs in the default
            ' cursor mode.
            sql = GetSingleValue(tableName) & sqlSuffix
            Dim r As ComboBox
            Dim ss() As String
            AppCommon.Globals.Rs = AppCommon.Globals.Db.QueryExt(sql)
            ' An empty result leaves the combo's current items unchanged.
            If AppCommon.Globals.Rs.EOF Then
                AppCommon.Globals.Rs.Close()
                AppCommon.Globals.Rs = Nothing
                AppCommon.Globals.Db.DbDisconnect()
                Exit Sub
            End If
            Do While AppCommon.Globals.Rs.EOF = False
                ' Each value gets a leading comma, which Right drops below: rows A and B give "A,B".
                s = s & "," & AppCommon.Globals.Rs(0).Value
                AppCommon.Globals.Rs.MoveNext()
            Loop

            s = Right(s, Len(s) - 1)
            ' A value that contains a comma becomes separate items.
            ss = Split(s, ",")
            r = combo
            r.BeginUpdate()
            r.DataSource = ss
            r.EndUpdate()
            r = Nothing
            AppCommon.Globals.Rs.Close()
            AppCommon.Globals.Rs = Nothing
            AppCommon.Globals.Db.DbDisconnect()

        Catch ex As Exception
            MsgBox("填充一个自己的值时 发生了错误:" & ex.Message, MsgBoxStyle.Exclamation, "章节设置")
            Exit Sub
        End Try
    End Sub


    '填充一个自己的值，
    Public Sub FillComboBoxEx(ByVal combo As Object, ByVal tableName As Object, Optional ByVal altDelimiter As Boolean = False, Optional ByVal clientCursor As Boolean = False, Optional ByVal sqlSuffix As String = "", Optional ByVal keepBlank As Boolean = True)
        Dim sql As String
        Dim s As String = ""
        Dim delChar As String = "," '分割符

        Try
            sql = GetSingleValue(tableName) & sqlSuffix

            Dim ss() As String
            If clientCursor Then
                AppCommon.Globals.CursorMode = AppCommon.Globals.CursorModeClient
            End If
            AppCommon.Globals.Rs = AppCommon.Globals.Db.QueryExt(sql)
            AppCommon.Globals.CursorMode = AppCommon.Globals.CursorModeDefault
            Dim cb, cb2 As ComboBox

            If Not AppCommon.Globals.Rs.EOF Then
                ' The "|" delimiter keeps values that contain commas whole.
                If altDelimiter Then
                    delChar = "|"
                End If
                While AppCommon.Globals.Rs.EOF = False
                    s &= delChar & AppCommon.Globals.Rs(0).Value
                    AppCommon.Globals.Rs.MoveNext()
                End While
                AppCommon.Globals.Rs.Close()
                AppCommon.Globals.Rs = Nothing
                AppCommon.Globals.Db.DbDisconnect()
                ' With keepBlank True the leading delimiter stays, so rows A and B give "|A|B" and
                ' the items "", "A", "B", with a blank first entry.
                If Not keepBlank Then
                    s = Right(s, Len(s) - 1)
                End If
                ss = Split(s, delChar)
                cb = combo
                cb.BeginUpdate()
                cb.DataSource = ss
                cb.EndUpdate()
                cb = Nothing
                Return
            End If

            AppCommon.Globals.Rs.Close()
            AppCommon.Globals.Rs = Nothing
            AppCommon.Globals.Db.DbDisconnect()
            ' Splitting "" gives one empty string, so an empty result shows a single blank item,
            ' unlike FillComboBox, which leaves the combo as it was.
            ss = Split("", delChar)
            cb2 = combo
            cb2.BeginUpdate()
            cb2.DataSource = ss
            cb2.EndUpdate()
            cb2 = Nothing
        Catch ex As Exception
            MsgBox("填充一个自己的值时 发生了错误:" & ex.Message, MsgBoxStyle.Exclamation, "章节设置")
            Exit Sub
        End Try
    End Sub


End Module
End Namespace
