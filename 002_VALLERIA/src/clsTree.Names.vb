''' <summary>
''' The names clsTree uses: the program's database object, its string table and the current user.
''' </summary>
Partial Public Class clsTree

    Private ReadOnly Property gDb As clsDatabaseLink
        Get
            Return SharedState.GlobalDefinitions.DatabaseLink
        End Get
    End Property

    Private ReadOnly Property gUserID As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    Private Function FormatDateValue(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    ''' <summary>
    ''' The program's hidden strings, by number.
    ''' </summary>
    Private Class M
        Public Shared Function DecodeString(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

End Class
