''' <summary>
''' The names clsHouseInfo uses: its rights check and the string table it and clsHoliday read.
''' </summary>
Partial Public Class clsHouseInfo

    Private Function realchk_potence(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Boolean
        Return GetFieldBoolean(Tmp_Table_Name, Tmp_Field_Name, Tmp_FieldId_Name, Tmp_Id)
    End Function

End Class

''' <summary>
''' The program's hidden strings, by number.
''' </summary>
Friend NotInheritable Class gc_lang

    Public Shared Function GetString(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

End Class
