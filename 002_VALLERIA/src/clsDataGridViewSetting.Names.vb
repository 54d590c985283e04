''' <summary>
''' The names the pieces of clsDataGridViewSetting use: the recordset of the column settings, the
''' database paths it switches between, the holiday object and its helpers.
''' </summary>
Partial Public Class clsDataGridViewSetting

    ''' <summary>
    ''' The column settings (M_Field_Info) read by DataGridViewFormatSetting.
    ''' </summary>
    Private EmptyTable As ADODB.Recordset

    ''' <summary>
    ''' The file the link opens; the column settings and the data are both in the main database.
    ''' </summary>
    Private Property Cur_Db_Path As String
        Get
            Return LuJingText
        End Get
        Set(ByVal value As String)
            LuJingText = value
        End Set
    End Property

    Private ReadOnly Property Cfg_Db_Path As String
        Get
            Return MainDbPath
        End Get
    End Property

    Private ReadOnly Property Data_Db_Path As String
        Get
            Return MainDbPath
        End Get
    End Property

    Private Function FormatDate_Str(ByVal Value As Object, ByVal Format_Str As String) As String
        Return FormatDate(Value, Format_Str)
    End Function

    Private Function Return_Is_Empty_String_Flag(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    ''' <summary>
    ''' The holiday object.
    ''' </summary>
    Private Class cv_Business
        Public Shared ReadOnly Property IV_Holidy As clsHoliday
            Get
                Return SharedState.GlobalDefinitions.Holiday
            End Get
        End Property
    End Class

End Class
