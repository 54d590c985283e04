' The helper modules that the forms reach under names of their own (AppCommon.Globals.Rs,
' GlobalData.DbModule.DbConn, PublicVar.gObjComm ...). Each member is the one shared object or
' value of GlobalDefinitions (DatabaseLink, Rs, SystemLogRecord, UserInfo ...) or hands on to the
' routine that does the job. Written as classes with Shared members, so that no member name
' spreads into the root namespace.

Namespace AppCommon
    Class Globals
        ''' <summary>
        ''' Each Rs-style property in this file reads and writes GlobalDefinitions.Rs on every
        ''' access, so a recordset stored under one alias is seen at once under all the others.
        ''' </summary>
        Public Shared Property Rs As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
        ''' <summary>
        ''' A Shared field copies the reference DatabaseLink holds when this class is first used. If
        ''' DatabaseLink is later given a new object, Db keeps the old one; the Rs properties do not
        ''' have this limit.
        ''' </summary>
        Public Shared Db As clsDatabaseLink = DatabaseLink
        ''' <summary>
        ''' The name is qualified because, inside this class, a bare HuangLi would be this field
        ''' itself, which is still Nothing while it is being initialized.
        ''' </summary>
        Public Shared HuangLi As clsHuangLi = GlobalDefinitions.HuangLi
        ' 记录集的游标位置
        Public Shared CursorMode As Integer
        ''' <summary>
        ''' The value is written as a plain literal, while the next constant takes its value from
        ''' the ADODB CursorLocationEnum itself.
        ''' </summary>
        Public Const CursorModeDefault As Integer = 2                 ' adUseServer
        Public Const CursorModeClient As Integer = ADODB.CursorLocationEnum.adUseClient
    End Class

    Class GlobalModule
        ''' <summary>
        ''' CommonFunction is the same database link object as AppCommon.Globals.Db, reached under
        ''' another name.
        ''' </summary>
        Public Shared CommonFunction As clsDatabaseLink = DatabaseLink
        Public Shared IsSuspendWindowShow As Boolean
        Public Shared IsSuspendTopMost As Boolean
        ''' <summary>
        ''' This starts at 1 rather than the Double default of 0.
        ''' </summary>
        Public Shared SuspendOpacity As Double = 1
        Public Shared DevelopmentToolPath As String = ""

        ' 窗体的鼠标穿透 (串刺し)
        Class WindowHelper
            ''' <summary>
            ''' Both calls in this class go to APIFunction.setFormTransparent and differ only in the
            ''' flag: True turns the pass-through on, and False turns it off again.
            ''' </summary>
            Public Shared Sub setMouseChuanTou(ByVal frm As Object)
                APIFunction.setFormTransparent(frm, True)
            End Sub

            Public Shared Sub CancelMouseChuanTou(ByVal frm As Object)
                APIFunction.setFormTransparent(frm, False)
            End Sub
        End Class
    End Class

    Class PublicFunctions
        ''' <summary>
        ''' Every emptiness check in this file, whatever its name, ends in Public_Main.IsEmptyValue,
        ''' so a change there changes all of them together.
        ''' </summary>
        Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        ''' <summary>
        ''' With no format given, the value goes to Public_Main.FormatDate as yyyy-MM-dd.
        ''' ToShortDateSql below always uses that format.
        ''' </summary>
        Public Shared Function FormatText(ByVal Value As Object, Optional ByVal FormatString As String = "yyyy-MM-dd") As String
            Return Public_Main.FormatDate(Value, FormatString)
        End Function

        Public Shared Function ToShortDateSql(ByVal Value As Object) As String
            Return Public_Main.FormatDate(Value, "yyyy-MM-dd")
        End Function

        ''' <summary>
        ''' The Sql text is returned exactly as given, with no quoting or rewriting applied.
        ''' </summary>
        Public Shared Function BuildSql(ByVal Sql As String) As String
            Return Sql
        End Function

        ''' <summary>
        ''' The arguments are passed on in a different order from this signature: table, then
        ''' FieldName, then IdField, then Id. Each of the first three goes through CStr first.
        ''' </summary>
        Public Shared Function CheckOperateAllowed(ByVal TableName As Object, ByVal IdField As Object, ByVal FieldName As Object, ByVal Id As Object) As Boolean
            Return DatabaseLink.GetFieldBoolean(CStr(TableName), CStr(FieldName), CStr(IdField), Id)
        End Function
    End Class

    Class CommonModule
        Public Shared Function IsUserLoggedIn() As Boolean
            Return Public_Main.IsUserLoggedIn()
        End Function

        Public Shared Sub ShowLoginForm()
            AppModules.AppFunctions.ShowLoginForm()
        End Sub

        Public Shared Sub OpenLinkFile(ByVal Link As String)
            Public_Main.Open_Link(Link)
        End Sub
    End Class
End Namespace

Namespace AppData
    Class GlobalVars
        ''' <summary>
        ''' Rst goes to the same store as every other Rs alias.
        ''' </summary>
        Public Shared Property Rst As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
        Public Shared DbLink As clsDatabaseLink = DatabaseLink
        ''' <summary>
        ''' The value is read from LoginName on each access, so it follows the current login. It is
        ''' empty while LoginName is still "".
        ''' </summary>
        Public Shared ReadOnly Property DataCenter As String
            Get
                Return LoginName
            End Get
        End Property
    End Class

    Class Globals
        ''' <summary>
        ''' This is a separate class from AppCommon.Globals; only the namespaces keep the two apart.
        ''' </summary>
        Public Shared Db As clsDatabaseLink = DatabaseLink
        Public Shared Members As clsFamilyMember = FamilyMember
        Public Shared Subjects As clsTree = TreeHelper
    End Class
End Namespace

Class GlobalData
    ''' <summary>
    ''' Several names in this class share one object: UserDb and CurrentUser, OperLog and
    ''' OperationLog, and FamilyMgr and Member_Info.
    ''' </summary>
    Public Shared DB As clsDatabaseLink = DatabaseLink
    Public Shared UserDb As clsUserInfo = UserInfo
    Public Shared CurrentUser As clsUserInfo = UserInfo
    Public Shared OperLog As clsSystemLogRecord = SystemLogRecord
    Public Shared OperationLog As clsSystemLogRecord = SystemLogRecord
    Public Shared Bank_Save_Info As clsBankSaveInfo = BankSaveInfo
    Public Shared Bank_Withdraw_Info As clsBankWithdrawInfo = BankWithdrawInfo
    Public Shared FamilyMgr As clsFamilyMember = FamilyMember
    Public Shared Member_Info As clsFamilyMember = FamilyMember
    Public Shared Income_Info As clsIncomeInfo = IncomeInfo
    Public Shared Payout_Info As clsPayoutInfo = PayoutInfo
    Public Shared Crypto As clsEncryptCodeFunc = EncryptCodeFunc
    Public Shared Date_Util As clsHuangLi = HuangLi
    Public Shared Property Query_Rs As Object
        Get
            Return GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            GlobalDefinitions.Rs = value
        End Set
    End Property
    ''' <summary>
    ''' User_Name, CurrentUserName and CurrentAccount all read LoginName live and always agree.
    ''' </summary>
    Public Shared ReadOnly Property User_Name As String
        Get
            Return LoginName
        End Get
    End Property

    Public Shared ReadOnly Property CurrentUserName As String
        Get
            Return LoginName
        End Get
    End Property

    Public Shared ReadOnly Property CurrentAccount As String
        Get
            Return LoginName
        End Get
    End Property

    Class DbModule
        Public Shared DbConn As clsDatabaseLink = DatabaseLink
        Public Shared Property Rst As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
    End Class

    Class SystemVariables
        ''' <summary>
        ''' The path is built once, when SystemVariables is first used. For example, "C:\App" gives
        ''' "C:\App\Sound", and a later change to AppPath does not reach this field.
        ''' </summary>
        Public Shared SoundFilePath As String = AppPath & "\Sound"
    End Class
