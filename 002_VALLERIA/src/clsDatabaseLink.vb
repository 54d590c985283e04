Imports System.IO

''' <summary>
''' Keeps two ADO connections to the Jet file at LuJingText: CookConnection when it equals
''' MainDbPath, CookApiConnection when it equals BackPath. RS, used by most methods here, is not a
''' local. Running another query between a QueryExt and its RS.Close replaces it.
''' </summary>
Public Class clsDatabaseLink

    Private Const EncodedText As String = "zK4gDM4IzK5YTN3siMzEjN3MzMwMzK3MzMwMzK4ATM0E"

    ''' <summary>
    ''' Set only after Open succeeds. A failed open leaves it False, and the next call tries again
    ''' with a new Connection object.
    ''' </summary>
    Dim IsDbConnected As Boolean '数据库是否已连接
    Dim IsDbApiConnected As Boolean '数据库是否已连接
    ''' <summary>
    ''' Raised by each DbControlForAcessApi call and reset to 0 whenever both connections are
    ''' closed.
    ''' </summary>
    Dim CountDbConnect As Integer
    ''' <summary>
    ''' With the limit at 0, the test in DbDisconnect is always true. Every DbDisconnect closes both
    ''' connections, and each public query or command reopens.
    ''' </summary>
    Const CountDbConnectMax As Integer = 0
    Dim CookConnection As ADODB.Connection
    Dim CookApiConnection As ADODB.Connection
    Dim SaveFailed As Boolean 'Set when the last Insert or Update wrote nothing

    ''' <summary>
    ''' Opens CookConnection unless it is already open. A failure is shown in a message box and not
    ''' raised, so the caller's next command on the connection is what fails and gets reported.
    ''' </summary>
    Private Sub DbConnect()
        Dim Tmp_DbPwd, Tmp_Pwd As Object
        Dim ConnectStr As String

        ' Returning early keeps an open connection from being replaced by a new unopened object.
        If IsDbConnected Then Exit Sub

        CookConnection = New ADODB.Connection
        Tmp_DbPwd = RegCoder.Product_Reg_Encode(RegCoder.My_Decode(My_DatabasePwd))
        Tmp_Pwd = RegCoder.My_Decode(My_DatabasePwd)

        ConnectStr = "provider=Microsoft.Jet.OLEDB.4.0;"
        ConnectStr &= ""
        ConnectStr &= "data source=" & LuJingText
        ConnectStr &= ";Jet OLEDB:Database Password='" & Tmp_DbPwd & "'"
        ConnectStr &= "" & DbSystemPath & ""
        ConnectStr &= ""
        ConnectStr &= "" & Tmp_Pwd & ""

        Try
            CookConnection.Open(ConnectStr)
        Catch ex As Exception
            MsgBox("数据库连接失败." & vbCrLf & ex.Message, vbExclamation, ERRRR)
            Exit Sub
        End Try
        IsDbConnected = True
    End Sub

    ''' <summary>
    ''' Same steps, connection and flag as DbConnect. DbControlForAcessApi picks between the two by
    ''' Is_Alter_Table.
    ''' </summary>
    Private Sub DbConnectDefault()
        Dim Tmp_DbPwd, Tmp_Pwd As Object
        Dim ConnectStr As String

        If IsDbConnected Then Exit Sub

        CookConnection = New ADODB.Connection
        Tmp_DbPwd = RegCoder.Product_Reg_Encode(RegCoder.My_Decode(My_DatabasePwd))
        Tmp_Pwd = RegCoder.My_Decode(My_DatabasePwd)

        ConnectStr = "provider=Microsoft.Jet.OLEDB.4.0;"
        ConnectStr &= ""
        ConnectStr &= "data source=" & LuJingText
        ConnectStr &= ";Jet OLEDB:Database Password='" & Tmp_DbPwd & "'"
        ConnectStr &= "" & DbSystemPath & ""
        ConnectStr &= ""
        ConnectStr &= "" & Tmp_Pwd & ""

        Try
            CookConnection.Open(ConnectStr)
        Catch ex As Exception
            MsgBox("数据库连接失败." & vbCrLf & ex.Message, vbExclamation, ERRRR)
            Exit Sub
        End Try
        IsDbConnected = True
    End Sub

    ''' <summary>
    ''' Same steps as DbConnect, but for CookApiConnection and its own flag.
    ''' </summary>
    Private Sub DbApiConnect()
        Dim Tmp_DbPwd, Tmp_Pwd As Object
        Dim ConnectStr As String

        If IsDbApiConnected Then Exit Sub

        CookApiConnection = New ADODB.Connection
        Tmp_DbPwd = RegCoder.Product_Reg_Encode(RegCoder.My_Decode(My_DatabasePwd))
        Tmp_Pwd = RegCoder.My_Decode(My_DatabasePwd)

        ConnectStr = "provider=Microsoft.Jet.OLEDB.4.0;"
        ConnectStr &= ""
        ConnectStr &= "data source=" & LuJingText
        ConnectStr &= ";Jet OLEDB:Database Password='" & Tmp_DbPwd & "'"
        ConnectStr &= "" & DbSystemPath & ""
        ConnectStr &= ""
        ConnectStr &= "" & Tmp_Pwd & ""

        Try
            CookApiConnection.Open(ConnectStr)
        Catch ex As Exception
            MsgBox("数据库连接失败." & vbCrLf & ex.Message, vbExclamation, ERRRR)
            Exit Sub
        End Try
        IsDbApiConnected = True
    End Sub

    ''' <summary>
    ''' If Close raises, the flag stays True and the object is kept, so a later call retries the
    ''' close.
    ''' </summary>
    Private Sub DbDisconnect_Core()
        '数据库断开连接的前提
        If IsDbConnected = False Then Exit Sub
        Try
            CookConnection.Close()
            CookConnection = Nothing
            IsDbConnected = False
        Catch ex As Exception
            MsgBox("连接数据库时出错." & vbCrLf & ex.Message, vbExclamation, ERRRR)
        End Try
    End Sub

    Private Sub DbApiDisconnect_Core()
        If (IsDbApiConnected = False) Then Exit Sub
        Try
            CookApiConnection.Close()
            CookApiConnection = Nothing
            IsDbApiConnected = False
        Catch ex As Exception
            MsgBox("连接数据库时出错." & vbCrLf & ex.Message, vbExclamation, ERRRR)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the connection that matches LuJingText. A missing file closes the main form and
    ''' returns before the count changes. A path matching neither BackPath nor MainDbPath opens
    ''' nothing.
    ''' </summary>
    Private Sub DbControlForAcessApi()
        Try
            If (System.IO.File.Exists(LuJingText) = False) Then
                MsgBox("", vbExclamation, ERRRR)
                ' The flag and tray icon are handled before Close, so they are already set when
                ' the form closes.
                With Frm_Main
                    .DirectQuitApplication = True
                    .NotifyIcon1.Dispose()
                End With
                Frm_Main.Close()
                Exit Sub
            End If

            CountDbConnect = CountDbConnect + 1

            If (LuJingText = BackPath) Then
                DbApiConnect()
            End If

            ' If BackPath and MainDbPath are equal, both connections are opened.
            If (LuJingText = MainDbPath) Then
                If Is_Alter_Table Then
                    DbConnect()
                Else
                    DbConnectDefault()
                End If
            End If
        Catch ex As Exception
            MsgBox("连接数据库时出错." & vbCrLf & ex.Message, vbExclamation, ERRRR)
        End Try
    End Sub

    Public Sub DbDisconnect()
        If (CountDbConnect >= CountDbConnectMax) Then
            CountDbConnect = 0
            DbDisconnect_Core()
            DbApiDisconnect_Core()
        End If
    End Sub

    '数据库API断开
    Public Sub DbApiDisconnect()
        ' Closes both connections whatever CountDbConnect holds.
        CountDbConnect = 0
        DbDisconnect_Core()
        DbApiDisconnect_Core()
    End Sub

    ''' <summary>
    ''' Runs a statement that returns no rows. Errors are shown and not raised, so callers cannot
    ''' tell a failed statement from a successful one. On error DbDisconnect is skipped, and the
    ''' connection stays open until the next disconnect.
    ''' </summary>
    Public Sub SqlExt(ByVal Tmpsqlstmt As String)

        Dim dbCommand As New ADODB.Command()

        Try
            DbControlForAcessApi()
            ' A path matching neither case leaves ActiveConnection unset. Execute then raises and
            ' the handler reports it.
            If (LuJingText = BackPath) Then
                dbCommand.ActiveConnection = CookApiConnection
            End If
            If (LuJingText = MainDbPath) Then
                dbCommand.ActiveConnection = CookConnection
            End If

            dbCommand.CommandText = Tmpsqlstmt
            dbCommand.Execute()

            dbCommand = Nothing

            DbDisconnect()

        Catch ex As Exception
            MsgBox("连接数据库时出错." & vbCrLf & ex.Message, vbExclamation, ERRRR)
        End Try
    End Sub

    ''' <summary>
    ''' Returns an open recordset bound to the live connection, so it does not disconnect. The
    ''' caller closes the recordset and then calls DbDisconnect. On any error it returns Nothing.
    ''' </summary>
    Public Function QueryExt(ByVal Tmpsqlstmt As String) As ADODB.Recordset
        Dim rsResult As ADODB.Recordset
        Dim rsnew As ADODB.Recordset
        rsnew = New ADODB.Recordset()
        rsResult = Nothing
        Try
            DbControlForAcessApi()

            If (LuJingText = BackPath) Then
                rsnew.ActiveConnection = CookApiConnection
            End If
            If (LuJingText = MainDbPath) Then
                rsnew.ActiveConnection = CookConnection
            End If

            rsnew.CursorType = ADODB.CursorTypeEnum.adOpenDynamic
            rsnew.LockType = ADODB.LockTypeEnum.adLockOptimistic
            ' A client-side cursor is always static in ADO, whatever CursorType asks for. It is
            ' what lets Add_Column_In_Table_Water edit rows and send them with UpdateBatch.
            rsnew.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsnew.Open(Tmpsqlstmt)
            rsResult = rsnew

        Catch ex As Exception
            MsgBox("连接数据库时出错." & vbCrLf & ex.Message, vbExclamation, ERRRR)
        End Try
        Return rsResult
    End Function

    '根据 Tmp_FieldId_Name, Tmp_Field_Name 来获取指定的 Tmp_Field_Name 信息
    Public Function GetInfo(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Id As String) As String
        ' Returns the listed fields of the first matching row, each followed by Tmp_FieldD_mark.
        ' Example: Tmp_Field_Name "A|B", with values 1 and 2, gives "1|2|".
        ' No row, or an error, gives "".
        Dim TmpStr As String = ""

        Dim TmpSplitArr() As Object
        Dim TmpSqlStr As String

        Dim TmpFieldName As Object
        Dim TmpFieldValue As Object
        Dim TmpLValue As Integer
        Dim TmpHValue As Integer

        GetInfo = ""

        Try
            Dim Tmp_Sql_Str_Array(6) As String
            Tmp_Sql_Str_Array(0) = "select *" & " FROM "
            Tmp_Sql_Str_Array(1) = Tmp_Table_Name
            Tmp_Sql_Str_Array(2) = " Where "
            Tmp_Sql_Str_Array(3) = Tmp_FieldId_Name
            Tmp_Sql_Str_Array(4) = "='"
            ' Quotes in the id are doubled so it stays one text literal. Table and field names go
            ' in as given, and the filter field is always compared as text.
            Tmp_Sql_Str_Array(5) = Replace(Tmp_Id, "'", "''")
            Tmp_Sql_Str_Array(6) = "'"
            TmpSqlStr = String.Concat(Tmp_Sql_Str_Array)

            '通过   TmpSqlStr 获取指定表中的信息
            RS = QueryExt(TmpSqlStr)
            If (RS.EOF = True) Then
                GetInfo = ""
            Else
                TmpSplitArr = Split(Replace(Tmp_Field_Name, ",", Tmp_FieldD_mark), Tmp_FieldD_mark)

                TmpLValue = 1
                TmpHValue = TmpSplitArr.Length

                Do While (TmpLValue <= TmpHValue)

                    ' The counter runs from 1, the array from 0.
                    TmpFieldName = TmpSplitArr((TmpLValue - 1))

                    TmpFieldValue = RS.Fields(TmpFieldName).Value
                    TmpStr &= TmpFieldValue & Tmp_FieldD_mark

                    TmpLValue = TmpLValue + 1
                Loop

                GetInfo = TmpStr
            End If

            RS.Close()
            RS = Nothing
            DbDisconnect()
        Catch ex As Exception
            MsgBox("获取指定表中的信息时出错." & vbCrLf & ex.Message, vbExclamation, ERRRR)
        End Try

    End Function

    '判断指定表中是否存在指定数据
    Public Function In_Db(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String) As Boolean
        ' Returns True when at least one row matches. Only the id field is read. There is no
        ' handler here, so an error from reading RS reaches the caller.
        Dim TmpSqlStr As String

        Dim Tmp_Sql_Str_Array(6) As String
        Tmp_Sql_Str_Array(0) = "select " & Tmp_FieldId_Name & " FROM "
        Tmp_Sql_Str_Array(1) = Tmp_Table_Name
        Tmp_Sql_Str_Array(2) = " Where "
        Tmp_Sql_Str_Array(3) = Tmp_FieldId_Name
        Tmp_Sql_Str_Array(4) = "='"
        Tmp_Sql_Str_Array(5) = Replace(Tmp_Id, "'", "''")
        Tmp_Sql_Str_Array(6) = "'"
        TmpSqlStr = String.Concat(Tmp_Sql_Str_Array)
        RS = QueryExt(TmpSqlStr)

        If (RS.EOF = True) Then
            In_Db = False
        Else
            In_Db = True
        End If

        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

    '--------------------------------------------------
    '往 指定的表 里面添加数据
    '#Param#: Tmp_Table_Name 表名
    '+++++++++++++++++++++++:Tmp_Field_Name 字段名称
    '+++++++++++++++++++++++:Tmp_Field_Value 字段值
    '+++++++++++++++++++++++:Tmp_Filter 过滤器条件
    '--------------------------------------------------
    Public Sub Insert(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, Optional ByVal Tmp_Filter As String = "Create_Date")

        ' Adds one row. Names split on Tmp_FieldD_mark and values split on Tmp_FieldV_mark are
        ' paired by position, so the value list needs at least as many entries as the name list.
        ' The select only supplies the table's fields for AddNew. This method does not call
        ' DbDisconnect.
        Dim TmpFilter As String = Tmp_Filter
        Dim TmpSplitArr() As Object
        Dim TmpSplitValueArr() As Object
        Dim TmpSqlStr As String

        Dim TmpLValue As Integer
        Dim TmpHValue As Integer
        SaveFailed = False
        Try
            If (Tmp_Filter = "Create_Date") Then
                TmpFilter = TmpFilter & "=#" & Format_Date(Today, "yyyy-MM-dd") & "#"
            Else
                TmpFilter = TmpFilter & "='" & Format_Date(Today, "yyyy-MM-dd") & "'"
            End If

            '通过   TmpSqlStr 获取指定表中的信息
            TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name & " Where " & TmpFilter
            RS = QueryExt(TmpSqlStr)

            RS.AddNew()

            '将字符串 Tmp_Field_Name 分割成一个数组
            TmpSplitArr = Split(Replace(Tmp_Field_Name, ",", Tmp_FieldD_mark), Tmp_FieldD_mark)
            '将字符串 Tmp_Field_Value 分割成一个数组
            TmpSplitValueArr = Split(Tmp_Field_Value, Tmp_FieldV_mark(Tmp_Field_Value, TmpSplitArr.Length))

            '遍历数组，实现数据库更新操作
            TmpLValue = 1
            TmpHValue = TmpSplitArr.Length

            Do While (TmpLValue <= TmpHValue)
                ' Create_Date and Last_Modify_Date are never written from the arguments, even when
                ' listed.
                If ((RS.Fields.Item(TmpSplitArr(TmpLValue - 1)).Name <> "Create_Date")) And ((RS.Fields.Item(TmpSplitArr(TmpLValue - 1)).Name <> "Last_Modify_Date")) Then
                    RS.Fields.Item(TmpSplitArr(TmpLValue - 1)).Value = TmpSplitValueArr(TmpLValue - 1)
                End If

                TmpLValue = TmpLValue + 1
            Loop

            RS.Update()
            RS.Requery()
            RS.Close()
            RS = Nothing

        Catch ex As Exception
            SaveFailed = True
            MsgBox("通过数据进行更新时发生异常." & vbCrLf & ex.Message, vbExclamation, ERRRR)
            Exit Sub
        End Try

    End Sub

    '#Param#: Tmp_Table_Name 表名
    '+++++++++++++++++++++++:Tmp_Field_Name 字段名称
    '+++++++++++++++++++++++:Tmp_Field_Value 字段值
    '+++++++++++++++++++++++:Tmp_FieldId_Name 过滤数据字段名称
    '+++++++++++++++++++++++:Tmp_Id 过滤数据字段值
    Public Sub Update(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String)

        ' Writes only the first row that matches Tmp_Id. Further matches are left as they were,
        ' and no match writes nothing.
        Dim TmpSplitArr() As Object
        Dim TmpSplitValueArr() As Object
        Dim TmpSqlStr As String
        Dim TmpLValue As Integer
        Dim TmpHValue As Integer

        SaveFailed = False
        Try

            Dim Tmp_Sql_Str_Array(6) As String

            '(1)  更新前准备活动
            Tmp_Sql_Str_Array(0) = "select *" & " FROM "
            Tmp_Sql_Str_Array(1) = Tmp_Table_Name
            Tmp_Sql_Str_Array(2) = " Where "
            Tmp_Sql_Str_Array(3) = Tmp_FieldId_Name
            Tmp_Sql_Str_Array(4) = " = '"
            Tmp_Sql_Str_Array(5) = Replace(Tmp_Id, "'", "''")
            Tmp_Sql_Str_Array(6) = "'"
            TmpSqlStr = String.Concat(Tmp_Sql_Str_Array)

            '通过   TmpSqlStr 获取指定表中的信息
            RS = QueryExt(TmpSqlStr)
            If (RS.EOF = True) Then
                SaveFailed = True
                RS.Close()
                RS = Nothing
                DbDisconnect()
                Exit Sub
            End If

            '将字符串 Tmp_Field_Name 分割成一个数组
            TmpSplitArr = Split(Replace(Tmp_Field_Name, ",", Tmp_FieldD_mark), Tmp_FieldD_mark)
            '将字符串 Tmp_Field_Value 分割成一个数组
            TmpSplitValueArr = Split(Tmp_Field_Value, Tmp_FieldV_mark(Tmp_Field_Value, TmpSplitArr.Length))

            '(2)执行数据库 更新操作
            TmpLValue = 1
            TmpHValue = TmpSplitArr.Length

            Do While (TmpLValue <= TmpHValue)
                If (
                    (RS.Fields.Item(TmpSplitArr(TmpLValue - 1)).Name <> "Last_Modify_Date") _
                    And (RS.Fields.Item(TmpSplitArr(TmpLValue - 1)).Name <> "Create_Date")) Then
                    RS.Fields.Item(TmpSplitArr(TmpLValue - 1)).Value = TmpSplitValueArr(TmpLValue - 1)
                End If
                TmpLValue = TmpLValue + 1
            Loop
            RS.Update()
            RS.Requery()
            RS.Close()
            RS = Nothing
        Catch ex As Exception
            SaveFailed = True
            MsgBox("通过数据进行更新时发生异常." & vbCrLf & ex.Message, vbExclamation, ERRRR)

        End Try
    End Sub

    '--------------------------------------------------
    '往 指定的表 里面删除数据
    '#Param#: Tmp_Table_Name 表名 ;字段ID名称
    '+++++++++++++++++++++++:Tmp_Id 字段ID值
    '-------------------------------------------------
    Public Sub Delete(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String)
        ' Removes every matching row. The log entry is written even if the delete failed, since
        ' SqlExt does not report failure.
        Dim TmpSqlStr As String

        Dim Tmp_Sql_Str_Array(6) As String
        Tmp_Sql_Str_Array(0) = "delete from "
        Tmp_Sql_Str_Array(1) = Tmp_Table_Name
        Tmp_Sql_Str_Array(2) = " where "
        Tmp_Sql_Str_Array(3) = Tmp_FieldId_Name
        Tmp_Sql_Str_Array(4) = " = '"
        Tmp_Sql_Str_Array(5) = Replace(Tmp_Id, "'", "''")
        Tmp_Sql_Str_Array(6) = "'"
        TmpSqlStr = String.Concat(Tmp_Sql_Str_Array)
        SqlExt(TmpSqlStr)

        '操作记录
        OpRecord.Insert(Get_Table_Desc(Tmp_Table_Name), "删除记录")

    End Sub

    '--------------------------------------------------
    '往 指定的表 里面删除所有数据
    '#Param#: Tmp_Table_Name 表名
    '-------------------------------------------------
    Public Sub Delete_All(ByVal Tmp_Table_Name As String)
        Dim TmpSqlStr As String
        ' No where clause, so every row goes.
        TmpSqlStr = "delete from " & Tmp_Table_Name
        SqlExt(TmpSqlStr)

        '操作记录
        OpRecord.Insert(Get_Table_Desc(Tmp_Table_Name), " 清空所有记录")
    End Sub

    '判断数据存在则更新,不存在则插入
    Public Sub Save_Data(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_Tmp_Id As String, ByVal MsgInfo As String, ByVal Title As String, Optional isMsgbox As Boolean = True)

        '判断是否存在指定的数据
        If (In_Db(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Tmp_Id) = False) Then
            ' The id field is passed as Insert's filter. The new row carries the id only if
            ' Tmp_FieldId_Name and its value are also in the field and value lists, because Insert
            ' writes just those.
            Insert(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name)
            If SaveFailed Then Exit Sub
            OpRecord.Insert(Get_Table_Desc(Tmp_Table_Name), "添加记录")
        Else
            Update(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name, Tmp_Tmp_Id)
            If SaveFailed Then Exit Sub
            OpRecord.Insert(Get_Table_Desc(Tmp_Table_Name), "更新记录")
        End If

        ' Shown after logging, for inserts and updates alike; a failed write shows and logs nothing.
        If (isMsgbox = True) Then
            MsgBox(MsgInfo, MsgBoxStyle.Exclamation, Title)
        End If

    End Sub

    '不提示更新数据
    Public Sub Save_Data_No_Msg(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_Tmp_Id As String)

        '判断是否存在指定的数据
        If (In_Db(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Tmp_Id) = False) Then '不存在添加
            ' No operation log entry here, unlike Save_Data. Insert gets its default filter.
            Insert(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value)
        Else
            Update(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name, Tmp_Tmp_Id)
        End If
    End Sub

    '--------------------------------------------------
    '在指定工号表中增加列
    '#Param#:Tmp_Table_Name：   表名
    '+++++++Tmp_Col_Name：      列名
    '+++++++Tmp_Col_Type：      列类型
    '--------------------------------------------------
    Public Sub Alter_Table_AddColumn(ByVal Tmp_Table_Name, ByVal Tmp_Col_Name, ByVal Tmp_Col_Type)
        Dim TmpSqlStr As String
        ' Example: ("Save", "Status", "Nvarchar(50)") gives "alter table Save add Status
        ' Nvarchar(50)". An empty column name (an unused placeholder) is skipped. Adding a column
        ' that already exists fails inside SqlExt with a message, and the log entry is still written.
        If (Is_Empty_Str(Tmp_Col_Name) = True) Then
            Exit Sub
        End If
        TmpSqlStr = "alter table " & Tmp_Table_Name & " add " & Tmp_Col_Name & " " & Tmp_Col_Type
        SqlExt(TmpSqlStr)
        OpRecord.Insert(Get_Table_Desc(Tmp_Table_Name), " 添加字段")
    End Sub

    '--------------------------------------------------
    '检查值的唯一性
    '#Param#: Tmp_Str 字段值
    '--------------------------------------------------
    Public Function Check_Field_Value_Is_Unique(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Str As String, ByVal MsgInfo As String, ByVal Title As String) As Boolean

        Dim TmpSqlStr As Object

        ' An empty value counts as unique without a query. When checking an edited record, its own
        ' stored row also counts as a match.
        Check_Field_Value_Is_Unique = True
        If (Is_Empty_Str(Tmp_Str) = True) Then
            Exit Function
        End If

        Dim Tmp_Sql_Str_Array(6) As String
        Tmp_Sql_Str_Array(0) = "select * from "
        Tmp_Sql_Str_Array(1) = Tmp_Table_Name
        Tmp_Sql_Str_Array(2) = " where "
        Tmp_Sql_Str_Array(3) = Tmp_Field_Name
        Tmp_Sql_Str_Array(4) = "='"
        Tmp_Sql_Str_Array(5) = Replace(Tmp_Str, "'", "''")
        Tmp_Sql_Str_Array(6) = "'"
        TmpSqlStr = String.Concat(Tmp_Sql_Str_Array)

        RS = QueryExt(TmpSqlStr)
        If (RS.EOF = False) Then
            MsgBox(MsgInfo, MsgBoxStyle.Exclamation, Title)
            Check_Field_Value_Is_Unique = False
        End If

        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

    Public Function Query_Record_In_Table(ByVal Dispaly_Field_Name, ByVal Table_Name, ByVal Find_Field_Name, ByVal Record_Id) As Boolean
        Dim Tep_SqlStr As Object

        Query_Record_In_Table = False
        If (Is_Empty_Str(Table_Name) = True) Then
            Exit Function
        End If

        ' Record_Id is trimmed before comparing. An empty table name returns False without a
        ' query.
        Tep_SqlStr = "select " & Dispaly_Field_Name & " FROM " & Table_Name & " Where " & Find_Field_Name & "='" & Replace(Trim(Record_Id), "'", "''") & "'"
        RS = QueryExt(Tep_SqlStr)

        If (RS.EOF Or RS.BOF) = False Then
            Query_Record_In_Table = True
        End If

        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

    '--------------------------------------------------
    '压缩数据库,并在备份目录中保留副本
    '--------------------------------------------------
    Public Sub DB_Compact(ByVal tmpForm As System.Windows.Forms.Form, ByVal mdbBakPath As String)
        ' Order matters. Connections are closed, the live file is copied to a timestamped backup
        ' and then to a hidden .BAK beside it, and the BAK is compacted into a new file. The live
        ' file at mdbFileSourcePath is only read.
        Dim Tmp_Str, mdbFileSourcePath As String
        Dim engine As JRO.JetEngine
        Dim BackDbPwd, Tmp_DbPwd As Object
        Dim Tmp4, Tmp6, Tmp_Time, Tmp8, Tmp_Dest, TmpMDBFilePath, Details_File, DestFile, Tmp_Provider As String
        Dim Tmp_FileExt, Tmp_Bak_Ext As String

        Try
            Tmp_Bak_Ext = "BAK"
            mdbFileSourcePath = LuJingText '数据库路径
            If (System.IO.File.Exists(mdbFileSourcePath) = False) Then
                MsgBox("", vbExclamation, ERRRR)
                Exit Sub
            End If

            '检查备份文件的目录是否存在,如果不存在,创建
            If (Not System.IO.Directory.Exists(mdbBakPath)) Then
                System.IO.Directory.CreateDirectory(mdbBakPath)
            End If

            ' Both connections are closed so this class holds nothing open on the file while it is
            ' copied.
            DbApiDisconnect()

            ' 14 digits to the second, so a second backup in the same second replaces the first.
            Tmp_Time = Format_Date(Now, "yyyyMMddHHmmss")
            ' Everything up to and including the last dot: "db\main.mdb" gives "db\main.". With no
            ' dot in the path the result is "".
            TmpMDBFilePath = mdbFileSourcePath.Substring(0, mdbFileSourcePath.LastIndexOf(".") + 1)
            Tmp_FileExt = mdbFileSourcePath.Substring(mdbFileSourcePath.LastIndexOf(".") + 1, mdbFileSourcePath.Length - mdbFileSourcePath.LastIndexOf(".") - 1)
            Tmp_Str = mdbBakPath & "\db" & MDBFileNamePreFix & Tmp_Time & ".mdb"

            '复制到备份目录
            If (System.IO.File.Exists(Tmp_Str)) Then
                System.IO.File.Delete(Tmp_Str)
            End If
            System.IO.File.Copy(mdbFileSourcePath, Tmp_Str, True)

            BackDbPwd = RegCoder.Product_Reg_Encode(RegCoder.My_Decode(My_DatabasePwd))
            Tmp_DbPwd = RegCoder.My_Decode(My_DatabasePwd)

            Tmp4 = "Provider=Microsoft.Jet.OLEDB.4.0;"
            Tmp4 &= ""
            Tmp4 &= "Data Source="
            Tmp6 = ";Jet OLEDB:Database Password='" & BackDbPwd & "'"
            Tmp6 = Tmp6 & "" & DbSystemPath & ""
            Tmp6 &= ""
            Tmp6 &= "" & Tmp_DbPwd & ""

            '创建BAK文件
            DestFile = Mid(mdbFileSourcePath, 1, Len(mdbFileSourcePath) - Len("mdb")) & Tmp_Bak_Ext
            If (System.IO.File.Exists(DestFile)) Then
                System.IO.File.Delete(DestFile)
            End If
            System.IO.File.Copy(mdbFileSourcePath, DestFile, True)
            System.IO.File.SetAttributes(DestFile, IO.FileAttributes.Hidden)

            Tmp_Provider = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
            TmpMDBFilePath &= ""
            Tmp8 = Tmp4 & DestFile & Tmp6
            Tmp_Dest = Tmp_Provider & TmpMDBFilePath & " Jet OLEDB:Engine Type=5;Jet OLEDB:Database Password='" & BackDbPwd
            Tmp_Dest = Tmp_Dest & "'" & DbSystemPath

            engine = New JRO.JetEngine
            engine.CompactDatabase(Tmp8, Tmp_Dest)
            engine = Nothing

            ' The BAK is only the compaction source and is removed once compaction succeeds. An
            ' error before this point leaves it hidden on disk.
            System.IO.File.Delete(DestFile)

            Details_File = Mid(TmpMDBFilePath, 1, Len(TmpMDBFilePath) - Len(Tmp_Bak_Ext)) & "$Details"
            '判断文件是否存在
            If (System.IO.File.Exists(Details_File)) Then
                System.IO.File.Delete(Details_File)
            End If
            System.IO.File.Copy(TmpMDBFilePath, Details_File, True)
            System.IO.File.SetAttributes(Details_File, IO.FileAttributes.Hidden)
            System.IO.File.Delete(TmpMDBFilePath)

            ' tmpForm closes before the question is asked. Answering Yes then closes the main
            ' form.
            tmpForm.Close()

            If (MsgBox("是否删除压缩前的副本?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, ERRRR) = MsgBoxResult.Yes) Then
                Frm_Main.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, ERRRR)
        End Try

    End Sub

    '--------------------------------------------------
    '在指定工号表中增加列
    '对不同类型的表进行添加
    '--------------------------------------------------
    Public Sub Add_Column_In_Table()
        ' Each step closes its own connections and resets Is_Alter_Table itself.
        Add_Column_In_Table_Save()
        Add_Column_In_Table_Family()
        Add_Column_In_Table_Holiday()
        Add_Column_In_Table_Water()
        Add_Column_In_Table_NoteAffair()
        Add_Column_In_Table_Vouchers()
        Add_Column_In_Table_Holiday_1()
    End Sub

    '--------------------------------------------------
    '在指定工号表中增加列
    '#Param#:Tmp_Table_Name是节省时间的表Save
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_Save()
        Const Tmp_Table_Name As String = "Save"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name, Tmp_Col_Type As String
        Dim Tmp_Col_Name_2, Tmp_Col_Type_2 As String
        Dim Tmp_Col_Name_3, Tmp_Col_Type_3 As String
        Dim Tmp_Col_Name_4, Tmp_Col_Type_4 As String
        Dim Tmp_Col_Name_5, Tmp_Col_Type_5 As String
        Dim Tmp_Col_Name_6, Tmp_Col_Type_6 As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Tmp_Col_Name = "Meal_Name"
        Tmp_Col_Type = "Nvarchar(50)"
        Tmp_Col_Name_2 = "Meal_Standard"
        Tmp_Col_Type_2 = "Nvarchar(50)"
        Tmp_Col_Name_3 = "Status"
        Tmp_Col_Type_3 = "Nvarchar(50)"
        Tmp_Col_Name_4 = ""
        Tmp_Col_Type_4 = ""
        Tmp_Col_Name_5 = ""
        Tmp_Col_Type_5 = ""
        Tmp_Col_Name_6 = ""
        Tmp_Col_Type_6 = ""

        ' The connection is closed before Is_Alter_Table changes, so the next open goes through
        ' DbConnect. An already open connection would be reused as it is.
        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ' Column names are copied out so the recordset can be closed before ALTER TABLE runs. Jet
        ' will not alter a table that is still open.
        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            ' Only the first column name is looked for. Finding it is taken to mean every column
            ' this method adds is already present.
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Add_Column_In_Table_Other = True
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_2, Tmp_Col_Type_2)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_3, Tmp_Col_Type_3)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_4, Tmp_Col_Type_4)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_5, Tmp_Col_Type_5)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_6, Tmp_Col_Type_6)

