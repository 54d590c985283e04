''' <summary>
''' The helpers that every form calls under one or another of its names. Each name hands on to
''' the routine of the program that does that job.
''' </summary>
Partial Module Public_Main

#Region "共享对象的其他名字"
    ' 数据库
    Public DB As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    ''' <summary>
    ''' Every alias in this region is a field that reads its GlobalDefinitions object once, when
    ''' Public_Main's fields are initialized, and keeps that reference; if the source is Nothing at
    ''' that moment or is replaced later, these names do not follow it. The recordset names further
    ''' down are properties instead and read through on each access.
    ''' </summary>
    Public DbConn As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public g_Db As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public PubDb As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public DbAccess As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public gDataBase As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public DbHelper As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public JPerConn As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public gDbHelper As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public gDbConn As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public valmenex_830Task As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    Public INIFile As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
    ' 操作日志
    Public OperationLog As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    ''' <summary>
    ''' The log aliases take the same one-time reference as the database aliases, so each of them
    ''' points at whatever SystemLogRecord held when the fields were set up.
    ''' </summary>
    Public SysLog As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    Public Operate_Log As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    Public g_Log As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    Public RunLog As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    Public Module_Log As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    Public OperateLog As clsSystemLogRecord = SharedState.GlobalDefinitions.SystemLogRecord
    ' 用户、注册、加密
    Public UserRight As clsUserInfo = SharedState.GlobalDefinitions.UserInfo
    ''' <summary>
    ''' The user and registration aliases are one-time copies of the reference too; the permission
    ''' checks in User_Operation_Allowed and User_Cmd_Operation_Allowed below read UserInfo directly
    ''' on each call instead.
    ''' </summary>
    Public Login_User As clsUserInfo = SharedState.GlobalDefinitions.UserInfo
    Public CLS_UserPermission As clsUserInfo = SharedState.GlobalDefinitions.UserInfo
    Public gErrLog As clsProductRegInfo = SharedState.GlobalDefinitions.ProductRegInfo
    Public gobjRegInfo As clsProductRegInfo = SharedState.GlobalDefinitions.ProductRegInfo
    Public ProductReg As clsProductRegInfo = SharedState.GlobalDefinitions.ProductRegInfo
    Public Crypto As clsEncryptCodeFunc = SharedState.GlobalDefinitions.EncryptCodeFunc
    Public CryptoHelper As clsEncryptCodeFunc = SharedState.GlobalDefinitions.EncryptCodeFunc
    Public gobjProductClass As clsEncryptCodeFunc = SharedState.GlobalDefinitions.EncryptCodeFunc
    ' 系统信息 (M_Sys_Info)、系统选项 (M_Sys_Option)
    Public G_HJAccountingSys_sSysInfo As clsSystemInfo = SharedState.GlobalDefinitions.SystemInfo
    Public clsPublicCommandMethods As clsSystemInfo = SharedState.GlobalDefinitions.SystemInfo
    Public SysInfo As clsSystemInfo = SharedState.GlobalDefinitions.SystemInfo
    Public Ini As clsSystemInfo = SharedState.GlobalDefinitions.SystemInfo
    Public RegStore As clsSystemInfo = SharedState.GlobalDefinitions.SystemInfo
    Public G_HJAccountingSys_sOptionInfo As clsSystemSetting = SharedState.GlobalDefinitions.SystemSetting
    Public g_optionInfo As clsSystemSetting = SharedState.GlobalDefinitions.SystemSetting
    ' 业务对象
    Public gMember As clsFamilyMember = SharedState.GlobalDefinitions.FamilyMember
    Public DbModule As clsFamilyMember = SharedState.GlobalDefinitions.FamilyMember
    Public gSubject As clsTree = SharedState.GlobalDefinitions.TreeHelper
    Public g_gainInfo As clsmyClsItemTable = SharedState.GlobalDefinitions.ItemTable
    Public G_CardTableHandler As clsBankCard = SharedState.GlobalDefinitions.BankCard
    Public G_CashAccountHandler As clsBankSaveInfo = SharedState.GlobalDefinitions.BankSaveInfo
    Public Bank_Save_Info As clsBankSaveInfo = SharedState.GlobalDefinitions.BankSaveInfo
    Public gDataGridViewSetting As clsDataGridViewSetting = SharedState.GlobalDefinitions.DataGridViewSetting

    ' 共用的记录集
    Public Property gRs As Object
        Get
            ' Unlike the fields above, each get and set goes straight to GlobalDefinitions.Rs, so
            ' gRs, PubRs, g_Rs and gRecordSet are four names for one slot: a recordset assigned
            ' through any of them is what the other three return.
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

    Public Property PubRs As Object
        Get
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

    Public Property g_Rs As Object
        Get
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

    Public Property gRecordSet As Object
        Get
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

#End Region

#Region "是否为空 (gfIsBlank: Nothing、DBNull、空字符串为空；空格不算空)"
    ''' <summary>
    ''' Every blank test in this region, in Modules.CommonFunctions and in the Common namespace ends
    ''' here, so a change to the blank rule belongs in gfIsBlank, not in the many names.
    ''' </summary>
    Public Function IsEmptyValue(ByVal Value As Object) As Boolean
        Return SystemRoutines.modPublic_System.gfIsBlank(Value)
    End Function

    ''' <summary>
    ''' From here to the end of the region each function returns IsEmptyValue(Value) unchanged,
    ''' whatever its name says; none of them is narrower or wider than IsEmptyValue.
    ''' </summary>
    Public Function Is_Empty_Value(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsNullOrBlank(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Is_Null_Value(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Is_Null_Or_Empty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Is_Empty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsNullValue(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsBlank(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsNull(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsNothingOrEmpty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Is_Empty_Str(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Is_Empty_Text(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsEmptyString(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsEmptyText(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function
#End Region

#Region "数值"
    ''' <summary>
    ''' Rounds to the given number of decimals, e.g. RoundValue(2.34567, 4) gives 2.3457. A value
    ''' that is not a number gives 0.
    ''' </summary>
    Public Function RoundValue(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
        ' IsNumeric filters first so CDbl never sees text it cannot convert; Nothing, "" and text
        ' such as "abc" all give 0, which a caller cannot tell apart from a real 0.
        If Not IsNumeric(Value) Then Return 0
        ' Math.Round rounds midpoints to even: RoundValue(0.125, 2) gives 0.12 and
        ' RoundValue(0.375, 2) gives 0.38; a Digits value outside 0 to 15 makes Math.Round throw
        ' ArgumentOutOfRangeException.
        Return Math.Round(CDbl(Value), Digits)
    End Function

    Public Function Round_Value(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
        Return RoundValue(Value, Digits)
    End Function

    Public Function RoundNumber(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
        Return RoundValue(Value, Digits)
    End Function

    ' 金额文字："1,900.00" (2 位) 或 "1,900.0000"
    Public Function Format_Amount(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
        ' Returns Object, so callers that need a String convert it, as FormatNumberText does with
        ' CStr; the default of 4 decimals differs from RoundValue's 2.
        Return SystemRoutines.modPublic_System.gfStr2Deci(Value, Digits)
    End Function

    Public Function Format_Num(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
        Return Format_Amount(Value, Digits)
    End Function

    ''' <summary>
    ''' Given a text box, formats its text in place; given a value, returns the formatted text.
    ''' </summary>
    Public Function FormatNumberText(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
        ' A Control is formatted in place: its Text is read, formatted and written back, and the
        ' Text read back afterwards is returned, so the caller gets what the control now shows.
        If TypeOf Value Is Control Then
            CType(Value, Control).Text = CStr(Format_Amount(CType(Value, Control).Text, Digits))
            Return CType(Value, Control).Text
        End If
        ' Any other value, number or string, is only formatted; nothing is written anywhere.
        Return Format_Amount(Value, Digits)
    End Function

    Public Function Format_Number(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
        Return FormatNumberText(Value, Digits)
    End Function

    ' 检查文本框中的数字是否在范围内 (空值通过)
    Public Function CheckNumberRange(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1) As Boolean
        ' Both limits default to -1 and are handed on unchanged; how -1 is treated is decided by
        ' gfValidateDouble.
        Return SystemRoutines.modPublic_System.gfValidateDouble(ctrl, MinValue, MaxValue)
    End Function

    Public Function Check_Number_Range(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1) As Boolean
        Return CheckNumberRange(ctrl, MinValue, MaxValue)
    End Function
#End Region

#Region "日期文字"
    ''' <summary>
    ''' A date (or date text) in the given format; an empty format gives "yyyy-MM-dd". Text that
    ''' is not a date comes back as it is, an empty value as "".
    ''' </summary>
    Public Function FormatDate(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        ' The blank test comes before the format, so a value IsEmptyValue calls blank returns ""
        ' without reaching ifDate.
        If IsEmptyValue(Value) Then Return ""
        If IsEmptyValue(FormatText) Then FormatText = "yyyy-MM-dd"
        ' CStr turns a Date argument into text using the current culture before ifDate reads it,
        ' so ifDate always receives a string, never a Date.
        Return SystemRoutines.AppRoutines.ifDate(CStr(Value), FormatText)
    End Function

    Public Function FormatDateString(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function Format_Date(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function FormatDateStr(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function Format_Date_Str(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function FormatDateText(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function Format_Date_Text(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function Format_Value(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Public Function FormatValue(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    ' 日期和时间："yyyy-MM-dd HH:mm:ss"
    Public Function Format_Date_Time(ByVal Value As Object) As String
        ' Format_Date_Time and FormatTime make no blank test of their own, unlike FormatDate; what
        ' comes back for an empty value is decided by IfH.
        Return SystemRoutines.AppRoutines.IfH(Value)
    End Function

    Public Function FormatTime(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function
#End Region

#Region "控件的值 (去掉前后空格和不安全的字符)"
    Public Function Get_Control_Value(ByVal ctrl As Object) As String
        ' The other four names in this region call this one, so all of them return what
        ' GetSafeText gives for ctrl.
        Return SystemRoutines.AppRoutines.GetSafeText(ctrl)
    End Function

    Public Function GetControlValue(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function

    Public Function Get_Ctrl_Value(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function

    Public Function GetTrimmedText(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function

    Public Function GetComboValue(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function
#End Region

#Region "窗体"
    ' 以 MDI 子窗体打开 (最大化)
    Public Sub OpenForm(ByVal frm As Object)
        ' OpenForm and ShowMdiChild open as an MDI child; ShowChildForm, ShowForm and
        ' ShowProcessBar below take other routines, so the name a caller picks decides how the
        ' window appears.
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Public Sub ShowMdiChild(ByVal frm As Object)
        OpenForm(frm)
    End Sub

    ' 打开窗体：模式对话框，或 modeless 为 True 时非模式
    Public Sub ShowChildForm(ByVal frm As Object, Optional ByVal modeless As Boolean = False)
        ' modeless defaults to False, so leaving it out takes the modal path.
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm, modeless)
    End Sub

    Public Sub Show_Child_Form(ByVal frm As Object, Optional ByVal modeless As Boolean = False)
        ShowChildForm(frm, modeless)
    End Sub

    ' 以对话框打开
    Public Sub ShowForm(ByVal frm As Object)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Public Sub Show_Form(ByVal frm As Object)
        ShowForm(frm)
    End Sub

    ''' <summary>
    ''' Takes exactly the path ShowForm takes; there is no separate progress-bar handling here.
    ''' </summary>
    Public Sub ShowProcessBar(ByVal frm As Object)
        ShowForm(frm)
    End Sub

    Public Sub Set_Form_Style(ByVal frm As Object)
        ' Calls SetFormStyle without a LoadKey, whereas Common.CommonForms.AnimateForm passes one.
        AppModules.AppFunctions.SetFormStyle(frm)
    End Sub

    ' 数字键盘 (计算器)
    Public Sub Show_Calculator(ByVal frm As Object, ByVal txt As Object, Optional ByVal yOffset As Integer = 0, Optional ByVal xOffset As Integer = 0)
        ' yOffset comes before xOffset here and in the call to ShowNumberKeyboard, so callers
        ' passing them by position must not swap them.
        AppModules.AppFunctions.ShowNumberKeyboard(frm, txt, yOffset, xOffset)
    End Sub

    Public Sub Open_Link(ByVal Link As String)
        ' A blank link returns before Process.Start, so Nothing or "" never starts a process; any
        ' other text is started exactly as given.
        If IsEmptyValue(Link) Then Exit Sub
        Process.Start(Link)
    End Sub

    Public Sub Show_Register()
        ' My.Forms hands back the default instance of Frm_ProductRegister, creating a new one if
        ' none exists or the last one was disposed.
        ShowForm(My.Forms.Frm_ProductRegister)
    End Sub
#End Region

#Region "用户、注册、数据库"
    Public Function User_Operation_Allowed(ByVal FormName As Object) As Boolean
        ' Reads UserInfo through GlobalDefinitions on each call, so it follows the current user
        ' object rather than the UserRight alias taken at initialization.
        Return SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(FormName)
    End Function

    Public Function User_Cmd_Operation_Allowed(ByVal CmdName As Object, ByVal FormName As Object) As Boolean
        ' The command name comes first, then the form name.
        Return SharedState.GlobalDefinitions.UserInfo.User_Cmd_Operation_Allowed(CmdName, FormName)
    End Function

    Public Function IsUserLoggedIn() As Boolean
        Return SystemRoutines.AppRoutines.IsUserAuthorized()
    End Function

    Public Function Is_Registered() As Boolean
        Return SharedState.GlobalDefinitions.ProductRegInfo.Product_Is_Registration()
    End Function

    ' 数据库文件是否存在
    Public Function Db_Is_Ready() As Boolean
        ' True only means a file exists at MainDbPath; nothing is opened or read, and
        ' Is_System_Ready returns this same answer.
        Return IO.File.Exists(clsDatabaseLink.MainDbPath)
    End Function

    Public Function Is_System_Ready() As Boolean
        Return Db_Is_Ready()
    End Function

    ' 条件：字段名 (如 "House_Type=") 与加引号的值
    Public Function BuildCondition(ByVal FieldText As Object, ByVal Value As Object) As String
        ' Single quotes inside the value are doubled so the quoted text stays one SQL literal:
        ' FieldText "House_Type=" with Value "2'b" gives House_Type='2''b', and Value & "" turns
        ' Nothing into "", giving House_Type=''. FieldText is joined as it is, so it must carry
        ' its own field name and operator.
        Return FieldText & "'" & Replace(CStr(Value & ""), "'", "''") & "'"
    End Function

    ' SQL 按本数据库的写法 (与 AppCommon.PublicFunctions.BuildSql 相同：原样)
    Public Function ConvertSql(ByVal Sql As String) As String
        Return AppCommon.PublicFunctions.BuildSql(Sql)
    End Function

    ' M_Sql_Table 中保存的 SQL
    Public Function GetSqlText(ByVal SqlName As Object) As String
        ' GetSqlText, Get_Sql, Get_Sql_Text and GetSelectSql all return GetSqlStr(SqlName)
        ' unchanged.
        Return GetSqlStr(SqlName)
    End Function

    Public Function Get_Sql(ByVal SqlName As Object) As String
        Return GetSqlStr(SqlName)
    End Function

    Public Function Get_Sql_Text(ByVal SqlName As Object) As String
        Return GetSqlStr(SqlName)
    End Function

    Public Function GetSelectSql(ByVal SqlName As Object) As String
        Return GetSqlStr(SqlName)
    End Function

    ' 把凭证文件复制到程序的凭证目录，返回其相对路径
    Public Function Copy_Voucher_File(ByVal SourceFile As Object, ByVal Id As Object, ByVal FileDate As Date) As String
        ' The id and file date go on with the source file; CopyVoucherImageFile decides from them
        ' where the copy goes and what path comes back.
        Return SystemRoutines.AppRoutines.CopyVoucherImageFile(SourceFile, Id, FileDate)
    End Function

    Public Function gWeek(ByVal y As Object, ByVal m As Object, ByVal d As Object) As Object
        ' Year, month and day go on untyped and unchanged to HuangLi, as they do for isRunNian
        ' below.
        Return SharedState.GlobalDefinitions.HuangLi.gWeek(y, m, d)
    End Function

    ' 是否闰年 (公历或儒略历)
    Public Function isRunNian(ByVal y As Object, ByVal m As Object, ByVal d As Object) As Object
        Return SharedState.GlobalDefinitions.HuangLi.isRunNian(y, m, d)
    End Function
#End Region

End Module
