Public Class clsNoteAffairInfo
    Inherits clsDatabaseLink

    ''' <summary>
    ''' 查询、判断事件信息是否已在数据库中
    ''' </summary>
    ''' <param name="Tmp_Table_Name">数据表名</param>
    ''' <param name="Tmp_FieldId_Name">提交参数字段名</param>
    ''' <param name="Tmp_Id">需查询的事件ID</param>
    ''' <returns>True,已存在;False,不存在</returns>
    Public Function na_In_Db(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, _
                         ByVal Tmp_Id As String) As Boolean
        Dim str_Sql As String
        Dim strSqlArr(6) As String

        strSqlArr(0) = "SELECT * FROM "
        strSqlArr(1) = Tmp_Table_Name
        strSqlArr(2) = " WHERE "
        strSqlArr(3) = Tmp_FieldId_Name
        strSqlArr(4) = " = '"
        strSqlArr(5) = QuoteSqlText(FormatText(Tmp_Id, ""))
        strSqlArr(6) = "'"
        str_Sql = String.Concat(strSqlArr)

        Rs = QueryExt(str_Sql)
        If Rs.EOF Then
            na_In_Db = False
        Else
            na_In_Db = True
        End If
        Rs.Close()
        Rs = Nothing

        DbDisconnect()
    End Function

    ''' <summary>
    ''' 插入新数据
    ''' </summary>
    ''' <param name="Tmp_Table_Name">数据表名</param>
    ''' <param name="Tmp_Field_Name">字段名</param>
    ''' <param name="Tmp_Field_Value">字段值</param>
    Public Sub na_Insert(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, _
                ByVal Tmp_Field_Value As String)
        Try
            Dim s_Date As Object = "#" & FormatText(CStr(Today), "MM/dd/yyyy") & "#"  '提交日期参数
            Dim i As Integer      'for循环计数
            Dim Str_Sql As String '执行语句
            Dim strFieldName() As Object
            Dim strFieldValue() As Object

            Str_Sql = "Select * From  " & Tmp_Table_Name & " where ID=" & s_Date

            Rs = QueryExt(Str_Sql)
            Rs.AddNew()  '添加数据查询

            strFieldName = Split(Tmp_Field_Name, ",")
            strFieldValue = Split(Tmp_Field_Value, ",")
            For i = 1 To strFieldName.Length
                If Rs.Fields(strFieldName(i - 1)).Name <> "影像表" And Rs.Fields(strFieldName(i - 1)).Name <> "pic" Then
                    Rs.Fields(strFieldName(i - 1)).Value = strFieldValue(i - 1)
                End If
            Next
            Rs.Update()

            Rs.Requery()
            Rs.Close()
            Rs = Nothing
        Catch ex As Exception
            MsgBox("数据插入时发生错误" + ex.Message, vbExclamation, "注意")
        End Try
    End Sub

    ''' <summary>
    ''' 更新数据
    ''' </summary>
    ''' <param name="Tmp_Table_Name">数据表名</param>
    ''' <param name="Tmp_Field_Name">字段名</param>
    ''' <param name="Tmp_Field_Value">字段值</param>
    ''' <param name="Tmp_FieldId_Name">字段ID</param>
    ''' <param name="Tmp_Id">ID值</param>
    Public Sub na_Update(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, _
                ByVal Tmp_Field_Value As String, ByVal Tmp_FieldId_Name As String, _
                ByVal Tmp_Id As String)
        Try
            Dim Tmp_Sql As String '执行语句
            Dim strSqlArr(6) As String
            Dim strFieldName() As Object
            Dim strFieldValue() As Object

            strSqlArr(0) = "Select * From  "
            strSqlArr(1) = Tmp_Table_Name
            strSqlArr(2) = " where  "
            strSqlArr(3) = Tmp_FieldId_Name
            strSqlArr(4) = " = '"
            strSqlArr(5) = QuoteSqlText(FormatText(Tmp_Id, ""))
            strSqlArr(6) = "' "
            Tmp_Sql = String.Concat(strSqlArr)

            Rs = QueryExt(Tmp_Sql)
            If Rs.EOF Then
                Exit Sub
            End If

            strFieldName = Split(Tmp_Field_Name, ",")
            strFieldValue = Split(Tmp_Field_Value, ",")

            For i = 1 To strFieldName.Length
                If Rs.Fields(strFieldName(i - 1)).Name <> "影响因素描述" And Rs.Fields(strFieldName(i - 1)).Name <> "因素分析" Then
                    Rs.Fields(strFieldName(i - 1)).Value = strFieldValue(i - 1)
                End If
            Next
            Rs.Update()

            Rs.Requery()
            Rs.Close()
            Rs = Nothing

        Catch ex As Exception
            MsgBox("数据更新时发生错误" + ex.Message, vbExclamation, "注意")
        End Try
    End Sub

    ''' <summary>
    ''' 删除数据
    ''' </summary>
    ''' <param name="Tmp_Table_Name">数据表名</param>
    ''' <param name="Tmp_FieldId_Name">字段ID</param>
    ''' <param name="Tmp_Id">ID值</param>
    Public Sub na_Delete(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String)
        Dim Tmp_Sql As String
        Dim strSqlArr(6) As String

        strSqlArr(0) = "Delete From  "
        strSqlArr(1) = Tmp_Table_Name
        strSqlArr(2) = " where  "
        strSqlArr(3) = Tmp_FieldId_Name
        strSqlArr(4) = " = '"
        strSqlArr(5) = QuoteSqlText(FormatText(Tmp_Id, ""))
        strSqlArr(6) = "' "
        Tmp_Sql = String.Concat(strSqlArr)

        SqlExt(Tmp_Sql)
        '加入回收站
        DtFactory.Insert(GetRecycleTable(Tmp_Table_Name), "Select ")
    End Sub

    ''' <summary>
    ''' 调用数据表格式
    ''' </summary>
    Public Sub BuiltNoteAffairTable()
        Dim strSQL As Object
        Dim str_Dm As Object
        Dim strCreateSQL As Object

        DbLink.DbApiDisconnect()
        strSQL = "select * from ZD_MotherTerm"
        Rs = QueryExt(strSQL)
        str_Dm = Rs.Fields("Dm").Value
        If str_Dm * 1 > 0 Then
            Exit Sub
        End If
        strCreateSQL = ""
        SqlExt(strCreateSQL)
    End Sub

    ''' <summary>
    ''' 保存数据
    ''' </summary>
    ''' <param name="Tmp_Table_Name">数据表名</param>
    ''' <param name="Tmp_FieldId_Name">字段ID</param>
    ''' <param name="Tmp_Field_Name">字段名</param>
    ''' <param name="Tmp_Field_Value">字段值</param>
    ''' <param name="Tmp_Tmp_Id">ID值</param>
    ''' <param name="MsgInfo">提示信息</param>
    ''' <param name="Title">提示标题</param>
    Public Sub Save_Data(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, _
               ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, _
               ByVal Tmp_Tmp_Id As String, ByVal MsgInfo As String, ByVal Title As String)
        If Not na_In_Db(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Tmp_Id) Then
            na_Insert(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value)
            MsgInfo = ""
            MsgBox(MsgInfo, vbExclamation, Title)
            '将新添加的记录加入回收站
            DtFactory.Insert(GetRecycleTable(Tmp_Table_Name), "Select ")
        Else
            na_Update(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name, Tmp_Tmp_Id)
            MsgInfo = ""
            MsgBox(MsgInfo, vbExclamation, Title)
            DtFactory.Insert(GetRecycleTable(Tmp_Table_Name), "Select ")
        End If
    End Sub

    '显示在目录树上
    Public Sub NoteCMakeNode(ByVal oTree As TreeView, Optional ByVal filterSql As String = " ")
        Dim tNodeCur As TreeNode = New TreeNode
        Dim node_key As String
        Dim node_name As String
        Dim node_kd As String
        Dim node_parent As String
        Dim sqlRp As String

        sqlRp = SqlConvert("select ID,Title from Notes where type_id='00000'") & filterSql
        sqlRp = sqlRp & SqlConvert(" order by ID")
        Rs = DbLink.QueryExt(sqlRp)
        oTree.Nodes.Clear()

        If Not Rs.EOF And Not Rs.BOF Then
            With oTree
                Do While Not Rs.EOF
                    node_key = Rs.Fields("ID").Value
                    node_kd = ""
                    node_kd = node_kd & Rs.Fields("ID").Value
                    node_kd = node_kd & ""
                    node_name = Rs.Fields("Title").Value & node_kd
                    .Nodes.Add(node_key, node_name)
                    Rs.MoveNext()
                Loop

                sqlRp = SqlConvert("select ID,Title,type_id from Notes where type_id<>'00000'") & filterSql
                sqlRp = sqlRp & SqlConvert(" order by ID")
                Rs = DbLink.QueryExt(sqlRp)
                Do While Not Rs.EOF
                    node_parent = Rs.Fields("type_id").Value
                    node_key = Rs.Fields("ID").Value
                    node_name = Rs.Fields("Title").Value

                    tNodeCur = .Nodes.Find(node_parent, True).FirstOrDefault()
                    tNodeCur.Nodes.Add(node_key, node_name)
                    Rs.MoveNext()
                Loop
            End With
        End If

        Rs.Close()
        Rs = Nothing
        tNodeCur = Nothing
        DbLink.DbDisconnect()
    End Sub

    Private Shared Function QuoteSqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

End Class
