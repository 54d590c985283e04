''' <summary>
''' Generates category IDs, looks up category names and checks for related records, each by building
''' SQL from resource strings and passing it to the inherited QueryExt or Query_Record_In_Table.
''' Results are read from the shared ADORecordset field. The first two functions close that
''' recordset, clear it and disconnect after each query.
''' </summary>
Public Class clsFixedCategory
    Inherits clsDatabaseLink

    Public Function Get_New_Id() As String
        Dim New_Id As String
        Dim new_index As Integer
        Dim sSQL As String
        Dim isEOF As Boolean

        sSQL = My.Resources.id_max_sel_SQL
        sSQL &= My.Resources.code59
        ADORecordset = QueryExt(sSQL)
        isEOF = ADORecordset.EOF
        ' With no row returned, numbering starts at 1; otherwise the first field plus one is used,
        ' so a stored 7 gives 8.
        If isEOF = True Then
            new_index = 1
        Else
            new_index = CInt(ADORecordset.Fields(0).Value + 1)
        End If
        ' The ID is a resource prefix followed by the number as text.
        New_Id = My.Resources.code1 & CStr(new_index)
        ADORecordset.Close()
        ADORecordset = Nothing
        DbDisconnect()
        Return New_Id
    End Function

    Public Function Get_Category_Name(ByVal Category_Id) As Object
        Get_Category_Name = ""
        ' A Nothing id returns the empty string without running a query.
        If IsNothing(Category_Id) Then
            Exit Function
        End If

        Dim sSQL As Object
        Dim bIsGoodRecord As Boolean

        sSQL = My.Resources.code48 & Category_Id & My.Resources.code9
        ADORecordset = QueryExt(sSQL)
        ' A current row exists only when both EOF and BOF are false.
        bIsGoodRecord = Not ADORecordset.EOF And Not ADORecordset.BOF
        If bIsGoodRecord Then
            Get_Category_Name = ADORecordset.Fields(My.Resources.code40).Value
        End If
        ADORecordset.Close()
        ADORecordset = Nothing
        DbDisconnect()
    End Function
    Public Function Have_Data_In_Relate_Table(ByVal id) As Boolean
        Dim Have_Data As Boolean = False
        If IsNothing(id) Then
            Return Have_Data
        End If
        Dim Have_Record As Boolean = Query_Record_In_Table(My.Resources.code2, My.Resources.code37, My.Resources.code27, id)
        If Have_Record = True Then
            ' The warning is shown here, so callers need not show their own before acting on True.
            Call MsgBox(My.Resources.code28, MsgBoxStyle.Exclamation, My.Resources.code29)
            Have_Data = True
        End If
        Return Have_Data
    End Function
End Class
