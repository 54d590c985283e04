''' <summary>
''' The names clsSystemLogRecord uses: the file the log tables are in and the user it records.
''' </summary>
Partial Public Class clsSystemLogRecord

    ''' <summary>
    ''' The log tables are in the main database.
    ''' </summary>
    Private ReadOnly Property LogDbPath As String
        Get
            Return MainDbPath
        End Get
    End Property

    ''' <summary>
    ''' The file the link opens.
    ''' </summary>
    Private Property CurrentDbPath As String
        Get
            Return LuJingText
        End Get
        Set(ByVal value As String)
            LuJingText = value
        End Set
    End Property

    ''' <summary>
    ''' The account that is logged in.
    ''' </summary>
    Private ReadOnly Property LoginUserName As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    Private Function ToDateString(ByVal Value As Object, ByVal Format_Str As String) As String
        Return FormatDate(Value, Format_Str)
    End Function

    Private Function ToDateTimeString(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

End Class