StopCook:
        DBC.DbApiDisconnect()
        ' Closing again and clearing the flag sends later opens back to DbConnectDefault.
        Is_Alter_Table = False
    End Sub

    '--------------------------------------------------
    '在指定工号表中增加列
    '#Param#:Tmp_Table_Name是节省时间的表Family
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_Family()
        Const Tmp_Table_Name As String = "Family"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name, Tmp_Col_Type As String
        Dim Tmp_Col_Name_2, Tmp_Col_Type_2 As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Tmp_Col_Name = "Eat_Place"
        Tmp_Col_Type = "Nvarchar(50)"
        Tmp_Col_Name_2 = "Status"
        Tmp_Col_Type_2 = "Nvarchar(50)"

        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_2, Tmp_Col_Type_2)

StopCook:
        DBC.DbApiDisconnect()
        Is_Alter_Table = False
    End Sub

    '--------------------------------------------------
    ''在指定工号表中增加列
    '#Param#: Tmp_Table_Name是节省时间的表Holiday
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_Holiday()
        Const Tmp_Table_Name As String = "Holiday"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name, Tmp_Col_Type As String
        Dim Tmp_Col_Name_2, Tmp_Col_Type_2 As String
        Dim Tmp_Col_Name_3, Tmp_Col_Type_3 As String
        Dim Tmp_Col_Name_4, Tmp_Col_Type_4 As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Tmp_Col_Name = "Meal_Time"
        Tmp_Col_Type = "Nvarchar(50)"
        Tmp_Col_Name_2 = "Status"
        Tmp_Col_Type_2 = "Nvarchar(50)"
        Tmp_Col_Name_3 = ""
        Tmp_Col_Type_3 = ""
        Tmp_Col_Name_4 = ""
        Tmp_Col_Type_4 = ""

        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_2, Tmp_Col_Type_2)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_3, Tmp_Col_Type_3)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_4, Tmp_Col_Type_4)

