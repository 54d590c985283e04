''' <summary>
''' The names clsShouZhiPlanInfo uses: its recordset, the log, the objects that book a plan's
''' income, payout and bank movements, and the current user.
''' </summary>
Partial Public Class clsShouZhiPlanInfo

    Private DBRec As ADODB.Recordset

    Private ReadOnly Property DbApi As clsDatabaseLink
        Get
            ' Returning Me means every call made through DbApi runs on this same object and its
            ' own connection.
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' The operation log.
    ''' </summary>
    Private ReadOnly Property StdDb As clsSystemLogRecord
        Get
            ' The shared log object is looked up again on each read, so a replacement placed in
            ' SharedState is picked up at the next access.
            Return SharedState.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    Private Function GetTableDescription(ByVal Tmp_Table_Name As String) As String
        Return Get_Table_Desc(Tmp_Table_Name)
    End Function

    Private Function FormatTimeString(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    Private ReadOnly Property gCurrentUserName As String
        Get
            ' Read from SharedState on each access, so a change of login takes effect at once.
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    Private ReadOnly Property gZhiChuInfo As clsPayoutInfo
        Get
            ' This and the next three properties hand out the program's shared booking objects;
            ' this class only reads them and never creates or stores its own.
            Return SharedState.GlobalDefinitions.PayoutInfo
        End Get
    End Property

    Private ReadOnly Property gShouRuInfo As clsIncomeInfo
        Get
            Return SharedState.GlobalDefinitions.IncomeInfo
        End Get
    End Property

    Private ReadOnly Property gBankWithdrawInfo As clsBankWithdrawInfo
        Get
            Return SharedState.GlobalDefinitions.BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property gBankSaveInfo As clsBankSaveInfo
        Get
            Return SharedState.GlobalDefinitions.BankSaveInfo
        End Get
    End Property

End Class
