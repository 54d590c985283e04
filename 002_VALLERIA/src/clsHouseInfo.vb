''' <summary>
''' Reads and checks CRIM_HOUSE records, and checks permissions and related data for a house id.
''' Each query method runs one SQL statement through QueryExt and reads the recordset. It then
''' closes the recordset and calls DbDisconnect, so every call releases its own connection. The
''' check methods show a localized message box themselves when they return the blocking result, so
''' callers only need the Boolean. An empty id or name short-circuits to a default result without
''' touching the database.
''' </summary>
Public Class clsHouseInfo
    Inherits clsDatabaseLink
    ''' <summary>
    ''' The new id is max + 1, so max 41 gives 42.
    ''' </summary>
    Public Function Get_New_Id() As String

        Const s_values As String = "VALUES("
        Dim sql_tmp As String
        Dim max_id As Integer

        sql_tmp = "SELECT max(id) "
        sql_tmp = sql_tmp & "FROM CRIM_HOUSE "

        rs = QueryExt(sql_tmp)

        ' An empty table yields one row with a NULL max, so the first id is 1.
        If rs.EOF = False AndAlso Not IsDBNull(rs.Fields(0).Value) Then
            max_id = rs.Fields(0).Value + 1
        Else
            max_id = 1
        End If

        Get_New_Id = CStr(max_id)
        rs.Close()
        rs = Nothing
        DbDisconnect()
    End Function

    Public Function Get_House_Name(ByVal House_Id) As Object
        Dim Sql_Tmp As String
        Dim isRecordExist As Boolean
        Get_House_Name = ""

        If Is_Empty_Value(House_Id) Then
            Exit Function
        End If

        ' Val keeps the clause numeric: "12abc" gives 12, and a non-numeric id gives 0.
        Sql_Tmp = "SELECT type,name FROM CRIM_HOUSE WHERE id =" & Val(House_Id & "") & ";"

        rs = QueryExt(Sql_Tmp)
        isRecordExist = (rs.EOF = False) And (rs.BOF = False)

        If (isRecordExist) Then
            Get_House_Name = rs.Fields("name").Value
        End If

        rs.Close()
        rs = Nothing
        DbDisconnect()

    End Function

    '检查监室的类型和名字的组合信息
    '如果已经存在，则返回true
    Public Function Check_Record_Is_Overlap(ByVal House_Type, ByVal House_Name) As Boolean
        Dim rs As New ADODB.RecordsetClass
        Dim sql_tmp As String
        Dim isRecordExist As Boolean

        Check_Record_Is_Overlap = False

        If Is_Empty_Value(House_Type) Or Is_Empty_Value(House_Name) Then
            Exit Function
        End If

        ' A row matches when either the type or the name already exists, not only the pair. Single
        ' quotes in the name are doubled for the SQL literal.
        sql_tmp = "SELECT type,name FROM CRIM_HOUSE " & _
           " WHERE type = " & Val(House_Type & "") & _
           " or name = '" & Replace(House_Name & "", "'", "''") & "'"


        rs = QueryExt(sql_tmp)

        isRecordExist = (rs.EOF = False) And (rs.BOF = False)
        If (isRecordExist) Then
            MsgBox(gc_lang.GetString(88710), vbExclamation, gc_lang.GetString(88728))
            Check_Record_Is_Overlap = True
        End If

        rs.Close()
        rs = Nothing
        DbDisconnect()
    End Function

    Public Function Operate_Allowed(ByVal id) As Boolean
        Dim res As Boolean
        Dim flag As Boolean

        ' An empty id counts as allowed, so the permission check runs only for a real id.
        Operate_Allowed = True

        flag = Is_Empty_Value(id)
        If flag Then
            Exit Function
        End If

        res = realchk_potence(gc_lang.GetString(88744), gc_lang.GetString(88750), gc_lang.GetString(88778), id)

        flag = Not res
        If flag Then
            MsgBox(gc_lang.GetString(88800), vbExclamation, gc_lang.GetString(88842))

            Operate_Allowed = False
        End If

    End Function

    Public Function Have_Data_In_Relate_Table(ByVal id) As Boolean
        Dim flag As Boolean
        Dim res As Boolean

        ' An empty id reports no related data.
        Have_Data_In_Relate_Table = False

        res = Is_Empty_Value(id)
        If res Then
            Exit Function
        End If

        flag = Query_Record_In_Table(gc_lang.GetString(88858), gc_lang.GetString(88864), gc_lang.GetString(88882), id)

        res = flag
        If res Then
            MsgBox(gc_lang.GetString(88902), vbExclamation, gc_lang.GetString(88982))
            Have_Data_In_Relate_Table = True
        End If
    End Function

End Class
