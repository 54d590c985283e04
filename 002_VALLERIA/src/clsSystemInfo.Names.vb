''' <summary>
''' The program's database object under the path clsSystemInfo reaches it by.
''' </summary>
Partial Public Class clsSystemInfo

    ''' <summary>
    ''' The "is empty" check, reached as SystemInfo.PublicFunction.IsNull.
    ''' </summary>
    Private ReadOnly Property PublicFunction As PublicFunctions
        Get
            Return New PublicFunctions
        End Get
    End Property

    Private Class PublicFunctions
        Public Function IsNull(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function
    End Class

    Private Class PublicData
        Public Class PublicVariable
            Public Shared ReadOnly Property DatabaseLink As clsDatabaseLink
                Get
                    Return SharedState.GlobalDefinitions.DatabaseLink
                End Get
            End Property
        End Class
    End Class

End Class
