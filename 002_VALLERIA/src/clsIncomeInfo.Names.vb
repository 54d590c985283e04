''' <summary>
''' The names clsIncomeInfo uses: its recordset, the current user and its helper functions.
''' </summary>
Partial Public Class clsIncomeInfo

    Private gobjRs As ADODB.Recordset

    ''' <summary>
    ''' The account that is logged in.
    ''' </summary>
    Private ReadOnly Property gUser_Name As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    ''' <summary>
    ''' The helper functions the income queries call.
    ''' </summary>
    Private Class Sub01

        Public Shared Function IsBlank(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        Public Shared Function Format_Date(ByVal Value As Object, ByVal Format_Str As String) As String
            Return Public_Main.FormatDate(Value, Format_Str)
        End Function

        Public Shared Function pub_Date(ByVal Value As Date) As String
            Return Public_Main.Format_Date_Time(Value)
        End Function

        Public Shared Function Round_Num(ByVal Value As Object, ByVal Digits As Integer) As Object
            Return Round_Value(Value, Digits)
        End Function

        Public Shared Function Build_Sql(ByVal Table_Name As String) As String
            Return "select * from " & Table_Name
        End Function

        Public Shared Function Link_DB(ByVal Table_Name As String, ByVal Field_Name As String, ByVal FieldId_Name As String, ByVal Id As Object) As Boolean
            Return SharedState.GlobalDefinitions.IncomeInfo.GetFieldBoolean(Table_Name, Field_Name, FieldId_Name, Id)
        End Function
    End Class

End Class
