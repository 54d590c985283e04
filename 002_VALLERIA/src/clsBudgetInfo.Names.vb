''' <summary>
''' The names clsBudgetInfo uses: its recordset, its reader of stored fields and its helpers.
''' </summary>
Partial Public Class clsBudgetInfo

    Private myrs As ADODB.Recordset

    Private ReadOnly Property InfoReader As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' A date as text in a format written the VB6 way, where "mm" next to "yyyy" and "dd" is the
    ''' month: "yyyy-mm-dd" gives 2024-03-05.
    ''' </summary>
    Private Function Date_Str_Format(ByVal Value As Object, ByVal Format_Str As String) As String
        Return FormatDate(Value, Replace(Format_Str, "mm", "MM"))
    End Function

    Private Function Get_DataBase_Value_String_Function(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Boolean
        Return GetFieldBoolean(Tmp_Table_Name, Tmp_Field_Name, Tmp_FieldId_Name, Tmp_Id)
    End Function

End Class
