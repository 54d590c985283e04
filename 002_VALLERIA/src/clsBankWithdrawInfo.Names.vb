''' <summary>
''' The names clsBankWithdrawInfo uses: its recordset, its string table and its helpers.
''' </summary>
Partial Public Class clsBankWithdrawInfo

    Private Recordset1 As ADODB.Recordset

    ''' <summary>
    ''' The program's hidden strings, by number.
    ''' </summary>
    Private Function msgnew(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    ''' <summary>
    ''' SQL kept under a name in M_Sql_Table.
    ''' </summary>
    Private Function SqlTranslate(ByVal sqlName As String) As String
        Return GetSqlStr(sqlName)
    End Function

    Private Function FormatNumeric(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Num(Value, Digits)
    End Function

    Private Function QuanxianDbOperatorAllowed(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Boolean
        Return GetFieldBoolean(Tmp_Table_Name, Tmp_Field_Name, Tmp_FieldId_Name, Tmp_Id)
    End Function

End Class
