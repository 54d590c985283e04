''' <summary>
''' The names the pieces of clsBankSaveInfo use: the deposit types, the tables and columns of the
''' deposits (M_Bank_Save_Info) and their withdrawals (M_Bank_Save_Withdraw), the recordsets and the
''' objects and settings around them.
''' </summary>
Partial Public Class clsBankSaveInfo

    ' Deposit types (GlobalDefinitions.SaveTypeList), one way of reckoning interest each.
    Public Const COMPOUND_DAILY As String = "活期"
    Public Const COMPOUND_SIMPLE As String = "整存整取"
    Public Const PERIOD As String = "零存整取"
    Public Const COMPOUND_MONTHLY As String = "整存零取"
    Public Const INTEREST_SIMPLE As String = "存本取息"

    ''' <summary>
    ''' The deposits table and its columns.
    ''' </summary>
    Private Class Pub_Bank_Save
        Public Const Table_Name As String = "M_Bank_Save_Info"
        Public Const Table_Column_Account_Id As String = "Account_Id"
        Public Const Table_Column_Account_No As String = "Account_No"
        Public Const Table_Column_Account_Serial As String = "Account_Serial"
        Public Const Table_Column_Card_ID As String = "Card_Id"
    End Class

    ''' <summary>
    ''' The bank card column of the deposits table.
    ''' </summary>
    Private Class Pub_Bank_Card
        Public Const Table_Column_Card_Id As String = "Card_Id"
    End Class

    Private Const tblBank As String = "M_Bank_Save_Info"
    Private Const tblBank_SaveNo As String = "Account_Id"
    Private Const tblBank_CardNo As String = "Card_Id"
    Private Const tblBank_BankName As String = "Account_Serial"
    Private Const tblBank_BankAcc As String = "Save_Type"
    Private Const tblBank_CardDate As String = "CreditUseStartDate"
    Private Const tblBank_EndDate As String = "CreditExpireDate"
    Private Const tblLiveAcc As String = "M_Bank_Save_Withdraw"
    Private Const tblLiveAcc_SaveNo As String = "Save_Withdraw_Id"
    Private Const tblLiveAcc_Support As String = "Account_Id"
    Private Const tblLiveAcc_Type As String = "Use_Type"

    ''' <summary>
    ''' Get_New_Id counts the deposits; the count plus one numbers the new one.
    ''' </summary>
    Private ReadOnly Property Get_New_Id_Sql As String
        Get
            Return "select count(*) "
        End Get
    End Property

    Private rsP As ADODB.Recordset
    Private adoPrimaryRS As ADODB.Recordset

    Private ReadOnly Property gobj_Database As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    Private ReadOnly Property gdbLink As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    Private ReadOnly Property objDatabase As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' The program's objects and settings of the same names.
    ''' </summary>
    Private Class modMain
        Public Shared ReadOnly Property gstrPresentMember As String
            Get
                Return SharedState.GlobalDefinitions.LoginName
            End Get
        End Property

        Public Shared ReadOnly Property gdbLogLink As clsDatabaseLink
            Get
                Return SharedState.GlobalDefinitions.DatabaseLink
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The finance state figures (the cash in hand).
    ''' </summary>
    Private ReadOnly Property gdbconn As clsFinanceStateAnalysis
        Get
            Return SharedState.GlobalDefinitions.FinanceStateAnalysis
        End Get
    End Property

    Private ReadOnly Property objSqlClass As clsHuangLi
        Get
            Return SharedState.GlobalDefinitions.HuangLi
        End Get
    End Property

    Private ReadOnly Property objSystemInfo As clsSystemInfo
        Get
            Return SharedState.GlobalDefinitions.SystemInfo
        End Get
    End Property

    Private ReadOnly Property gclsBankCardInfo As clsBankCard
        Get
            Return SharedState.GlobalDefinitions.BankCard
        End Get
    End Property

    Private ReadOnly Property gclsIncomeInfo As clsIncomeInfo
        Get
            Return SharedState.GlobalDefinitions.IncomeInfo
        End Get
    End Property

    Private ReadOnly Property gUserName As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    ''' <summary>
    ''' The demand-deposit rate and the interest tax rate the program read from M_Sys_Info.
    ''' </summary>
    Private ReadOnly Property gCurrentRate As Double
        Get
            Return SystemRoutines.AppRoutines.currentBankSavingRate
        End Get
    End Property

    Private ReadOnly Property CurrentBankRate As Double
        Get
            Return gCurrentRate
        End Get
    End Property

    Private ReadOnly Property gInterestTaxRate As Double
        Get
            Return SystemRoutines.AppRoutines.currentBankTaxRate
        End Get
    End Property

    ''' <summary>
    ''' SQL kept under a name in M_Sql_Table.
    ''' </summary>
    Private Function Get_Sql_By_Name(ByVal sqlName As String) As String
        Return GetSqlStr(sqlName)
    End Function

    Private Function Get_Sql_Text(ByVal sqlName As String) As String
        Return GetSqlStr(sqlName)
    End Function

    Private Function Get_Select_SQL(ByVal sqlName As String) As String
        Return GetSqlStr(sqlName)
    End Function

    Private Function Get_Date_SQL(ByVal Value As Object, ByVal Format_Str As String) As String
        Return FormatDate(Value, Format_Str)
    End Function

    Private Function FormatText(ByVal Value As Object, ByVal Format_Str As String) As String
        Return FormatDate(Value, Format_Str)
    End Function

    Private Function DateTimeText(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    Private Function FormatDateTimeStr(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    Private Function IsRecordExisted(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Boolean
        Return GetFieldBoolean(Tmp_Table_Name, Tmp_Field_Name, Tmp_FieldId_Name, Tmp_Id)
    End Function

End Class
