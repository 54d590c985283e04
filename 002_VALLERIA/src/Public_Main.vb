' Provides helpers for a few tasks: naming the traditional two-hour period for an hour value,
' reading a window's display name or a stored SQL text by key, finding the zodiac sign for a date
' through the shared HuangLi object, and loading a combo box from a stored query. The database
' helpers share the global recordset and connection object. Each one queries, reads the result,
' then closes and clears the recordset and disconnects. FillComboBox first calls GetSqlStr to get
' the query text by name, then runs that text itself. On an error, the message is shown in a box
' and the default empty value is returned.
Partial Module Public_Main

    Function GetShiChen(ByVal d) '地支对应时间对照
        Dim szStr
        ' Non-numeric input returns an empty string before any comparison.
        If Not IsNumeric(d) Then
            GetShiChen = ""
            Exit Function
        End If
        ' Bounds are open and odd-numbered, so each period covers two hours. For example, 7.5
        ' fails "< 7" and matches "< 9", giving 辰时. Values below 1 and values of 23 or more both
        ' give 子时, which wraps across midnight.
        Select Case d
            Case Is < 1
                szStr = "子时"
            Case Is < 3
                szStr = "丑时"
            Case Is < 5
                szStr = "寅时"
            Case Is < 7
                szStr = "卯时"
            Case Is < 9
                szStr = "辰时"
            Case Is < 11
                szStr = "巳时"
            Case Is < 13
                szStr = "午时"
            Case Is < 15
                szStr = "未时"
            Case Is < 17
                szStr = "申时"
            Case Is < 19
                szStr = "酉时"
            Case Is < 21
                szStr = "戌时"
            Case Is < 23
                szStr = "亥时"
            Case Else
                szStr = "子时"
        End Select
        GetShiChen = szStr
    End Function

    Function GetWinSinoName(ByVal d) '读取设置数据
        Dim szStr As Object = ""
        Dim sqlString As String
        Try
            ' Empty input skips the query and returns "".
            If Not IsEmptyValue(d) Then
                PublicVar.gDbState = PublicVar.gDbBusy
                ' Single quotes are doubled so the name stays inside the SQL literal; O'Neil
                ' becomes 'O''Neil'.
                sqlString = "SELECT * FROM M_Win_Info where Win_Name='" & Replace(d & "", "'", "''") & "'"
                PublicVar.gRs = PublicVar.gObjComm.QueryExt(sqlString)
                PublicVar.gDbState = PublicVar.gDbIdle
                ' Only the first matching row is read.
                If Not PublicVar.gRs.EOF Then
                    szStr = PublicVar.gRs.Fields("Sino_Name").Value
                End If
                PublicVar.gRs.Close()
                PublicVar.gRs = Nothing
                PublicVar.gObjComm.DbDisconnect()
            End If
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return szStr
    End Function


    Public Function GetSqlStr(ByVal s As Object) As String
        Dim sqlString As String
        Dim result As String = ""
        Try
            ' DirectCast needs s to be a String at run time; any other type throws, the catch
            ' reports it, and the result stays "".
            sqlString = "Select * From M_Sql_Table where Sql_Name='" & Replace(DirectCast(s, String), "'", "''") & "'"
            PublicVar.gDbState = PublicVar.gDbBusy
            PublicVar.gRs = PublicVar.gObjComm.QueryExt(sqlString)
            PublicVar.gDbState = PublicVar.gDbIdle
            ' With no matching row the result is "", so FillComboBox would run only its suffix.
            If PublicVar.gRs.EOF Then
                result = ""
            Else
                result = PublicVar.gRs.Fields("Sql_Str").Value
            End If
            PublicVar.gRs.Close()
            PublicVar.gRs = Nothing
            PublicVar.gObjComm.DbDisconnect()
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
        Return result
    End Function


    Public Function GetZodiac(ByVal dateString) As Object
        Dim dayN, monthN As Integer
        Dim huangLi As clsHuangLi
        Dim szStr As String = ""
        Try
            If IsDate(dateString) Then
                ' Only the month and day are used; the year does not affect the sign.
                monthN = Month(dateString)
                dayN = DateAndTime.Day(dateString)
                huangLi = PublicVar.gHuangLi
                szStr = huangLi.szodStr(huangLi.sZod(monthN, dayN))
                huangLi = Nothing
            End If
            GetZodiac = szStr
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            GetZodiac = ""
        End Try
    End Function


    Public Function GetTodayZodiac() As Object
        ' Today is passed as text because GetZodiac accepts anything that IsDate recognises.
        Return GetZodiac(FormatDateString(Today, "yyyy-MM-dd"))
    End Function


    Public Sub FillComboBox(ByVal ctrl As Object, ByVal sqlStr As Object, Optional n As String = "")
        Dim strArray As String = "", sqlString As String, _
        combo As ComboBox, s() As Object
        Try
            ' The optional suffix n is appended directly to the stored query text.
            sqlString = GetSqlStr(sqlStr) & n
            PublicVar.gRs = PublicVar.gObjComm.QueryExt(sqlString)
            ' An empty result returns early and leaves the combo box unchanged.
            If PublicVar.gRs.EOF Then
                PublicVar.gRs.Close()
                PublicVar.gRs = Nothing
                PublicVar.gObjComm.DbDisconnect()
                Exit Sub
            End If
            Do While Not PublicVar.gRs.EOF
                ' Column 0 of each row is joined with a leading "|". The Right call then drops the
                ' first character; "|a|b" becomes "a|b". A value containing "|" ends up as several
                ' entries after Split.
                strArray = strArray & "|" & PublicVar.gRs.Fields(0).Value
                PublicVar.gRs.MoveNext()
            Loop
            strArray = Right(strArray, Len(strArray) - 1)
            s = Split(strArray, "|")
            ' ctrl must be a ComboBox, or this assignment throws.
            combo = ctrl
            combo.BeginUpdate()
            combo.DataSource = s
            combo.EndUpdate()
            combo = Nothing
            PublicVar.gRs.Close()
            PublicVar.gRs = Nothing
            PublicVar.gObjComm.DbDisconnect()
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

End Module
