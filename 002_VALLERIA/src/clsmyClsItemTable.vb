''' <summary>
''' Maintains a hierarchical dictionary table where each child id extends its parent's id string. It
''' generates new ids and sort numbers, checks names and references before saves or deletions, and
''' deletes or re-flags whole subtrees by id prefix. Each statement joins shared SQL fragments with
''' caller text whose single quotes are doubled. Query methods fill the shared RS recordset through
''' QueryExt, read it, then close it and call DbDisconnect. Write methods run SqlExt and then log
''' the user held under LogUserKey.
''' </summary>
Public Class clsmyClsItemTable
    Inherits clsDatabaseLink

#Region "功能:字典删除.参数:删除个体字典及其所有下级字典"
    Public Sub Delete_Under(ByVal Tmp_Id As String)
        ' The first and third statements end in a % wildcard, so they match this id and every id
        ' starting with it; the middle one matches the exact id only.
        Dim strSQL As String = DelDictSql & Replace(Trim(Tmp_Id), "'", "''") & "%'" '获取Sql语句
        SqlExt(strSQL)
        strSQL = UpateDictEnableFlagSql & Replace(Trim(Tmp_Id), "'", "''") & "'"
        SqlExt(strSQL)
        strSQL = DeleteDictPHSLSql & Replace(Trim(Tmp_Id), "'", "''") & "%'"
        SqlExt(strSQL)
        SysPrivateLog.Insert(GetSysValue(LogUserKey), DeleteItem)
    End Sub

#End Region

#Region "功能:修改字典停用标记.参数:修改字典及其所有下级字典停用标记"
    Public Sub Update_EnableFlag_Under(ByVal EnableFlag As Boolean, ByVal Tmp_Id As String)
        Dim strSQL As String
        ' CStr of a Boolean yields the word True or False, and that text is what goes into the
        ' statement.
        strSQL = UpdateDictEnableFlagSqlPart & CStr(EnableFlag) & UpdateDictEnableFlagPHSLSqlPart & Replace(Trim(Tmp_Id), "'", "''") & QuoteMark
        SqlExt(strSQL)
        SysPrivateLog.Insert(GetSysValue(LogUserKey), EditItem)
    End Sub
#End Region

#Region "内部函数:获取被添加字典项的类型"
    Public Function Get_New_Id(ByVal Tmp_Type_Id As String, ByVal Tmp_Parent_Id As String) As String
        Dim strNewId As String
        Dim intNewNo As Integer
        Dim intIdLen As Integer
        Dim strSQL As String
        Dim blnIsType As Boolean
        strNewId = ""
        ' A new id is the parent id plus a sequence part; under the type root that part also
        ' carries NewIdTypePrefix, so the searched length grows by one.
        intIdLen = Len(Tmp_Parent_Id)
        blnIsType = (Tmp_Parent_Id = Tmp_Type_Id)
        If blnIsType Then
            intIdLen = intIdLen + 1
        End If
        strSQL = NewIdSqlPart1 & intIdLen & NewIdSqlPart2
        strSQL = strSQL & NewIdSqlPart3 & Replace(Tmp_Parent_Id, "'", "''") & NewIdSqlPart4
        strSQL = strSQL & intIdLen & NewIdSqlPart5
        ' The first field of the result is taken as the current highest number; no row means
        ' numbering starts at 1.
        RS = QueryExt(strSQL)
        If RS.EOF Then
            intNewNo = 1
        Else
            intNewNo = RS.Fields(0).Value + 1
        End If
        ' Only numbers below 10 go through NewIdFormat: a highest 9 gives 10, written as plain 10,
        ' while a highest 3 gives 4, passed through NewIdFormat.
        If intNewNo * 1 < 10 Then
            strNewId = Format(intNewNo, NewIdFormat)
        Else
            strNewId = CStr(intNewNo)
        End If
        If Tmp_Parent_Id = Tmp_Type_Id Then
            strNewId = NewIdTypePrefix & strNewId
        End If
        ' Example: parent 0102, not the type id, highest 12, gives 0102 followed by 13.
        Get_New_Id = Tmp_Parent_Id & strNewId
        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

#End Region

#Region "内部函数:获取某个分类下的新字典项数据库id的最大序号"
    Public Function Get_Sort_Height_Max_No(ByVal Tmp_Parent_Id As String) As Integer
        Dim strSQL As String
        Dim intMaxNo As Integer
        ' A blank parent returns 0 without querying; otherwise the result is the MaxNoField value
        ' plus 1, or 1 when no row returns.
        If IsBlank(Tmp_Parent_Id) Then
            Get_Sort_Height_Max_No = 0
            Exit Function
        End If
        strSQL = MaxNoSqlPart1 & Replace(Tmp_Parent_Id, "'", "''") & MaxNoSqlPart2
        RS = QueryExt(strSQL)
        If RS.EOF Then
            intMaxNo = 1
        Else
            intMaxNo = RS.Fields(MaxNoField).Value + 1
        End If
        Get_Sort_Height_Max_No = intMaxNo
        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

#End Region

