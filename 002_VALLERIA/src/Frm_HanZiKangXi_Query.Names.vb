Partial Public Class Frm_HanZiKangXi_Query

    ' The names this window uses for the program's objects and helpers.

    Private Class myModule
        ''' <summary>
        ''' dCollection returns the shared SystemLogRecord object under the name this window's code
        ''' uses.
        ''' </summary>
        Public Shared ReadOnly Property dCollection As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    Private ReadOnly Property myConn As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    '当前查询的类别
    Private LishJilu As Integer
    ''' <summary>
    ''' 0, the Integer default, leaves LishJilu at no query, and 1 marks a KangXi query.
    ''' </summary>
    Private Const LishChaxun_None As Integer = 0
    Private Const LishChaxun_HANZI_KangXi As Integer = 1

    '康熙字典的数据表 (康熙字典部首索引) 不在数据库中时为 True
    Private Function Check_HanZi(ByVal xName As Object) As Boolean
        ' The check counts MSysObjects rows with that table name, then closes the recordset and
        ' disconnects, so the shared link is left disconnected.
        Dim tableRs As Object = myConn.QueryExt("select count(*) from MSysObjects where Name='康熙字典部首索引'")
        Check_HanZi = (tableRs.Fields(0).Value = 0)
        tableRs.Close()
        myConn.DbDisconnect()
    End Function

    Private Sub WindowState_Reset(ByVal frm As Form)
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
    End Sub

End Class