StopCook:
        DBC.DbApiDisconnect()
        Is_Alter_Table = False
    End Sub

    '--------------------------------------------------
    ''在指定工号表中增加列
    '#Param#: Tmp_Table_Name是节省时间的表Holiday_1
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_Holiday_1()
        Const Tmp_Table_Name As String = "Holiday_1"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name As String
        Dim Tmp_Col_Type As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Tmp_Col_Name = "Status"
        Tmp_Col_Type = "Nvarchar(50)"

        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)

        ' Existing rows get an empty string in the new column rather than Null.
        TmpSqlStr = "update " & Tmp_Table_Name & " set Status = '' "
        SqlExt(TmpSqlStr)

StopCook:
        DBC.DbApiDisconnect()
        Is_Alter_Table = False
    End Sub

    '在指定工号表中增加列
    '#Param#: Tmp_Table_Name是节省时间的表NoteAffair
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_NoteAffair()
        Const Tmp_Table_Name As String = "NoteAffair"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name As String
        Dim Tmp_Col_Type As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Tmp_Col_Name = "Remark"
        Tmp_Col_Type = "Nvarchar(1000)"

        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)

StopCook:
        DBC.DbApiDisconnect()
        Is_Alter_Table = False
    End Sub

    '--------------------------------------------------
    '在指定工号表中增加列
    '#Param#:Tmp_Table_Name是节省时间的表Vouchers
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_Vouchers()
        Const Tmp_Table_Name As String = "Vouchers"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name As String
        Dim Tmp_Col_Type As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Tmp_Col_Name = "Status"
        Tmp_Col_Type = "Nvarchar(50)"

        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)