End Class

Class PublicVar
    ''' <summary>
    ''' gObjComm and Conn hold the same database link object.
    ''' </summary>
    Public Shared gObjComm As clsDatabaseLink = DatabaseLink
    Public Shared Conn As clsDatabaseLink = DatabaseLink
    Public Shared gHuangLi As clsHuangLi = HuangLi
    Public Shared DgvSetting As clsDataGridViewSetting = DataGridViewSetting
    Public Shared OilTable As clsMeterInfo = MeterInfo
    ''' <summary>
    ''' These are Const declarations, so RuntimeState.DatabaseStateBusy and DatabaseStateIdle must
    ''' themselves be constants.
    ''' </summary>
    Public Const gDbBusy As Integer = RuntimeState.DatabaseStateBusy
    Public Const gDbIdle As Integer = RuntimeState.DatabaseStateIdle
    Public Shared Property gRs As Object
        Get
            Return GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            GlobalDefinitions.Rs = value
        End Set
    End Property
    Public Shared Property Rs As Object
        Get
            Return GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            GlobalDefinitions.Rs = value
        End Set
    End Property
    ''' <summary>
    ''' gDbState stores nothing itself; every read and write goes straight to
    ''' RuntimeState.DatabaseState.
    ''' </summary>
    Public Shared Property gDbState As Integer
        Get
            Return RuntimeState.DatabaseState
        End Get
        Set(ByVal value As Integer)
            RuntimeState.DatabaseState = value
        End Set
    End Property
End Class

Class ModFunction
    ''' <summary>
    ''' The single shared instance lets callers reach the instance-only IsEmptyString below as
    ''' ModFunction.gobjFunction.IsEmptyString(x).
    ''' </summary>
    Public Shared gobjFunction As ModFunction = New ModFunction

    Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Shared Function Is_Empty_Value(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Shared Function Is_Empty(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Function IsEmptyString(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    ''' <summary>
    ''' GetComboValue and Get_TextBox_Value both call Public_Main.GetControlValue, so they return
    ''' the same result for the same control.
    ''' </summary>
    Public Shared Function GetComboValue(ByVal ctrl As Object) As String
        Return Public_Main.GetControlValue(ctrl)
    End Function

    Public Shared Function Get_TextBox_Value(ByVal ctrl As Object) As String
        Return Public_Main.GetControlValue(ctrl)
    End Function

    ''' <summary>
    ''' FormatDate, Format_Value and FormatValue are interchangeable. Each passes its value and
    ''' format, yyyy-MM-dd by default, to Public_Main.FormatDate.
    ''' </summary>
    Public Shared Function FormatDate(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return Public_Main.FormatDate(Value, FormatText)
    End Function

    Public Shared Function Format_Value(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return Public_Main.FormatDate(Value, FormatText)
    End Function

    Public Shared Function FormatValue(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return Public_Main.FormatDate(Value, FormatText)
    End Function

    ''' <summary>
    ''' Unlike the wrappers above, this passes no format and leaves the choice to
    ''' Public_Main.Format_Date_Time.
    ''' </summary>
    Public Shared Function Get_Time_String(ByVal Value As Object) As String
        Return Public_Main.Format_Date_Time(Value)
    End Function

    Public Shared Function BuildCondition(ByVal FieldText As Object, ByVal Value As Object) As String
        Return Public_Main.BuildCondition(FieldText, Value)
    End Function

    ''' <summary>
    ''' Despite the name, this rounds a single value through Public_Main.RoundValue, to 4 digits by
    ''' default.
    ''' </summary>
    Public Shared Function SumColumns(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Double
        Return Public_Main.RoundValue(Value, Digits)
    End Function

    ''' <summary>
    ''' The -1 defaults are passed on unchanged, so Public_Main.CheckNumberRange decides what -1
    ''' means.
    ''' </summary>
    Public Shared Function Check_Value_Range(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1) As Boolean
        Return Public_Main.CheckNumberRange(ctrl, MinValue, MaxValue)
    End Function

    ' 清理窗体上各输入框的文字
    Public Shared Sub Form_Text_Trim(ByVal frm As Object)
        SystemRoutines.AppRoutines.CleanFormControls(frm)
    End Sub

    ' 有超长的输入时为 True
    Public Shared Function Check_Form_Input(ByVal frm As Object) As Boolean
        Return SystemRoutines.AppRoutines.CheckTextLength(frm)
    End Function

    Public Shared Sub CloseConnection()
        ' The shared link is disconnected. Every alias in this file that holds the same object
        ' sees the same connection state.
        DatabaseLink.DbDisconnect()
    End Sub

    Public Shared Function GetFieldName(ByVal FieldName As Object, Optional ByVal Digits As Integer = 2) As String
        ' Concatenating with "" turns Nothing into an empty string. Any other value comes back as
        ' its text.
        Return CStr(FieldName & "")
    End Function

    ' 条件：字段名与用逗号分开的各值 In (...)
    Public Shared Function GetInCondition(ByVal FieldText As Object, ByVal Values As Object) As String
        ' Quotes are doubled before commas become "','". In the reverse order, the quotes added
        ' for the commas would be doubled as well. For example, Name with "a,b'c" gives Name In
        ' ('a','b''c'). Spaces are kept, so "a, b" gives 'a',' b', and an empty Values gives Name
        ' In ('').
        Return FieldText & " In ('" & Replace(Replace(CStr(Values & ""), "'", "''"), ",", "','") & "')"
    End Function
End Class

Class ModGlobal
    ''' <summary>
    ''' The duplicate names share objects: GblCls_Main_DBConnect and objDb; OperationLog and objLog;
    ''' GridSetting and objDisplayText; g_member_info, objMembersInfo and MemberHelper; and
    ''' gClsPublic and objUserInfo.
    ''' </summary>
    Public Shared GblCls_Main_DBConnect As clsDatabaseLink = DatabaseLink
    Public Shared objDb As clsDatabaseLink = DatabaseLink
    Public Shared OperationLog As clsSystemLogRecord = SystemLogRecord
    Public Shared objLog As clsSystemLogRecord = SystemLogRecord
    Public Shared GridSetting As clsDataGridViewSetting = DataGridViewSetting
    Public Shared objDisplayText As clsDataGridViewSetting = DataGridViewSetting
    Public Shared g_BankSaveInfo As clsBankSaveInfo = BankSaveInfo
    Public Shared g_budget_info As clsBudgetInfo = BudgetInfo
    Public Shared g_item_info As clsmyClsItemTable = ItemTable
    Public Shared g_member_info As clsFamilyMember = FamilyMember
    Public Shared objMembersInfo As clsFamilyMember = FamilyMember
    Public Shared MemberHelper As clsFamilyMember = FamilyMember
    Public Shared objPayoutInfo As clsPayoutInfo = PayoutInfo
    Public Shared gFixedAssetsInfo As clsFixedAssetsInfo = FixedAssetsInfo
    Public Shared gClsPublic As clsUserInfo = UserInfo
    Public Shared objUserInfo As clsUserInfo = UserInfo
    ''' <summary>
    ''' IsQuitting starts False, and LogEnabled starts True.
    ''' </summary>
    Public Shared IsQuitting As Boolean
    Public Shared LogEnabled As Boolean = True

    Public Shared Property m_Recordset As Object
        Get
            Return GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            GlobalDefinitions.Rs = value
        End Set
    End Property

    ''' <summary>
    ''' The fee rate is typed Object and passed through to RuntimeState.FeeRate without conversion.
    ''' </summary>
    Public Shared Property g_Fee_Rate As Object
        Get
            Return RuntimeState.FeeRate
        End Get
        Set(ByVal value As Object)
            RuntimeState.FeeRate = value
        End Set
    End Property

    ''' <summary>
    ''' g_login_user and strUserName both read LoginName on each access.
    ''' </summary>
    Public Shared ReadOnly Property g_login_user As String
        Get
            Return LoginName
        End Get
    End Property

    Public Shared ReadOnly Property strUserName As String
        Get
            Return LoginName
        End Get
    End Property
End Class

''' <summary>
''' This root-level GlobalModule is a different class from AppCommon.GlobalModule. Code must qualify
''' the name wherever both namespaces are in reach.
''' </summary>
Class GlobalModule
    Public Shared Db As clsDatabaseLink = DatabaseLink
    Public Shared G_Db As clsDatabaseLink = DatabaseLink
    Public Shared GridSetting As clsDataGridViewSetting = DataGridViewSetting
    Public Shared Calendar As clsHuangLi = HuangLi
    Public Shared Holidays As clsHoliday = Holiday
    Public Shared G_UserRight As clsUserInfo = UserInfo
    ''' <summary>
    ''' EventList has no initializer and stays Nothing until assigned.
    ''' </summary>
    Public Shared EventList As Object

    Public Shared Property Rs As Object
        Get
            Return GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            GlobalDefinitions.Rs = value
        End Set
    End Property

    Public Shared Property G_Rs As Object
        Get
            Return GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            GlobalDefinitions.Rs = value
        End Set
    End Property

    ''' <summary>
    ''' LunarSetting reads and writes RuntimeState.GanZhiCalcMethod directly.
    ''' </summary>
    Public Shared Property LunarSetting As String
        Get
            Return RuntimeState.GanZhiCalcMethod
        End Get
        Set(ByVal value As String)
            RuntimeState.GanZhiCalcMethod = value
        End Set
    End Property
End Class

Namespace DataLayer
    Class ModData
        Public Shared Db As clsDatabaseLink = DatabaseLink
        Public Shared GridSetting As clsDataGridViewSetting = DataGridViewSetting

        Public Shared Property Rs As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
    End Class

    Class ModuleSettings
        ''' <summary>
        ''' Store is the system log record object.
        ''' </summary>
        Public Shared Store As clsSystemLogRecord = SystemLogRecord
    End Class

    Class DbAccess
        ''' <summary>
        ''' Accounts_Data holds the bank save object, while BankSave_Data holds the bank withdraw
        ''' object.
        ''' </summary>
        Public Shared Accounts_Data As clsBankSaveInfo = BankSaveInfo
        Public Shared BankSave_Data As clsBankWithdrawInfo = BankWithdrawInfo
    End Class
