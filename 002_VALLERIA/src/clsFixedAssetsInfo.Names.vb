''' <summary>
''' The names clsFixedAssetsInfo uses: the date helper and its record check.
''' </summary>
Partial Public Class clsFixedAssetsInfo

    Private ReadOnly Property DateTools As clsHuangLi
        Get
            Return SharedState.GlobalDefinitions.HuangLi
        End Get
    End Property

    Private Function Check_Record(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Boolean
        Return GetFieldBoolean(Tmp_Table_Name, Tmp_Field_Name, Tmp_FieldId_Name, Tmp_Id)
    End Function

End Class
