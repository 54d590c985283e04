''' <summary>
''' Records user activity in the SystemLog table and looks up module names per window. Insert first
''' prunes rows older than six months and caps the table size through Delete, then appends one row
''' stamped with the login user and current time. Get_module_name points CurrentDbPath at the log
''' database around each query and then back to the main path, reading results through the shared rs
''' recordset. Errors are shown in a message box rather than raised.
''' </summary>
Public Class clsSystemLogRecord
    Inherits clsDatabaseLink
    Public SystemLog_Source, SystemLog_User
    Public SystemLog_Time
    Public SystemLog_Module, SystemLog_Operation
    Private sql
    Sub init()
        SystemLog_Source = ""
        SystemLog_User = ""
        SystemLog_Time = ""
        SystemLog_Module = ""
        SystemLog_Operation = ""
    End Sub

    Sub Delete(ByVal del_date)
        Try
            ' The cutoff is cut to the day, so rows from earlier days are removed and rows on the
            ' cutoff day are kept.
            sql = "DELETE [SystemLog] FROM [SystemLog] WHERE [SystemLog_Time]<'" + ToDateString(CStr(del_date), "yyyy/MM/dd") + "'"
            SqlExt(sql)
        Catch ex As Exception
            MsgBox("刪除資料有誤。 " + ex.Message, vbExclamation, "記錄系統運作資料")
        End Try
    End Sub
    '記錄系統運作資料
    Sub Insert(ByVal module_name, ByVal operate_way)
        Dim Del_time
        Dim rsAdd As ADODB.Recordset
        Dim Dtimer
        Try

            ' When no user is logged in, the user column gets an empty string.
            Dtimer = LoginUserName
            If IsNothing(Dtimer) Then
                Dtimer = ""
            End If
            Del_time = DateAdd(DateInterval.Month, -6, Today) '6個月前資料清除

            ' The delete only runs when at least one expired row exists.
            sql = "SELECT * FROM [SystemLog] WHERE [SystemLog_Time]<'" + ToDateString(CStr(Del_time), "yyyy/MM/dd") + "'"
            rs = QueryExt(sql)
            If Not rs.EOF Then
                Delete(Del_time)
            End If

            sql = "SELECT * FROM [SystemLog] ORDER BY [SystemLog_Time] ASC"
            rs = QueryExt(sql)
            ' With 9000 rows, Move(8001, 0) from the first row lands on row 8002, and that row's
            ' day becomes the cutoff, so only the oldest rows are dropped.
            If rs.RecordCount > 8001 Then           '如果資料超過最大數量，把較早的資料刪除

                rs.Move(8001, 0)
                Del_time = rs.Fields("SystemLog_Time").Value
                Delete(Del_time)
            End If

            sql = "SELECT * FROM [SystemLog] ORDER BY [SystemLog_Time] ASC"
            rs = QueryExt(sql)
            ' rsAdd is the same recordset as rs, so AddNew appends to the freshly queried table,
            ' and Update writes the row.
            rsAdd = rs
            rsAdd.AddNew()
            rsAdd.Fields("SystemLog_Source").Value = ""
            rsAdd.Fields("SystemLog_User").Value = Dtimer
            rsAdd.Fields("SystemLog_Time").Value = ToDateTimeString(Now)
            rsAdd.Fields("SystemLog_Module").Value = module_name
            rsAdd.Fields("SystemLog_Operation").Value = operate_way
            rsAdd.Update()

            rsAdd = Nothing
            rs.Close()
            rs = Nothing
            DbDisconnect()


        Catch ex As Exception
            MsgBox("系統新增運作資料有誤。 " + ex.Message, vbExclamation, "記錄系統運作資料")
        End Try
    End Sub

    Function Get_module_name(ByVal Win_Name) As Object

        Dim sql1
        Dim Winstr
        Dim RsLength
        Dim a

        Get_module_name = ""
        Try
            If IsNothing(Win_Name) Then
                Get_module_name = ""
                Exit Function
            End If

            sql1 = "SELECT * FROM [SystemLog_module_Info] WHERE [Win_name]='" & Replace(Win_Name & "", "'", "''") & "'"
            CurrentDbPath = LogDbPath
            rs = QueryExt(sql1)
            CurrentDbPath = MainDbPath

            ' When nothing matches, control jumps to exit_function, so rs is still closed and the
            ' connection is released.
            If rs.EOF Then
                Get_module_name = ""
                GoTo exit_function
            End If

            Winstr = rs.Fields("Win_name").Value
            RsLength = Len(Winstr)

            sql1 = "SELECT DISTINCT(Upper([module_name])) AS module_name FROM [SystemLog_module_Info] WHERE ([Win_name]='" & Replace(Winstr & "", "'", "''") & "'"
            ' Adds a prefix match every three characters from 7. For a 15-character name, it adds
            ' prefixes of 7 and 10 characters.
            For a = 7 To RsLength - 3 Step 3
                sql1 = sql1 & " OR [Win_name] Like '" & Replace(Left(Winstr, a), "'", "''") & "*'"
            Next
            sql1 = sql1 & ")"

            CurrentDbPath = LogDbPath
            rs = QueryExt(sql1)
            CurrentDbPath = MainDbPath

            ' The exact-name match found above ensures a first row exists. Later rows are joined
            ' with commas.
            Get_module_name = rs.Fields("module_name").Value
            rs.MoveNext()
            While (Not rs.EOF)
                Get_module_name = Get_module_name & "," & rs.Fields("module_name").Value

                rs.MoveNext()
            End While
exit_function:

            rs.Close()
            rs = Nothing
            DbDisconnect()
        Catch ex As Exception
            MsgBox("取得系統運作資料遺失 " + ex.Message, vbExclamation, "記錄系統運作資料")

        End Try

    End Function

End Class
