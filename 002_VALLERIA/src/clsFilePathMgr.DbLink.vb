''' <summary>
''' The database objects clsFilePathMgr reaches through modDataBase.gobjDBLink.
''' </summary>
Partial Public Class clsFilePathMgr

    Private Class modDataBase
        Public Shared ReadOnly gobjDBLink As New DBLinkObjects

        Public Class DBLinkObjects
            Public objDbApi As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
            Public objRecordset As Object
        End Class
    End Class

End Class
