''' <summary>
''' The names clsNoteAffairInfo uses: the log it records into and its small helpers.
''' </summary>
Partial Public Class clsNoteAffairInfo

    ''' <summary>
    ''' The operation log.
    ''' </summary>
    Private ReadOnly Property DtFactory As clsSystemLogRecord
        Get
            Return SharedState.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    Private Function GetRecycleTable(ByVal Tmp_Table_Name As String) As String
        Return Get_Table_Desc(Tmp_Table_Name)
    End Function

    Private Function FormatText(ByVal Value As Object, ByVal Format_Str As String) As String
        Return FormatDate(Value, Format_Str)
    End Function

    ''' <summary>
    ''' The SQL as it is written.
    ''' </summary>
    Private Function SqlConvert(ByVal Sql As String) As String
        Return Sql
    End Function

End Class