End Namespace

Class Mod_Public
    Public Shared DB As clsDatabaseLink = DatabaseLink
    ''' <summary>
    ''' The name is qualified because the bare IncomeInfo would refer to this field itself, which is
    ''' still Nothing during initialization.
    ''' </summary>
    Public Shared IncomeInfo As clsIncomeInfo = GlobalDefinitions.IncomeInfo
    Public Shared DGV_Setting As clsDataGridViewSetting = DataGridViewSetting

    Public Shared Sub ShowChildForm(ByVal frm As Object)
        ' This uses Public_Main.OpenForm. ShowForm and ShowChildForm elsewhere in this file reach
        ' different Public_Main routines.
        Public_Main.OpenForm(frm)
    End Sub

    Public Shared Sub ClearMemory()
        ' Public_Main is not involved here; the call goes to
        ' PublicModules.PublicFunctions.subReleseMemoryExt.
        PublicModules.PublicFunctions.subReleseMemoryExt()
    End Sub

    ' 其他产品的菜单项，本程序没有这些功能
    Public Shared Sub RebuildInfo()
    End Sub

    Public Shared Sub VisitApply()
    End Sub

    Public Shared Sub VisitBack()
    End Sub

    Public Shared Sub DeleteInfo()
    End Sub

    Public Shared Sub DeleteVisitInfo()
    End Sub

    Public Shared Sub ModifyInfo()
    End Sub

    Public Shared Sub SalaryCreat()
    End Sub

    Public Shared Sub SearchData()
    End Sub
