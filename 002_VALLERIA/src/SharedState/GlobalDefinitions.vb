' Holds the application-wide state that every form and helper class reads and writes: startup and
' data folder paths, login and session values, scratch flags, and one shared instance of each data
' and helper class, all created when the module is first initialized. The constants describe where
' the database file lives, the table name, key column and ordered column list of each table, and
' pipe-separated choice lists for the input controls. Module fields initialize top to bottom, so
' any field built from another field must be declared after it. A class constructor that throws
' during that initialization makes the whole module unusable for the rest of the run.
Imports VALLERIA
Namespace Global.SharedState

''' <summary>
''' Module members are shared and reachable from anywhere in the project without qualification, so a
''' value changed by one form is seen by every other form.
''' </summary>
Module GlobalDefinitions
    ''' <summary>
    ''' Read once when the module initializes, so it keeps the executable's folder even if the
    ''' working directory changes later.
    ''' </summary>
    Public AppPath As String = Application.StartupPath                                                          ' 程序的执行路径
    Public AllUserPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & ""   ' ALLUSER的路径  
    ''' <summary>
    ''' Starts empty, and nothing in this module fills it in.
    ''' </summary>
    Public DatabaseFullPath As String = ""                                                                      ' 数据库的全路径
    ''' <summary>
    ''' Built from AppPath, which must stay declared above; if it were moved below, its initializer
    ''' would read AppPath while it is still Nothing.
    ''' </summary>
    Public RegistryPath As String = AppPath & ""                                                                ' 注册表的全路径
    Public HelpInfoPath As String = AppPath & ""                                                                ' HelpInfo文件夹全路径
    Public MeetingVouchersPath As String = AllUserPath & ""                                                     ' MeetingVouchers文件夹全路径
    ''' <summary>
    ''' Copies RegistryPath's value once at initialization; a later assignment to RegistryPath does
    ''' not change ParamIniPath.
    ''' </summary>
    Public ParamIniPath As String = RegistryPath                                                                ' JALTAZOParam.ini
    Public ScheduledTaskInfo As String = ""                   ' 计划任务信息
    Public DataSettingOpenTime As String = ""                 ' "数据设置打开时间"
    Public DayOfYearText As String = ""                       ' 一年的第几天
    ''' <summary>
    ''' Four untyped scratch slots shared by every caller. Each holds Nothing until something
    ''' assigns it.
    ''' </summary>
    Public TempObject1, TempObject2, TempObject3, TempObject4 As Object
    Public LeftMenu As String = ""                            ' LeftMenu
    Public HideLeftMenu As Boolean = False                    ' 隐藏左边的菜单
    Public LoginName As String = ""                           ' loginName
    Public LoginPassword As String = ""                       ' password
    Public RecentUserPassword As String = ""                  ' 保存最近用户的密码
    Public OperateType As String = ""                         ' 操作类型
    ''' <summary>
    ''' Declared without New, so it is Nothing until a caller assigns a recordset.
    ''' </summary>
    Public EnteredIdRecordset As ADODB.Recordset              ' 曾录入过ID号
    Public Rs As Object                                       ' 共用的记录集 (DatabaseLink.QueryExt 的结果)
    ''' <summary>
    ''' Set directly to 0.0035 rather than from DefaultFundRate (0.003), so the two values are
    ''' independent of each other.
    ''' </summary>
    Public FundRate As Double = 0.0035                        ' 公积金利率
    Public MonthlyPayBase As Double = 0                       ' 月缴费基数
    Public UnenteredItems As String = ""                      ' 未录入科目
    Public ItemTypeFlag As Boolean = False                    ' 科目所属类型
    Public ItemStatusFlag As Boolean = False                  ' 科目状态
    Public LastModifyDate As String = ""                      ' 最近修改日期
    Public LastSyncDate As String = ""                        ' 上次同步日期
    Public RecentTimeInDay As String = ""                     ' 最近时间  in Day
    Public AutoFamilySyncEnabled As Boolean = False           ' 自动家庭同步控制开关
    Public LastOperation As String = ""                       ' 上次最近一次操作
    ''' <summary>
    ''' Two-dimensional and undimensioned, so it is Nothing until ReDim gives it bounds; indexing it
    ''' before then throws.
    ''' </summary>
    Public IncomeCategorySymbols(,) As Object                 ' 收入类别符号
    Public PayoutCategorySymbols(,) As Object                 ' 支出类别符号
    Public GlobalFlag1 As Boolean = True
    Public GlobalText1 As String = ""
    Public GlobalFlag2 As Boolean = True
    ''' <summary>
    ''' One-dimensional and undimensioned, so it is Nothing until ReDim gives it bounds.
    ''' </summary>
    Public SqlStatements() As Object                          ' Sql statement
    Public GlobalText2 As String = ""
    Public GlobalFlag3 As Boolean = False
    Public GlobalCounter As Integer = 1
    Public GlobalFlag4 As Boolean = True
    Public TicCount As Integer                                ' tic
    Public GlobalFlag5 As Boolean = True
    Public GlobalFlag6 As Boolean = True
    Public GlobalAmount As Double = 0
    Public GlobalFlag7 As Boolean = False
    ''' <summary>
    ''' From here to FilePathMgr's neighbours, each helper is created once, in declaration order,
    ''' and every caller shares that single instance, so any state it keeps lives for the whole run.
    ''' </summary>
    Public DataGridViewSetting As clsDataGridViewSetting = New clsDataGridViewSetting()
    Public DatabaseLink As clsDatabaseLink = New clsDatabaseLink()
    Public TreeHelper As clsTree = New clsTree()
    Public SystemSetting As clsSystemSetting = New clsSystemSetting()
    Public ItemTable As clsmyClsItemTable = New clsmyClsItemTable()
    Public FamilyMember As clsFamilyMember = New clsFamilyMember()
    Public BankCard As clsBankCard = New clsBankCard()
    Public UserInfo As clsUserInfo = New clsUserInfo()
    Public HouseInfo As clsHouseInfo = New clsHouseInfo()
    Public FixedCategory As clsFixedCategory = New clsFixedCategory()
    Public Holiday As clsHoliday = New clsHoliday()
    Public PayoutInfo As clsPayoutInfo = New clsPayoutInfo()
    Public SystemInfo As clsSystemInfo = New clsSystemInfo()
    Public IncomeInfo As clsIncomeInfo = New clsIncomeInfo()
    Public BankSaveInfo As clsBankSaveInfo = New clsBankSaveInfo()
    Public BankWithdrawInfo As clsBankWithdrawInfo = New clsBankWithdrawInfo()
    Public BudgetInfo As clsBudgetInfo = New clsBudgetInfo()
    Public MeterInfo As clsMeterInfo = New clsMeterInfo()
    Public FixedAssetsInfo As clsFixedAssetsInfo = New clsFixedAssetsInfo()
    Public SystemHardwareInfo As clsmyClsSystemHardwareInfo = New clsmyClsSystemHardwareInfo()
    Public ProductRegInfo As clsProductRegInfo = New clsProductRegInfo()
    Public ContactMe As clsContactMe = New clsContactMe()
    Public SystemLogRecord As clsSystemLogRecord = New clsSystemLogRecord()
    Public FinanceStateAnalysis As clsFinanceStateAnalysis = New clsFinanceStateAnalysis()
    Public SystemAutoRunSetted As clsSystemAutoRunSetted = New clsSystemAutoRunSetted()
    Public HuangLi As clsHuangLi = New clsHuangLi()
    Public NoteAffairInfo As clsNoteAffairInfo = New clsNoteAffairInfo()
    Public APIFunction As clsAPIFunction = New clsAPIFunction()
    Public SendMail As clsSendMail = New clsSendMail()
    Public FilePathMgr As clsFilePathMgr = New clsFilePathMgr()             ' 文件路径管理
    Public ShouZhiPlanInfo As clsShouZhiPlanInfo = New clsShouZhiPlanInfo()
    Public EncryptCodeFunc As clsEncryptCodeFunc = New clsEncryptCodeFunc()
    Public ConvertAndCalcDate As clsConvertAndCalcDate = New clsConvertAndCalcDate()
    ''' <summary>
    ''' Built from AppPath when the module initializes, so it is fixed at startup like the other
    ''' derived paths.
    ''' </summary>
    Public UDiskPath As String = AppPath & ""                  ' U盘内置于系统中

#Region "| Constant |"
    Public Const VersionInfo = "JALTAZO_Version3.3.8.9"    ' 版本信息  
    ''' <summary>
    ''' The path pieces join without extra separators because DbFolder carries both backslashes. For
    ''' example, "C:\App" &amp; DbFolder &amp; DbName &amp; DbExtension gives "C:\App\DB\HKSDB.jaltazo".
    ''' </summary>
    Public Const DbFolder = "\DB\"
    Public Const DbName = "HKSDB"
    Public Const DbExtension = ".jaltazo"

    Public Const EncodedKey1 = "iMzEjN5YTN3s"
    Public Const EncodedCode1 = "HAHGC"
    Public Const EncodedCode2 = "IIBJE"
    Public Const EncodedCode3 = "GEBHI"
    Public Const MailUserName = "mailer@mail.example"       ' mail username
    Public Const MailDestination = "feedback@mail.example"  ' dest email
    Public Const MailPassword = "YOUR_MAIL_PASSWORD"        ' mail password
    Public Const EncodedKey2 = "-2z2840b20g4g0az-ggaz262z2b4b8yy"
    Public Const EncodedInfo = "K%IDOyIzK!YDMyEzK$QzM^syN!QzMysCOwEDNxsCO%ADOysyN#MTMgM%gzNrkjM%AzMrEDN~YzK#gjN#IzKwcDN!MzK%ATM!EzK%gDM%Iz"
    Public Const ShortName = "jaltazo"
    Public Const EncodedKey3 = "zK5YTN3siMzEjN4ATM0EzK4gDM4I"
    Public Const AdminAccount = "admin"
    ''' <summary>
    ''' Each table gets three constants: its name, its key column and its columns joined by "|" in a
    ''' fixed order. Splitting a Fields string on "|" gives column names by index, so the order must
    ''' match any code that reads columns by position.
    ''' </summary>
    Public Const TableItem = "M_Sys_Item"
    Public Const KeyItem = "Item_Id"
    ''' <summary>
    ''' Ends with the Creator, Create_Date, Modifier and Modify_Date audit columns, a pattern most
    ''' of the other tables repeat.
    ''' </summary>
    Public Const FieldsItem = "Item_Id|Item_Name|Parent_Item_Id|Item_Remark|Item_Type_Id|Max_Value|Sort_Height|Warned_Flag|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date"
    Public Const TableFamily = "M_Sys_Family"
    Public Const KeyFamily = "Member_Id"
    Public Const FieldsFamily = "Member_Id|Member_Name|Member_Relation|Sex_Name|Birthday_Date|Centifate_No|txtImportantInfo|txtLookPwd|Remark|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableBank = "M_Sys_Bank"
    Public Const KeyBank = "Card_Id"
    Public Const FieldsBank = "Card_Id|Card_No|Card_Type|Bank_Name|Bank_Address|Valid_Date|Member_Id|Bank_Phone|Website|Client_Phone|Other_Info|Enable_Flag|Remark|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableUser = "M_Sys_User"
    Public Const KeyUser = "User_Id"
    Public Const FieldsUser = "User_Id|User_Account|User_Password|Member_Id|User_Type|User_Group|Remark|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date"
    Public Const TableOption = "M_Sys_Option"
    Public Const KeyOption = "Id"
    ''' <summary>
    ''' An Integer constant kept next to TableOption and KeyOption, so it is compared with the Id
    ''' column.
    ''' </summary>
    Public Const OptionRowId = 1
    Public Const FieldsOption = "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date"
    Public Const TableHouse = "M_Sys_House"
    Public Const KeyHouse = "House_Id"
    Public Const FieldsHouse = "House_Id|House_Name|House_Type|House_Address|House_Right_No|Owner_Id|Rent_Start_Date|Rent_End_Date|Rent_Address|Rent_House_Right_No|Landlord_Name|Landlord_Ic_No|Landlord_Address|Water_Unit_Fee|Electrity_Unit_Fee|Gas_Unit_Fee|Oil_Unit_Fee|Enable_Flag|Remark|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableFixedCategory = "M_Sys_Fixed_Category"
    Public Const KeyFixedCategory = "Category_Id"
    Public Const FieldsFixedCategory = "Category_Id|Category_Name|Salvage_Rate|Use_Period|Remark|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date"
    Public Const TableHoliday = "M_Sys_Holiday"
    Public Const KeyHoliday = "Holiday_Id"
    Public Const FieldsHoliday = "Holiday_Id|Holiday_Date_Txt|Holiday_Name|Holiday_Type|Holiday_Category|Start_Year|Holiday_End_Date|Important_Flag|Pesonality_Music_Path|Remark|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date|AdvanceDayForHoliday"
    Public Const TablePayout = "M_Payout"
    Public Const KeyPayout = "Payout_Id"
    ''' <summary>
    ''' Has the same sixteen columns in the same order as FieldsIncome apart from the first two
    ''' names, so the same index means the same column in both; for example index 4 is Amt in each.
    ''' </summary>
    Public Const FieldsPayout = "Payout_Id|Payout_Date|Project|Item_Id|Amt|Amount|Unit|Occur_Source|Member_Id|Remark|Is_Auto|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableSysInfo = "M_Sys_Info"
    Public Const KeySysInfo = "Field_Name"
    ''' <summary>
    ''' Column names are matched literally, so the spelling here, including Filed_Value, must match
    ''' the database exactly.
    ''' </summary>
    Public Const FieldsSysInfo = "Field_Name|Filed_Value|Remark"
    Public Const TableIncome = "M_Income"
    Public Const KeyIncome = "Income_Id"
    Public Const FieldsIncome = "Income_Id|Income_Date|Project|Item_Id|Amt|Amount|Unit|Occur_Source|Member_Id|Remark|Is_Auto|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableBankSave = "M_Bank_Save_Info"
    Public Const KeyBankSave = "Account_Id"
    ''' <summary>
    ''' The Credit columns come after the audit columns rather than beside the other account fields;
    ''' after splitting on "|", CreditUseStartDate is at index 20 of 26 entries.
    ''' </summary>
    Public Const FieldsBankSave = "Account_Id|Account_Serial|Account_No|Card_Id|Coin_Type|Save_Type|Principal_Amt|PMT_Amt|Year_Rate|Valid_Date|Save_Period|Is_Auto_Transfer_Save|AutoTransferSavePeriod|Transfer_Save_Illuminate|Enable_Flag|Remark|Creator|Create_Date|Modifier|Modify_Date|CreditUseStartDate|CreditExpireDate|CreditBillDay|CreditRepaymentDay|CreditLimitBank|txtVouchersRelativePath"
    Public Const TableBankWithdraw = "M_Bank_Save_Withdraw"
    Public Const KeyBankWithdraw = "Save_Withdraw_Id"
    Public Const FieldsBankWithdraw = "Save_Withdraw_Id|Account_Id|Operate_Date|Operate_Type|Use_Type|Convert_Account_Id|Use_Illuminate|Transfer_Account_No|Transfer_Account_Name|Transfer_Bank_Name|Amt|Member_Id|Remark|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableBudget = "M_Budget_Info"
    Public Const KeyBudget = "Budget_Id"
    Public Const FieldsBudget = "Budget_Id|Budget_Name|Item_Id|Amt|Period|Start_Date|End_Date|Member_Id|Remark|Warned_Flag|Enable_Flag|Creator|Create_Date|Modifier|Modify_Date"
    Public Const TableMeter = "M_Meter"
    Public Const KeyMeter = "Meter_Id"
    Public Const FieldsMeter = "Meter_Id|Meter_Type|Meter_Start_Date|Meter_End_Date|Meter_UnitPrice|Meter_Previous_Record|Meter_Current_Record|House_Id|Remark|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableFixedAssets = "M_Fixed_Assets"
    Public Const KeyFixedAssets = "Fixed_Id"
    ''' <summary>
    ''' Unlike most tables, the key Fixed_Id is second here, with Category_Id at index 0, so code
    ''' that assumes the key is the first field does not hold for this table.
    ''' </summary>
    Public Const FieldsFixedAssets = "Category_Id|Fixed_Id|Fixed_Name|Fixed_Type_Model|Fixed_Place|Member_Id|Fixed_Acquire_Way|Fixed_Acquire_Date|Amt|Fixed_Scrap_Date|Fixed_Scrap_Way|Remark|Creator|Create_Date|Modifier|Modify_Date|txtVouchersRelativePath"
    Public Const TableNoteAffair = "M_NoteAffair"
    Public Const KeyNoteAffair = "naDate"
    Public Const FieldsNoteAffair = "naDate|naContent|naTxtContent|naBackColor|IsTip|Remark|Creator|Create_Date|Modifier|Modify_Date"
    Public Const TableShouZhiPlan = "M_ShouZhiPlan"
    Public Const KeyShouZhiPlan = "PlanId"
    ''' <summary>
    ''' Has Creator and Create_Date but no Modifier or Modify_Date columns, unlike most tables
    ''' above.
    ''' </summary>
    Public Const FieldsShouZhiPlan = "PlanId|sDate|eDate|PlanName|OccurFreq|Project|SubjectId|Amt|txtAmount|Unit|OccurSource|FamilyMemberId|BankSaveNoId|Creator|Create_Date"
    Public Const CardTypeList = "存折|借记卡|贷记卡|信用卡|社保卡|购物卡|交通卡|其他"
    ''' <summary>
    ''' Each WithBlank list repeats its plain list with a leading "|", so splitting on "|" adds an
    ''' empty first entry. For example, "|男|女" gives "", "男", "女", three items where SexList gives
    ''' two, and every real choice's index shifts up by one.
    ''' </summary>
    Public Const CardTypeListWithBlank = "|存折|借记卡|贷记卡|信用卡|社保卡|购物卡|交通卡|其他"
    Public Const SexList = "男|女"
    Public Const SexListWithBlank = "|男|女"
    Public Const EnableListWithBlank = "|可用|不可用"
    Public Const ItemTypeListWithBlank = "|收入|支出"

    ' System default ColumnHeader Caption information
    Public Const DefaultWinCaptions = "家庭账务首页|支出管理|收入管理|银行存取管理"
    ''' <summary>
    ''' Pairs by position with DefaultWinCaptions, four entries each, so the nth caption belongs to
    ''' the nth form name; reordering one list without the other breaks that pairing.
    ''' </summary>
    Public Const DefaultWinForms = "Frm_Main_Home_Page|Frm_Payout_Mgr|Frm_Income_Mgr|Frm_Bank_Withdraw_Mgr"

    ''' <summary>
    ''' Matches the first entry of DefaultWinCaptions.
    ''' </summary>
    Public Const DefaultWinCaption = "家庭账务首页"

    Public Const DataDisplayList = "表格|文本"
    ''' <summary>
    ''' Pairs by position with DataDisplayList: "表格" maps to DataViewTable and "文本" to DataViewText.
    ''' DefaultDataDisplay names the first of these.
    ''' </summary>
    Public Const DataDisplayNames = "DataViewTable|DataViewText"
    Public Const DefaultDataDisplay = "表格"

    ' 支出类项目
    Public Const HouseTypeList = "自有房|租赁房"
    Public Const HouseTypeListWithBlank = "|自有房|租赁房"

    ' 节日公历农历
    Public Const HolidayTypeList = "公历|农历|某月第n个星期几(公历)"
    Public Const HolidayTypeListWithBlank = "|公历|农历|某月第n个星期几(公历)"

    Public Const HolidayImportanceList = "重要|一般"
    Public Const HolidayImportanceListWithBlank = "|重要|一般"

    ' Save Type
    Public Const SaveTypeList = "活期|整存整取|零存整取|整存零取|存本取息"
    Public Const SaveTypeListWithBlank = "|活期|整存整取|零存整取|整存零取|存本取息"
    ''' <summary>
    ''' SaveTypeList without its first entry, so the same text has an index one lower here than in
    ''' SaveTypeList.
    ''' </summary>
    Public Const FixedSaveTypeList = "整存整取|零存整取|整存零取|存本取息"

    ' Coin Type
    Public Const CoinTypeList = "人民币|美元|英镑|欧元|日元|瑞士法郎|澳大利亚元|加拿大元|新加坡元|港币"
    Public Const CoinTypeListWithBlank = "|人民币|美元|英镑|欧元|日元|瑞士法郎|澳大利亚元|加拿大元|新加坡元|港币"

    ' Save Period
    Public Const SavePeriodList = "3个月存期|半年存期|1年存期|2年存期|3年存期|5年存期"
    Public Const SavePeriodListWithBlank = "|3个月存期|半年存期|1年存期|2年存期|3年存期|5年存期"
    ''' <summary>
    ''' A subset of SavePeriodList, so an index into this list does not carry over to the full list.
    ''' </summary>
    Public Const SavePeriodShortList = "1年存期|3年存期|5年存期"

    ' 自动转存入存期
    Public Const TransferSavePeriodList = "3个月存期|半年存期|1年存期|2年存期|3年存期|5年存期"
    Public Const TransferSavePeriodListWithBlank = "|3个月存期|半年存期|1年存期|2年存期|3年存期|5年存期"
    Public Const TransferSavePeriodShortList = "1年存期|3年存期|5年存期"

    ' Operate Type
    Public Const OperateTypeList = "取出|存入"
    Public Const OperateTypeListWithBlank = "|取出|存入"

    ' 定期存单用途
    Public Const UseTypeList = "生活|消费|转存|转账"
    Public Const UseTypeListWithBlank = "|生活|消费|转存|转账"

    ' Meter Type
    Public Const MeterTypeList = "电表|水表|气表|油表"
    Public Const MeterTypeListWithBlank = "|电表|水表|气表|油表"

    ' Dismantling Type
    Public Const DepreciationMethodList = "直线法|年数总和法|双倍余额递减法"
    Public Const DepreciationMethodListWithBlank = "|直线法|年数总和法|双倍余额递减法"

    ' 资产增加
    Public Const AcquireWayList = "购买|受赠|盘盈|改装"
    Public Const AcquireWayListWithBlank = "|购买|受赠|盘盈|改装"

    ' 资产减少 Scrap Type
    Public Const ScrapWayList = "售出|丢弃|捐赠|改装掉"
    Public Const ScrapWayListWithBlank = "|售出|丢弃|捐赠|改装掉"

    ' 资产状态
    Public Const AssetStateList = "折旧中|已折毕|已报废"
    Public Const AssetStateListWithBlank = "|折旧中|已折毕|已报废"

    Public Const RecentItemPeriodList = "今天录入科目|昨日录入科目|近三天录入科目|近一周录入科目|近半月录入科目|近一月录入科目|近一季度录入科目|近半年录入科目|近一年录入科目"
    Public Const RecentItemPeriodListWithBlank = "|今天录入科目|昨日录入科目|近三天录入科目|近一周录入科目|近半月录入科目|近一月录入科目|近一季度录入科目|近半年录入科目|近一年录入科目"

    ' 具体月份
    Public Const MonthList = "1月|2月|3月|4月|5月|6月|7月|8月|9月|10月|11月|12月"
    Public Const MonthListWithBlank = "|1月|2月|3月|4月|5月|6月|7月|8月|9月|10月|11月|12月"
    ' 百分比
    Public Const PercentList = "9成|8成|7成|6成|5成|4成|3成|2成"
    Public Const PercentListWithBlank = "|9成|8成|7成|6成|5成|4成|3成|2成"
    ''' <summary>
    ''' The &amp; joins two constants, so the result is still a constant; the split falls inside an
    ''' entry, and the two parts join back into "11年（132期）". Each entry's period count is years
    ''' times 12, for example 25年 gives 300. The list has 22 entries: years 1 to 20, then 25 and 30.
    ''' </summary>
    Public Const LoanPeriodList = "1年（12期）|2年（24期）|3年（36期）|4年（48期）|5年（60期）|6年（72期）|7年（84期）|8年（96期）|9年（108期）|10年（120期）|11年" & _
        "（132期）|12年（144期）|13年（156期）|14年（168期）|15年（180期）|16年（192期）|17年（204期）|18年（216期）|19年（228期）|20年（240期）|25年（300期）|30年（360期）"
    Public Const LoanPeriodListWithBlank = "|1年（12期）|2年（24期）|3年（36期）|4年（48期）|5年（60期）|6年（72期）|7年（84期）|8年（96期）|9年（108期）|10年（120期）|11年" & _
        "（132期）|12年（144期）|13年（156期）|14年（168期）|15年（180期）|16年（192期）|17年（204期）|18年（216期）|19年（228期）|20年（240期）|25年（300期）|30年（360期）"
    ''' <summary>
    ''' Drops the one-year entry and the 11 to 14 and 16 to 19 year entries, leaving 13 entries, so
    ''' indexes differ from LoanPeriodList.
    ''' </summary>
    Public Const LoanPeriodShortList = "2年（24期）|3年（36期）|4年（48期）|5年（60期）|6年（72期）|7年（84期）|8年（96期）|9年（108期）|10年（120期）|15年（180期）|20年（240期）|25年（300期）|30年（360期）"
    Public Const LoanPeriodShortListWithBlank = "|2年（24期）|3年（36期）|4年（48期）|5年（60期）|6年（72期）|7年（84期）|8年（96期）|9年（108期）|10年（120期）|15年（180期）|20年（240期）|25年（300期）|30年（360期）"

    ''' <summary>
    ''' Eighteen entries, from the one-off choice at index 0 to the custom day count at index 17.
    ''' </summary>
    Public Const OccurFreqList = "一次性|每天|每周|每10天|每2周|每半月|每月|每2月|每季度|每半年|每年|每2年|每3年|每4年|每5年|每8年|每10年|自定义天数"
    Public Const OccurFreqListWithBlank = "|一次性|每天|每周|每10天|每2周|每半月|每月|每2月|每季度|每半年|每年|每2年|每3年|每4年|每5年|每8年|每10年|自定义天数"

    Public Const AnniversaryTypeList = "节日（第几个）|生日（周岁）|纪念日（周年）"

    Public Const AnniversaryTypeListWithBlank = "|节日（第几个）|生日（周岁）|纪念日（周年）"
    ''' <summary>
    ''' Five ordinals, with the last entry meaning the final matching weekday of the month instead
    ''' of a fifth one.
    ''' </summary>
    Public Const WeekOrdinalList = "第1个|第2个|第3个|第4个|最后一个"
    ''' <summary>
    ''' Index 0 is Monday and index 6 is Sunday, whereas .NET DayOfWeek numbers Sunday as 0, so
    ''' turning an index from this list into DayOfWeek needs an offset.
    ''' </summary>
    Public Const WeekDayList = "星期一|星期二|星期三|星期四|星期五|星期六|星期日"
    Public Const MonthNumberList = "1|2|3|4|5|6|7|8|9|10|11|12"
    Public Const MonthNumberListWithBlank = "|1|2|3|4|5|6|7|8|9|10|11|12"
    Public Const QuarterList = "1|2|3|4"
    Public Const QuarterListWithBlank = "|1|2|3|4"
    ''' <summary>
    ''' The quarter lists put the blank at the end and the WithBlank variants put it first. For
    ''' example, "1|2|3|" splits to "1", "2", "3", "", so the empty entry is last, while "|1|2|3"
    ''' has it first.
    ''' </summary>
    Public Const Quarter1Months = "1|2|3|"
    Public Const Quarter1MonthsWithBlank = "|1|2|3"
    Public Const Quarter2Months = "4|5|6|"
    Public Const Quarter2MonthsWithBlank = "|4|5|6"
    Public Const Quarter3Months = "7|8|9|"
    Public Const Quarter3MonthsWithBlank = "|7|8|9"
    Public Const Quarter4Months = "10|11|12|"
    Public Const Quarter4MonthsWithBlank = "|10|11|12"

    Public Const DefaultFundRate = 0.003                ' 公积金利率
    Public Const ReservedValue As Double = 0            ' 未来可用的一个值
    Public Const MonthlyPayout As Double = 0             ' 月Payout
    '------------------------------------------------Input range of Date type, given by holiday.
    Public Const MinYear = -3999
    Public Const MaxYear = 10000
    Public Const MonthsPerYear = 12
    ''' <summary>
    ''' Item ids joined by "|". A plain substring test against this string would also match shorter
    ''' ids such as "SR_03", so exact matching needs a split on "|" first.
    ''' </summary>
    Public Const FixedItemIds = "SR_01|SR_02|SR_0301|SR_0302|SR_0303|SR_0304|ZC_1603|ZC_1606|ZC_1607|ZC_1608"
    ''' <summary>
    ''' Uses the file dialog filter format of description and pattern pairs joined by "|", with
    ''' several patterns in one pair separated by ";". The first pair covers all nine extensions,
    ''' and the "*.midi;" at the end of a concatenated piece runs straight into "*.mpeg". Nine
    ''' single-extension pairs follow, ten pairs in all.
    ''' </summary>
    Public Const AudioFileFilter = "音频文件|*.mp3;*.wav;*.wma;*.mpg;*.mid;*.midi;" & _
                                "*.mpeg;*.avi;*.wmv|mp3文件(*.mp3)|*.mp3|wav文件(*.wav)|*.wav|wma文件(*.wma)|*.wma|" & _
                                "mpg文件(*.mpg)|*.mpg|mid文件(*.mid)|*.mid|midi文件(*.midi)|*.midi|mpeg文件(*.mpeg)|*.mpeg|avi文件(*.avi)|*.avi|wmv文件(*.wmv)|*.wmv"
#End Region

End Module


End Namespace