StopCook:
        DBC.DbApiDisconnect()
        Is_Alter_Table = False
    End Sub

    '--------------------------------------------------
    '在指定工号表中增加列
    '#Param#:Tmp_Table_Name是节省时间的表Water
    '--------------------------------------------------
    Public Sub Add_Column_In_Table_Water()
        Const Tmp_Table_Name As String = "Water"
        Dim TmpSqlStr As String
        Dim Tmp_Col_Name, Tmp_Col_Type As String
        Dim Tmp_Col_Name_2, Tmp_Col_Type_2 As String
        Dim Tmp_Col_Name_3, Tmp_Col_Type_3 As String
        Dim tmp_Array() As Object

        Dim Tmp_LValue As Integer
        Dim Tmp_HValue As Integer

        Dim Cook_Last_Number_Type, Cook_Last_Number, Cook_First_Number As Object
        Dim Cook_Next_Number_Type, Cook_Next_Last_Number, Cook_Next_First_Number As Object

        Tmp_Col_Name = "Payer"
        Tmp_Col_Type = "Nvarchar(50)"
        Tmp_Col_Name_2 = "Payee"
        Tmp_Col_Type_2 = "Nvarchar(50)"
        Tmp_Col_Name_3 = "Real_Human"
        Tmp_Col_Type_3 = "Nvarchar(50)"

        DBC.DbApiDisconnect()
        Is_Alter_Table = True

        TmpSqlStr = "select *" & " FROM " & Tmp_Table_Name
        RS = QueryExt(TmpSqlStr)

        ReDim tmp_Array(RS.Fields.Count - 1)

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            tmp_Array(Tmp_LValue) = RS.Fields.Item(Tmp_LValue).Name
            Tmp_LValue = Tmp_LValue + 1
        Loop

        RS.Close()
        RS = Nothing

        Tmp_LValue = 0
        Tmp_HValue = UBound(tmp_Array)
        Do While (Tmp_LValue <= Tmp_HValue)
            If (tmp_Array(Tmp_LValue) = Tmp_Col_Name) Then
                GoTo StopCook
            End If
            Tmp_LValue = Tmp_LValue + 1
        Loop

        '插入开始
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name, Tmp_Col_Type)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_2, Tmp_Col_Type_2)
        Alter_Table_AddColumn(Tmp_Table_Name, Tmp_Col_Name_3, Tmp_Col_Type_3)

        ' Starts at 0, so a first-row Status that matches no Case writes 0. Inside the loop, an
        ' unmatched Status keeps the previous row's rate.
        Dim Cook_Water_Line As Double = 0

        Dim Tmp_Sql As String = "select * from Water"
        ' Tmp_Rc and RS point to the same recordset, so closing RS below closes the one that was
        ' edited.
        Dim Tmp_Rc As ADODB.Recordset
        RS = DBC.QueryExt(Tmp_Sql)
        Tmp_Rc = RS

        ' The first row gets First_Cost from its own Status. Its Last_Number and First_Number are
        ' written back unchanged.
        If (Tmp_Rc.EOF = False) Then
            Cook_Last_Number_Type = Tmp_Rc.Fields.Item("Status").Value
            Cook_Last_Number = Tmp_Rc.Fields.Item("Last_Number").Value
            Cook_First_Number = Tmp_Rc.Fields.Item("First_number").Value

            Select Case Cook_Last_Number_Type
                Case ""
                    Cook_Water_Line = 3.63
                Case ""
                    Cook_Water_Line = 0.58
                Case "Pre"
                    Cook_Water_Line = 1.72
                Case ""
                    Cook_Water_Line = 1
            End Select

            Tmp_Rc.Fields.Item("Last_Number").Value = Cook_Last_Number
            Tmp_Rc.Fields.Item("First_Cost").Value = Cook_Water_Line
            Tmp_Rc.Fields.Item("First_Number").Value = Cook_First_Number
        End If

        ' Walks the rows in pairs. The rate comes from the current row's Status. After MoveNext,
        ' the next row gets that rate in Next_Cost. It also gets the current Last_Number and
        ' First_Number, unless its Status differs, in which case it keeps its own. The loop then
        ' reads back the row it just wrote, so a run of rows with the same Status all carry the
        ' first row's numbers. Example: a "Pre" row with Last_Number 10 and First_Number 5,
        ' followed by a "Pre" row with 20 and 8, leaves the second row with 10, 5 and Next_Cost
        ' 1.72.
        Do While (Tmp_Rc.EOF = False)
            Cook_Last_Number_Type = Tmp_Rc.Fields.Item("Status").Value
            Cook_Last_Number = Tmp_Rc.Fields.Item("Last_Number").Value
            Cook_First_Number = Tmp_Rc.Fields.Item("First_number").Value

            Select Case Cook_Last_Number_Type
                Case ""
                    Cook_Water_Line = 3.63
                Case ""
                    Cook_Water_Line = 0.58
                Case "Pre"
                    Cook_Water_Line = 1.72
                Case ""
                    Cook_Water_Line = 1
            End Select

            Tmp_Rc.MoveNext()
            If (Tmp_Rc.EOF = True) Then Exit Do

            Cook_Next_Number_Type = Tmp_Rc.Fields.Item("Status").Value
            Cook_Next_Last_Number = Tmp_Rc.Fields.Item("Last_Number").Value
            Cook_Next_First_Number = Tmp_Rc.Fields.Item("First_number").Value

            If (Cook_Last_Number_Type <> Cook_Next_Number_Type) Then
                Cook_Last_Number = Cook_Next_Last_Number
                Cook_First_Number = Cook_Next_First_Number
            End If

            Tmp_Rc.Fields.Item("Last_Number").Value = Cook_Last_Number
            Tmp_Rc.Fields.Item("Next_Cost").Value = Cook_Water_Line
            Tmp_Rc.Fields.Item("First_Number").Value = Cook_First_Number
        Loop

        ' UpdateBatch sends whatever edits are still pending on the client cursor. Requery
        ' re-reads the rows before RS is closed.
        Tmp_Rc.UpdateBatch(ADODB.AffectEnum.adAffectAll)
        Tmp_Rc.Requery()
        Tmp_Rc = Nothing

        RS.Close()
        RS = Nothing
        DbDisconnect()

StopCook:
        DBC.DbApiDisconnect()
        Is_Alter_Table = False
    End Sub

End Class