End Class

Class PublicModule
    Public Shared DbApi As clsDatabaseLink = DatabaseLink
    Public Shared IsHiddenToTray As Boolean

    ''' <summary>
    ''' Unlike the SoundFilePath fields, this reads GlobalDefinitions.AppPath on every access.
    ''' </summary>
    Public Shared ReadOnly Property AppPath As String
        Get
            Return GlobalDefinitions.AppPath
        End Get
    End Property

    ''' <summary>
    ''' This rounds to 2 digits by default, where ModFunction.SumColumns defaults to 4.
    ''' </summary>
    Public Shared Function RoundNum(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
        Return Public_Main.RoundValue(Value, Digits)
    End Function

    Public Shared Function FormatText(ByVal Value As Object, Optional ByVal FormatString As String = "yyyy-MM-dd") As String
        Return Public_Main.FormatDate(Value, FormatString)
    End Function

    Public Shared Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Class Vars
        Public Shared DbApi As clsDatabaseLink = DatabaseLink
        Public Shared UserRights As clsUserInfo = UserInfo
        Public Shared ProductInfo As clsProductRegInfo = ProductRegInfo
        Public Shared ConfigSettings As clsSystemLogRecord = SystemLogRecord
        ''' <summary>
        ''' As in GlobalData.SystemVariables, the value is fixed when Vars is first used, for
        ''' example "C:\App\Sound".
        ''' </summary>
        Public Shared SoundFilePath As String = GlobalDefinitions.AppPath & "\Sound"
        Public Shared IsApplicationQuitting As Boolean
        Public Shared IsBackgroundSoundPlaying As Boolean
        Public Shared CurrentActiveState As Object
        Public Shared LastActiveState As Object

        ''' <summary>
        ''' The value is read-only here and comes live from RuntimeState.StartupPercent.
        ''' </summary>
        Public Shared ReadOnly Property StartupProgressValue As Integer
            Get
                Return RuntimeState.StartupPercent
            End Get
        End Property
    End Class
End Class

Namespace DataAccess
    Class PubVar
        Public Shared db As clsDatabaseLink = DatabaseLink

        Public Shared Property rs As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
    End Class

    Class DbGlobals
        Public Shared Db As clsDatabaseLink = DatabaseLink
        Public Shared CurrentUser As clsUserInfo = UserInfo

        Public Shared Property Rs As Object
            Get
                Return GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                GlobalDefinitions.Rs = value
            End Set
        End Property
    End Class

    Class DbModule
        Public Shared DbConn As clsDatabaseLink = DatabaseLink
        ''' <summary>
        ''' ConfigDbConn is the same object as DbConn, not a second connection.
        ''' </summary>
        Public Shared ConfigDbConn As clsDatabaseLink = DatabaseLink
    End Class
End Namespace

Namespace Utilities
    Class CommonFunctions
        Public Shared Function IsBlank(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        Public Shared Function RoundNumber(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
            Return Public_Main.RoundValue(Value, Digits)
        End Function

        Public Shared Function CheckNumberRange(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1) As Boolean
            Return Public_Main.CheckNumberRange(ctrl, MinValue, MaxValue)
        End Function

        ''' <summary>
        ''' All six arguments go in order to AppModules.AppFunctions.ValidateNumberRange, not to the
        ''' Public_Main range check used by CheckNumberRange above.
        ''' </summary>
        Public Shared Function CheckNumberInput(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1, Optional ByVal Text As String = "", Optional ByVal n As Boolean = False, Optional ByVal o As Boolean = False) As Boolean
            Return AppModules.AppFunctions.ValidateNumberRange(ctrl, MinValue, MaxValue, Text, n, o)
        End Function
    End Class

    Class CommonTools
        Public Shared Sub Delay(ByVal Milliseconds As Integer)
            ' Every Delay in this file ends in Tools.Delay.
            Tools.Delay(Milliseconds)
        End Sub

        Public Shared Sub ReleaseResources()
            PublicModules.PublicFunctions.subReleseMemoryExt()
        End Sub
    End Class
End Namespace

Class PublicFunction
    Public Shared Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Shared Function isEmptyString(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Shared Function FormatValue(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return Public_Main.FormatDate(Value, FormatText)
    End Function

    Public Shared Function IsRegistered() As Boolean
        Return Public_Main.Is_Registered()
    End Function

    Public Shared Sub ShowRegisterForm()
        Public_Main.Show_Register()
    End Sub
End Class

Class Utility
    Public Shared Function IsBlank(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    ' 相对路径 (以 "\" 开头) 加上程序目录
    Public Shared Function GetFullPath(ByVal RelativePath As String) As String
        ' Only a leading backslash counts as a relative path. For example, "\Help" gives AppPath &
        ' "\Help", while "C:\x" and "" come back unchanged.
        If Left(RelativePath, 1) = "\" Then Return GlobalDefinitions.AppPath & RelativePath
        Return RelativePath
    End Function

    Class CommonFunctions
        Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        ''' <summary>
        ''' This FormatText formats amounts through Public_Main.Format_Amount, with 4 digits by
        ''' default, and returns Object. It is not the date FormatText found in other classes.
        ''' </summary>
        Public Shared Function FormatText(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
            Return Public_Main.Format_Amount(Value, Digits)
        End Function

        ''' <summary>
        ''' The Sql text is returned unchanged.
        ''' </summary>
        Public Shared Function ConvertText(ByVal Sql As String) As String
            Return Sql
        End Function

        ''' <summary>
        ''' The steps run in a fixed order: query, fill the grid, close the recordset, clear Rs,
        ''' then disconnect. The recordset must be consumed by GetDataFromRecordset before Close,
        ''' and the connection is dropped only after that.
        ''' </summary>
        Public Shared Sub LoadGridData(ByVal Grid As Object, ByVal Sql As String, Optional ByVal ShowMessage As Boolean = True)
            Rs = DatabaseLink.QueryExt(Sql)
            DataGridViewSetting.GetDataFromRecordset(Grid, Rs)
            Rs.Close()
            Rs = Nothing
            DatabaseLink.DbDisconnect()
        End Sub
    End Class
End Class

Class Global_Variable
    ''' <summary>
    ''' Global_Variable reuses the shared objects, and sql_task holds the system log record object.
    ''' </summary>
    Public Shared Current_User As clsUserInfo = UserInfo
    Public Shared Registration As clsProductRegInfo = ProductRegInfo
    Public Shared sql_task As clsSystemLogRecord = SystemLogRecord
    Public Shared this_year_Holiday As clsHoliday = Holiday
    ''' <summary>
    ''' Both user-type fields are Object with no initializer, so they are Nothing until assigned.
    ''' </summary>
    Public Shared User_Type As Object
    Public Shared Restricted_User_Type As Object
End Class

Class ModCommon
    Public Shared objActiveXDll As clsDatabaseLink = DatabaseLink
    ''' <summary>
    ''' The duplicate names follow the same rule as above: each field copies the shared reference
    ''' once, when the class is first used.
    ''' </summary>
    Public Shared objBankCard As clsBankCard = BankCard
    Public Shared objFunBase As clsDataGridViewSetting = DataGridViewSetting
    Public Shared objModuleLog As clsSystemLogRecord = SystemLogRecord
    Public Shared objUserPower As clsUserInfo = UserInfo
    Public Shared Same_module_form_is_loading As Boolean

    ''' <summary>
    ''' With 4 digits by default, this gives the same result as Utility.CommonFunctions.FormatText.
    ''' </summary>
    Public Shared Function FormatDecimal(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
        Return Public_Main.Format_Amount(Value, Digits)
    End Function

    Public Shared Sub ShowMainForm()
        ' Reaching My.Forms.Frm_Main uses the form's default instance, which My.Forms creates if
        ' none exists yet.
        My.Forms.Frm_Main.Activate()
    End Sub

    Public Shared Function Can_Modify_Record() As Boolean
        ' No record is checked, and every call returns True.
        Return True
    End Function

    ' 下面几项是其他产品的功能 (删除记录的备份表、按日期过滤)，本程序没有
    Public Shared Sub SaveDeletedRecord(ByVal TableName As String, ByVal BackupTableName As String, ByVal KeyField As String, ByVal Id As Object, ByVal FieldCount As Integer)
    End Sub

    Public Shared Sub Filter_By_Date(ByVal frm As Object, ByVal FromDate As Object, ByVal ToDate As Object, ByVal FieldName As String)
    End Sub

    Public Shared Sub Reset_Edit_State()
    End Sub
End Class

Class Tools
    Public Shared Sub Delay(ByVal Milliseconds As Integer)
        ' The UI thread is blocked for the whole interval. DoEvents then runs once, after the
        ' sleep, to process messages that queued up meanwhile.
        Threading.Thread.Sleep(Milliseconds)
        Application.DoEvents()
    End Sub

    Class StringTool
        Public Shared Function FormatValue(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
            Return Public_Main.FormatDate(Value, FormatText)
        End Function
    End Class

    Class Utility
        Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function
    End Class

    ''' <summary>
    ''' Printing of a text box's text: one PrintDocument whose pages are drawn from the text.
    ''' </summary>
    Class UiHelper
        ''' <summary>
        ''' One PrintDocument serves every caller. Settings made through PageSetupText stay on it
        ''' and apply to later prints and previews.
        ''' </summary>
        Private Shared WithEvents Document As New Drawing.Printing.PrintDocument
        Private Shared PrintedText As String = ""
        Private Shared PrintedFont As Drawing.Font
        ''' <summary>
        ''' NextChar is the index in PrintedText where the next page starts drawing.
        ''' </summary>
        Private Shared NextChar As Integer

        Private Shared Sub Prepare(ByVal ctrl As Object)
            ' Text and Font are read late-bound and through a cast. The cast to Control throws
            ' when ctrl is not a control.
            PrintedText = CStr(ctrl.Text & "")
            PrintedFont = CType(ctrl, Control).Font
            NextChar = 0
        End Sub

        Private Shared Sub Document_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles Document.PrintPage
            Dim chars As Integer, lines As Integer
            ' Each page draws the remaining text from NextChar onward. MeasureString reports how
            ' many characters fit inside the margins.
            Dim rest As String = PrintedText.Substring(NextChar)
            e.Graphics.MeasureString(rest, PrintedFont, e.MarginBounds.Size, Drawing.StringFormat.GenericTypographic, chars, lines)
            e.Graphics.DrawString(rest, PrintedFont, Drawing.Brushes.Black, e.MarginBounds, Drawing.StringFormat.GenericTypographic)
            ' Page by page, NextChar advances through the text. For example, 5000 characters with
            ' 1800 fitting per page give pages starting at 0, 1800 and 3600, then stop at 5000.
            NextChar += chars
            ' The chars > 0 test ends the job when nothing fits on a page, so the handler cannot
            ' ask for endless empty pages.
            e.HasMorePages = chars > 0 And NextChar < PrintedText.Length
            ' Resetting NextChar lets a preview followed by a print, or a second print, start
            ' again from the first character.
            If Not e.HasMorePages Then NextChar = 0
        End Sub

        Public Shared Sub PrintText(ByVal ctrl As Object)
            Prepare(ctrl)
            Using dlg As New PrintDialog
                ' The dialog is disposed by Using, but the shared Document is not, so it stays
                ' available for later calls.
                dlg.Document = Document
                If dlg.ShowDialog() = DialogResult.OK Then Document.Print()
            End Using
        End Sub

        Public Shared Sub PrintPreviewText(ByVal ctrl As Object)
            Prepare(ctrl)
            Using dlg As New PrintPreviewDialog
                dlg.Document = Document
                dlg.ShowDialog()
            End Using
        End Sub

        ''' <summary>
        ''' No Prepare call happens here. Only the shared Document's page settings change, and the
        ''' next print or preview uses them.
        ''' </summary>
        Public Shared Sub PageSetupText(ByVal ctrl As Object)
            Using dlg As New PageSetupDialog
                dlg.Document = Document
                dlg.ShowDialog()
            End Using
        End Sub

        Public Shared Sub ShowChildForm(ByVal frm As Object)
            Public_Main.OpenForm(frm)
        End Sub

        Public Shared Sub ShowFormDialog(ByVal frm As Object)
            ' This shows the form through Public_Main.ShowForm, while ShowChildForm above uses
            ' OpenForm.
            Public_Main.ShowForm(frm)
        End Sub
    End Class
End Class

Namespace AppGlobals
    Class GlobalVars
        Public Shared AccountInfo As clsBankSaveInfo = BankSaveInfo
        Public Shared BankWithdrawInfo As clsBankWithdrawInfo = GlobalDefinitions.BankWithdrawInfo
        Public Shared DbHelper As clsDatabaseLink = DatabaseLink
        Public Shared MemberInfo As clsFamilyMember = FamilyMember
        Public Shared TextViewer As clsDataGridViewSetting = DataGridViewSetting
    End Class

    Class SharedInstances
        Public Shared GridSetting As clsDataGridViewSetting = DataGridViewSetting
        Public Shared OilTableData As clsMeterInfo = MeterInfo
    End Class
End Namespace

Class Declares
    Public Shared dataMain As clsDatabaseLink = DatabaseLink
    Public Shared SysIni As clsSystemInfo = SystemInfo
    Public Shared LocalIni As clsSystemInfo = SystemInfo
    Public Shared FileOper As clsFilePathMgr = FilePathMgr

    Public Shared ReadOnly Property AppPath As String
        Get
            Return GlobalDefinitions.AppPath
        End Get
    End Property
End Class

Class ClsPublic
    Public Shared Sub OpenForm(ByVal frm As Object)
        Public_Main.OpenForm(frm)
    End Sub

    Public Shared Sub ShowForm(ByVal frm As Object)
        Public_Main.ShowForm(frm)
    End Sub

    Public Shared Sub SetFormTopmost(ByVal frm As Object, ByVal isTopMost As Boolean)
        APIFunction.SetFormTopmost(frm, isTopMost)
    End Sub

    ' 文字的对齐
    Public Shared Sub LeftRichTextBox(ByVal rtb As Object)
        ' SelectAll makes the alignment apply to every paragraph, and the whole text is left
        ' selected afterwards. All three methods are late-bound, so rtb must offer SelectAll and
        ' SelectionAlignment at run time.
        rtb.SelectAll()
        rtb.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Public Shared Sub CenterRichTextBox(ByVal rtb As Object)
        rtb.SelectAll()
        rtb.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Public Shared Sub RightRichTextBox(ByVal rtb As Object)
        rtb.SelectAll()
        rtb.SelectionAlignment = HorizontalAlignment.Right
    End Sub
End Class

Class FormTools
    Public Shared Sub ShowForm(ByVal frm As Object)
        Public_Main.ShowForm(frm)
    End Sub

    Public Shared Sub Delay(ByVal Milliseconds As Integer)
        Tools.Delay(Milliseconds)
    End Sub

    Public Shared Sub SetFocusForm()
        My.Forms.Frm_Main.Activate()
    End Sub

    Class modFormTools
        Public Shared Sub ShowChildForm(ByVal frm As Object)
            ' This one calls Public_Main.ShowChildForm, unlike Tools.UiHelper.ShowChildForm, which
            ' calls OpenForm.
            Public_Main.ShowChildForm(frm)
        End Sub
    End Class
End Class

Class ModPrint
    Public Shared Sub PrintContent(ByVal ctrl As Object)
        ' PrintContent and Print_Panel_Text both open the print dialog. CopyToPrint opens a
        ' preview, and ExportContent opens page setup.
        Tools.UiHelper.PrintText(ctrl)
    End Sub

    Public Shared Sub Print_Panel_Text(ByVal ctrl As Object)
        Tools.UiHelper.PrintText(ctrl)
    End Sub

    Public Shared Sub CopyToPrint(ByVal ctrl As Object)
        Tools.UiHelper.PrintPreviewText(ctrl)
    End Sub

    Public Shared Sub ExportContent(ByVal ctrl As Object)
        Tools.UiHelper.PageSetupText(ctrl)
    End Sub
End Class

Class FormHelper
    Public Shared Sub SetFormTopmost(ByVal frm As Object, ByVal isTopMost As Boolean)
        APIFunction.SetFormTopmost(frm, isTopMost)
    End Sub

    Public Shared Sub setFormTransparent(ByVal frm As Object, ByVal isTransparent As Boolean)
        APIFunction.setFormTransparent(frm, isTransparent)
    End Sub

    Public Shared Sub ReleaseForm(ByVal frm As Object)
        ' The cast throws when frm is not a Form. Dispose releases the form together with its
        ' controls.
        CType(frm, Form).Dispose()
    End Sub
End Class

Class module_function
    Public Shared Function Is_Empty(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Shared Sub Main_Window()
        My.Forms.Frm_Main.Activate()
    End Sub

    Public Shared Sub frm_display_box(ByVal frm As Object)
        Public_Main.ShowForm(frm)
    End Sub
End Class

Class FormManager
    Public Shared Sub ShowStartupForm(ByVal frm As Object)
        ' Show displays the form modelessly and returns at once.
        CType(frm, Form).Show()
    End Sub

    Public Shared Sub UnregisterForm(ByVal frm As Object)
        CType(frm, Form).Dispose()
    End Sub
End Class

Namespace TheUserCode
    Class Common
        Public Shared Function IsEmptyString(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        ' 摄像头连接的状态：能 Ping 通为空，否则为错误信息
        Public Shared Function GetPingStatus(ByVal Address As Object) As String
            Try
                ' The result is "" when the ping succeeds, "Ping failed" when it gets no reply,
                ' and the exception message when Ping throws.
                If My.Computer.Network.Ping(CStr(Address)) Then Return ""
                Return "Ping failed"
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function
    End Class
End Namespace
