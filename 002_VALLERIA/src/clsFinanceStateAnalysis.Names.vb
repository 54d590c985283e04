''' <summary>
''' The names clsFinanceStateAnalysis uses: its recordset and the program's objects it reads the
''' figures through.
''' </summary>
Partial Public Class clsFinanceStateAnalysis

    ''' <summary>
    ''' Recordset held by each instance; nothing in these members opens or closes it.
    ''' </summary>
    Private ADO_Rst As ADODB.Recordset

    ''' <summary>
    ''' Each property reads the shared object from SharedState.GlobalDefinitions on every access, so
    ''' this class builds none of its own and picks up any replacement made there.
    ''' </summary>
    Private ReadOnly Property ADO_DB As clsDatabaseLink
        Get
            Return SharedState.GlobalDefinitions.DatabaseLink
        End Get
    End Property

    Private ReadOnly Property Bank_Saving As clsBankSaveInfo
        Get
            Return SharedState.GlobalDefinitions.BankSaveInfo
        End Get
    End Property

    Private ReadOnly Property Deposit_Calc As clsFixedAssetsInfo
        Get
            Return SharedState.GlobalDefinitions.FixedAssetsInfo
        End Get
    End Property

    Private ReadOnly Property Item_Info As clsmyClsItemTable
        Get
            Return SharedState.GlobalDefinitions.ItemTable
        End Get
    End Property

    ''' <summary>
    ''' The same grid formatter instance other classes use.
    ''' </summary>
    Private ReadOnly Property DGV_Setting As clsDataGridViewSetting
        Get
            Return SharedState.GlobalDefinitions.DataGridViewSetting
        End Get
    End Property

End Class