#Region "重复数据检查和数值最大检查"
    Public Function Check_Record_Is_Overlap(ByVal Item_Name As String, ByVal Parent_Tmp_Id As String, Optional ByVal strMsgInfo As String = "该笔记录已存在") As Boolean
        Dim strSQL As String
        Check_Record_Is_Overlap = False
        ' A blank name or parent skips the check and reports no duplicate.
        If IsBlank(Item_Name) Or IsBlank(Parent_Tmp_Id) Then
            Exit Function
        End If
        strSQL = OverlapSqlPart1 & Replace(Item_Name, "'", "''") & OverlapSqlPart2 & Replace(Parent_Tmp_Id, "'", "''") & OverlapSqlPart3
        RS = QueryExt(strSQL)
        ' Any row counts as a duplicate; the message is shown here, so callers only need to stop
        ' on True.
        If Not RS.EOF And Not RS.BOF Then
            MsgBox(strMsgInfo, MsgBoxStyle.Exclamation, msgTitle)
            Check_Record_Is_Overlap = True
        End If
        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

#End Region

#Region "功能:获取条目名称.参数:1.Item_Id 条目唯一标识"
    Public Function Get_Item_Name(ByVal Item_Id As String) As String
        Dim strSQL As String
        Get_Item_Name = ""
        If IsBlank(Item_Id) Then
            Exit Function
        End If
        strSQL = ItemNameSqlPart1 & Replace(Item_Id, "'", "''") & ItemNameSqlPart2
        RS = QueryExt(strSQL)
        ' An id with no matching row returns an empty string.
        If Not RS.EOF And Not RS.BOF Then
            Get_Item_Name = CStr(RS.Fields(ItemNameField).Value)
        End If
        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

#End Region

#Region "功能:获取类型名称.参数:1.Item_Type_Id 条目类型ID"

    Public Function Get_Item_Type_Name(ByVal Item_Type_Id As String) As String
        Dim strSQL As String
        Get_Item_Type_Name = "" '类型ID在第一级字典中一定存在
        ' A blank type id returns the empty string without querying.
        If IsBlank(Item_Type_Id) Then
            Exit Function
        End If
        strSQL = ItemTypeNameSqlPart1 & Replace(Item_Type_Id, "'", "''") & ItemTypeNameSqlPart2
        RS = QueryExt(strSQL)
        If Not RS.EOF And Not RS.BOF Then
            Get_Item_Type_Name = CStr(RS.Fields(ItemTypeNameField).Value)
        End If
        RS.Close()
        RS = Nothing
        DbDisconnect()
    End Function

#End Region

#Region "功能:检查输入数值是否超过限定数值.参数:1.TmpNum 需要检查是否超过的数值  2.SubjectId业务科目ID"
    Public Function Is_Over_Max_Value(ByVal TmpNum, ByVal Subject_Id) As Boolean
        Dim strValuePart()
        Dim TmpValue As Object
        Dim TmpSql As Object
        Dim OverValue As Boolean
        Is_Over_Max_Value = False
        ' Non-numeric input, a blank subject or a subject absent from MaxValueTable all return
        ' False.
        If IsBlank(Subject_Id) Or Not IsNumeric(TmpNum) Then
            Exit Function
        End If
        If Not In_Db(MaxValueTable, MaxValueKeyField, CStr(Subject_Id)) Then
            Exit Function
        End If
        TmpSql = GetInfo(MaxValueInfoTable, MaxValueInfoField, MaxValueInfoKeyField, CStr(Subject_Id))
        ' The seventh part of the split string is the limit; 0 means no limit, otherwise input
        ' above it is over, e.g. limit 500 and input 620 gives True.
        strValuePart = Split(TmpSql, MaxValueSeparator)
        TmpValue = strValuePart(6)
        OverValue = TmpValue <> 0 And TmpNum * 1 > TmpValue * 1
        If OverValue Then
            Is_Over_Max_Value = True
        End If
    End Function

#End Region

#Region "功能:递归检查是否已经被使用.参数:查询的条件"
    Public Function Have_Data_In_Relate_Table(ByVal id) As Boolean
        Dim rexist As Boolean
        Dim bMeeting As Boolean
        Dim bFound As Boolean
        Dim arrRelatedTable() As String
        Dim intI
        Dim strSQL
        arrRelatedTable = Split(RelatedTableList, RelatedTableSeparator)
        Have_Data_In_Relate_Table = False
        If IsBlank(id) Then
            Exit Function
        End If
        ' A row from either this lookup or the following Meeting lookup blocks deletion; RS is
        ' closed between them because the second query reuses it.
        strSQL = RelateSqlPart1 & Replace(Convert.ToString(id), "'", "''") & RelateSqlPart2
        RS = QueryExt(strSQL)
        If Not RS.EOF Then
            rexist = True
        Else
            rexist = False
        End If
        RS.Close()
        strSQL = MeetingSqlPart1 & Replace(Convert.ToString(id), "'", "''") & MeetingSqlPart2
        RS = QueryExt(strSQL)
        If Not RS.EOF Then
            bMeeting = True
        Else
            bMeeting = False
        End If
        RS.Close()
        RS = Nothing
        DbDisconnect()
        If rexist Or bMeeting Then
            MsgBox("该字典存在引用,无法删除.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, msgTitle)
            Have_Data_In_Relate_Table = True
            Exit Function
        End If
        bFound = False
        ' Entries are tested by substring, so an entry containing a longer id that includes this
        ' one also matches.
        For intI = 1 To arrRelatedTable.Length
            If InStr(arrRelatedTable(intI - 1), id) > 0 Then
                bFound = True
                Exit For
            End If
        Next
        If bFound Then
            MsgBox(msgDictInRelatedTable, MsgBoxStyle.Exclamation, msgTitle)
            Have_Data_In_Relate_Table = True
        End If
    End Function

#End Region

End Class
