-- The database of VALLERIA, <program folder>\DB\HKSDB.jaltazo, as SQL text.
--
-- The build makes DB/HKSDB.jaltazo from this file (VALLERIA.vbproj, target MakeHKSDB) and copies it
-- beside VALLERIA.exe; the program opens it through ADODB (stubs/ADODB, SQLite underneath).
--
-- Each table is one that a job of the program reads or writes, with the columns its SQL, its
-- Fields("x") reads and its GetInfo/Save_Data/Insert/Update field lists name. The M_ tables are the
-- program's own schema (the Table/Key/Fields constants of GlobalDefinitions); their columns stand in
-- the order of those Fields lists, which GetInfo callers index by position.
--
-- Dates are text in one form that sorts: 'yyyy-MM-dd HH:mm:ss', or 'yyyy-MM-dd' at midnight, or
-- 'HH:mm:ss' for a time alone. Date columns are DATETIME, yes/no columns BOOLEAN (stored 1/0),
-- amounts DOUBLE. Ids the program builds as text ("H1", "BG7", "SR_0301") are TEXT.

-------------------------------------------------------------------------------------------------
-- The program's own tables (GlobalDefinitions: TableX, KeyX, FieldsX)
-------------------------------------------------------------------------------------------------

-- Income and payout subjects (收支科目): first-level rows are the types SR (收入) and ZC (支出);
-- below them an id is the parent id and two digits (SR_03, SR_0301).
CREATE TABLE M_Sys_Item (
    Item_Id TEXT(50) COLLATE NOCASE,
    Item_Name TEXT(100),
    Parent_Item_Id TEXT(50) COLLATE NOCASE,
    Item_Remark TEXT(255),
    Item_Type_Id TEXT(50) COLLATE NOCASE,
    Max_Value DOUBLE,
    Sort_Height INTEGER,
    Warned_Flag BOOLEAN,
    Enable_Flag BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

-- Family members (the one table of them; Family_Member below is a view of it). Member_Id is a
-- number: clsFamilyMember.Get_New_Id adds 1 to the largest.
CREATE TABLE M_Sys_Family (
    Member_Id INTEGER,
    Member_Name TEXT(50) COLLATE NOCASE,
    Member_Relation TEXT(50),
    Sex_Name TEXT(10),
    Birthday_Date DATETIME,
    Centifate_No TEXT(50),
    txtImportantInfo TEXT(255),
    txtLookPwd TEXT(50),
    Remark TEXT(255),
    Enable_Flag BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Bank cards.
CREATE TABLE M_Sys_Bank (
    Card_Id TEXT(50),
    Card_No TEXT(50) COLLATE NOCASE,
    Card_Type TEXT(50),
    Bank_Name TEXT(100),
    Bank_Address TEXT(255),
    Valid_Date DATETIME,
    Member_Id TEXT(50),
    Bank_Phone TEXT(50),
    Website TEXT(255),
    Client_Phone TEXT(50),
    Other_Info TEXT(255),
    Enable_Flag BOOLEAN,
    Remark TEXT(255),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Users. User_Password holds clsEncryptCodeFunc.md5(password, 32).
CREATE TABLE M_Sys_User (
    User_Id INTEGER,
    User_Account TEXT(50) COLLATE NOCASE,
    User_Password TEXT(50),
    Member_Id TEXT(50),
    User_Type TEXT(50),
    User_Group TEXT(50),
    Remark TEXT(255),
    Enable_Flag BOOLEAN,
    Creator TEXT(50),
    Create_Date TEXT(50),
    Modifier TEXT(50),
    Modify_Date TEXT(50)
);

-- Rights granted to a user account or group: Item_Id is a form name, or form.control for a command.
CREATE TABLE M_Sys_User_Right (
    User_Value TEXT(50) COLLATE NOCASE,
    Item_Id TEXT(100),
    Creator TEXT(50),
    Create_Date TEXT(50)
);

-- The options, one row with Id 1. Colours are Win32 colour numbers (ColorTranslator.ToWin32).
CREATE TABLE M_Sys_Option (
    Id INTEGER,
    Auto_Run BOOLEAN,
    PlayBackgroundSoundOnStartup BOOLEAN,
    Default_Win TEXT(50),
    Payout_Display_Period INTEGER,
    Income_Display_Period INTEGER,
    Bank_Display_Period INTEGER,
    Data_Default_Display TEXT(50),
    Sel_Color INTEGER,
    Curr_Input_Color INTEGER,
    Table_Back_Color INTEGER,
    Default_Save_Path TEXT(255),
    Backup_Period INTEGER,
    LastUserMemerized BOOLEAN,
    Save_Set_Date DATETIME,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

-- Houses (owned and rented); House_Id is a number (clsHouseInfo.Get_New_Id adds 1 to the largest,
-- through the view CRIM_HOUSE below).
CREATE TABLE M_Sys_House (
    House_Id INTEGER,
    House_Name TEXT(100),
    House_Type TEXT(50),
    House_Address TEXT(255),
    House_Right_No TEXT(50),
    Owner_Id TEXT(50),
    Rent_Start_Date DATETIME,
    Rent_End_Date DATETIME,
    Rent_Address TEXT(255),
    Rent_House_Right_No TEXT(50),
    Landlord_Name TEXT(50),
    Landlord_Ic_No TEXT(50),
    Landlord_Address TEXT(255),
    Water_Unit_Fee DOUBLE,
    Electrity_Unit_Fee DOUBLE,
    Gas_Unit_Fee DOUBLE,
    Oil_Unit_Fee DOUBLE,
    Enable_Flag BOOLEAN,
    Remark TEXT(255),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Fixed asset categories; Category_Id is a number (clsFixedCategory.Get_New_Id adds 1 to it).
CREATE TABLE M_Sys_Fixed_Category (
    Category_Id INTEGER,
    Category_Name TEXT(100),
    Salvage_Rate DOUBLE,
    Use_Period INTEGER,
    Remark TEXT(255),
    Enable_Flag BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

-- Holidays and anniversaries. Holiday_Date_Txt is the date as the holiday form writes it ("5月3日").
CREATE TABLE M_Sys_Holiday (
    Holiday_Id TEXT(50),
    Holiday_Date_Txt TEXT(50),
    Holiday_Name TEXT(100),
    Holiday_Type TEXT(50),
    Holiday_Category TEXT(50),
    Start_Year INTEGER,
    Holiday_End_Date DATETIME,
    Important_Flag TEXT(10),
    Pesonality_Music_Path TEXT(255),
    Remark TEXT(255),
    Enable_Flag BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    AdvanceDayForHoliday INTEGER
);

-- Payouts and incomes: Amt is the price, Amount the quantity.
CREATE TABLE M_Payout (
    Payout_Id TEXT(50),
    Payout_Date DATETIME,
    Project TEXT(100),
    Item_Id TEXT(50) COLLATE NOCASE,
    Amt DOUBLE,
    Amount DOUBLE,
    Unit TEXT(20),
    Occur_Source TEXT(100),
    Member_Id TEXT(50),
    Remark TEXT(255),
    Is_Auto BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

CREATE TABLE M_Income (
    Income_Id TEXT(50),
    Income_Date DATETIME,
    Project TEXT(100),
    Item_Id TEXT(50) COLLATE NOCASE,
    Amt DOUBLE,
    Amount DOUBLE,
    Unit TEXT(20),
    Occur_Source TEXT(100),
    Member_Id TEXT(50),
    Remark TEXT(255),
    Is_Auto BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Settings by name (Field_Name|Filed_Value|Remark). The readers of "select * from M_Sys_Info" take
-- Field_Name, Filed_Value and Remark as Fields(1) to Fields(3) (the reminders), after the id.
CREATE TABLE M_Sys_Info (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Field_Name TEXT(100),
    Filed_Value TEXT(255),
    Remark TEXT(255)
);

-- Deposits (one row per deposit account).
CREATE TABLE M_Bank_Save_Info (
    Account_Id TEXT(50),
    Account_Serial TEXT(50),
    Account_No TEXT(100) COLLATE NOCASE,
    Card_Id TEXT(50),
    Coin_Type TEXT(20),
    Save_Type TEXT(20),
    Principal_Amt DOUBLE,
    PMT_Amt DOUBLE,
    Year_Rate DOUBLE,
    Valid_Date DATETIME,
    Save_Period INTEGER,
    Is_Auto_Transfer_Save BOOLEAN,
    AutoTransferSavePeriod INTEGER,
    Transfer_Save_Illuminate TEXT(255),
    Enable_Flag BOOLEAN,
    Remark TEXT(255),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    CreditUseStartDate DATETIME,
    CreditExpireDate DATETIME,
    CreditBillDay INTEGER,
    CreditRepaymentDay INTEGER,
    CreditLimitBank DOUBLE,
    txtVouchersRelativePath TEXT(255)
);

-- Deposits into and withdrawals from a deposit account.
CREATE TABLE M_Bank_Save_Withdraw (
    Save_Withdraw_Id TEXT(50),
    Account_Id TEXT(50),
    Operate_Date DATETIME,
    Operate_Type TEXT(20),
    Use_Type TEXT(20),
    Convert_Account_Id TEXT(50),
    Use_Illuminate TEXT(255),
    Transfer_Account_No TEXT(100),
    Transfer_Account_Name TEXT(100),
    Transfer_Bank_Name TEXT(100),
    Amt DOUBLE,
    Member_Id TEXT(50),
    Remark TEXT(255),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Budgets.
CREATE TABLE M_Budget_Info (
    Budget_Id TEXT(50),
    Budget_Name TEXT(100) COLLATE NOCASE,
    Item_Id TEXT(50) COLLATE NOCASE,
    Amt DOUBLE,
    Period TEXT(20),
    Start_Date DATETIME,
    End_Date DATETIME,
    Member_Id TEXT(50),
    Remark TEXT(255),
    Warned_Flag BOOLEAN,
    Enable_Flag BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

-- Meter readings (electricity, water, gas, oil).
CREATE TABLE M_Meter (
    Meter_Id TEXT(50),
    Meter_Type TEXT(20),
    Meter_Start_Date DATETIME,
    Meter_End_Date DATETIME,
    Meter_UnitPrice DOUBLE,
    Meter_Previous_Record DOUBLE,
    Meter_Current_Record DOUBLE,
    House_Id TEXT(50),
    Remark TEXT(255),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Fixed assets; Fixed_Id is the acquire date, the category and a sequence (clsFixedAssetsInfo).
CREATE TABLE M_Fixed_Assets (
    Category_Id INTEGER,
    Fixed_Id TEXT(50),
    Fixed_Name TEXT(100),
    Fixed_Type_Model TEXT(100),
    Fixed_Place TEXT(100),
    Member_Id TEXT(50),
    Fixed_Acquire_Way TEXT(20),
    Fixed_Acquire_Date DATETIME,
    Amt DOUBLE,
    Fixed_Scrap_Date DATETIME,
    Fixed_Scrap_Way TEXT(20),
    Remark TEXT(255),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME,
    txtVouchersRelativePath TEXT(255)
);

-- Notes by day.
CREATE TABLE M_NoteAffair (
    naDate DATETIME,
    naContent MEMO,
    naTxtContent MEMO,
    naBackColor INTEGER,
    IsTip BOOLEAN,
    Remark TEXT(1000),
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

-- Income and payout plans.
CREATE TABLE M_ShouZhiPlan (
    PlanId TEXT(50),
    sDate DATETIME,
    eDate DATETIME,
    PlanName TEXT(100) COLLATE NOCASE,
    OccurFreq TEXT(20),
    Project TEXT(100),
    SubjectId TEXT(50),
    Amt DOUBLE,
    txtAmount DOUBLE,
    Unit TEXT(20),
    OccurSource TEXT(100),
    FamilyMemberId TEXT(50),
    BankSaveNoId TEXT(50),
    Creator TEXT(50),
    Create_Date DATETIME
);

-- SQL kept by name (Public_Main.GetSqlStr and its aliases GetSqlText, Get_Sql_Text, GetSelectSql).
CREATE TABLE M_Sql_Table (
    Sql_Name TEXT(100),
    Sql_Str MEMO
);

-- Chinese names of the windows (Public_Main.GetWinSinoName).
CREATE TABLE M_Win_Info (
    Win_Name TEXT(100),
    Sino_Name TEXT(100)
);

-- Captions and widths of grid columns by module (clsDataGridViewSetting.DataGridViewFormatSetting);
-- a column with no row keeps its field name and width.
CREATE TABLE M_Field_Info (
    Module_Name TEXT(100),
    Field_Name TEXT(100),
    Sino_Name TEXT(100),
    Col_Width INTEGER
);

-- The tree of windows and commands rights are granted on (Frm_User_Right_Setting).
CREATE TABLE sys_items (
    item_id TEXT(100),
    item_name TEXT(100),
    item_group TEXT(50),
    item_parent_id TEXT(100)
);

-------------------------------------------------------------------------------------------------
-- The operation log (clsSystemLogRecord) and the settings classes
-------------------------------------------------------------------------------------------------

CREATE TABLE SystemLog (
    SystemLog_Time DATETIME,
    SystemLog_User TEXT(50),
    SystemLog_Module TEXT(100),
    SystemLog_Operation TEXT(255),
    SystemLog_Source TEXT(100)
);

-- The module name the log records for a window.
CREATE TABLE SystemLog_module_Info (
    Win_name TEXT(100),
    module_name TEXT(100)
);

-- clsSystemSetting.RecoveryDefaultData: the default row and the settings by name.
CREATE TABLE tbSystemInfo (
    SystemInfoFields MEMO,
    InfoType TEXT(50)
);

CREATE TABLE tbSysSet (
    SetName TEXT(50),
    SetValue TEXT(255)
);

-- clsSystemInfo: the welcome flag and the diary of a day.
CREATE TABLE Set_Info (
    Set_Name TEXT(100),
    Set_Value TEXT(255)
);

CREATE TABLE User_Diary (
    Diary_Date TEXT(20),
    Diary_Info MEMO
);

-- The register details of Frm_ProductRegister, one row keyed 文本 (GetInfo(MySettingName, "ProductReg_", ...)).
CREATE TABLE ProductReg_Setting (
    ProductReg_ TEXT(50),
    m_DeviceID TEXT(255),
    m_ProductNO TEXT(255),
    m_AuthorizationNo TEXT(255),
    m_Register TEXT(255)
);

-- clsFilePathMgr.BuiltFilePathMgrTable creates this table when it is missing.
CREATE TABLE FilePathMgr (
    File_No INTEGER,
    Dir_Name TEXT(255),
    File_Name TEXT(255),
    File_Size TEXT(50),
    Create_Time DATETIME,
    Modify_Time DATETIME,
    Access_Time DATETIME,
    Dir_Path TEXT(255),
    File_Path TEXT(255),
    File_Ext TEXT(50),
    Drive_Name TEXT(10)
);

-------------------------------------------------------------------------------------------------
-- Tables the data classes' own SQL names
-------------------------------------------------------------------------------------------------

-- clsBankCard.
CREATE TABLE bank_card_info (
    id INTEGER,
    bank_card_no TEXT(100) COLLATE NOCASE,
    bank_name TEXT(100),
    Card_type TEXT(50),
    status TEXT(50)
);

CREATE TABLE member_bank_card_info (
    bank_card_id INTEGER,
    member_id TEXT(50),
    status TEXT(50)
);

CREATE TABLE concrete_business (
    bank_card_id INTEGER,
    member_bank_card_id INTEGER
);

CREATE TABLE WaitForUpdateTableInfo (
    id TEXT(50),
    WaitForUpdateTableInfo MEMO
);

-- clsBankSaveInfo.
CREATE TABLE C_Card (
    Card_Id TEXT(50),
    Card_No TEXT(100),
    Card_SaveId TEXT(50),
    C_Card_SaveId TEXT(50)
);

CREATE TABLE A_SaveMain (
    A_SaveId TEXT(50),
    A_SaveStyle TEXT(10),
    A_KeepMethod TEXT(10)
);

CREATE TABLE ic_clinic_table (
    ClinicSech TEXT(50),
    ClinicName TEXT(100),
    sub_mu TEXT(50),
    PressureL DOUBLE,
    PressureH DOUBLE,
    BloodSugar_Zao DOUBLE,
    BloodSugar_Wu DOUBLE,
    BloodSugar_Wan DOUBLE
);

CREATE TABLE ic_pregnant_record (
    clinic_code TEXT(50),
    Out_Date DATETIME,
    District_Code INTEGER
);

-- Read by the deposit editor's given SQL on every card choice (Frm_Bank_Save_Edit.CardInfo.vb).
CREATE TABLE Bank_Record_Info (
    Record_Num TEXT(100),
    Cal_Kind_Id TEXT(50)
);

CREATE TABLE Bank_Kind_Info (
    Kind_Id TEXT(50)
);

-- clsBudgetInfo (its budget tables are views of M_Budget_Info and M_Sys_Item, below).
CREATE TABLE Table_PerssionSet (
    User TEXT(50),
    AccountingState BOOLEAN
);

-- clsIncomeInfo: its income ledger and the copies it makes.
CREATE TABLE Income (
    Id INTEGER,
    InDate DATETIME,
    Item_Id TEXT(50),
    Amt DOUBLE,
    Amount DOUBLE,
    Remark TEXT(255),
    ColumnName TEXT(50),
    Period BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

CREATE TABLE Tmp_Income (
    Id TEXT(50),
    InDate DATETIME,
    Item_Id TEXT(50),
    Amt DOUBLE,
    Amount DOUBLE,
    Remark TEXT(255),
    ColumnName TEXT(50),
    Period BOOLEAN,
    Creator TEXT(50),
    Create_Date DATETIME,
    Modifier TEXT(50),
    Modify_Date DATETIME
);

-- The tables clsFamilyMember checks before a member is deleted (its Family_Member is a view of
-- M_Sys_Family, below).
CREATE TABLE Relative_Info (
    Main_Id TEXT(50),
    employer_id TEXT(50),
    family_member_id TEXT(50)
);

CREATE TABLE Family_Info (
    main_id TEXT(50),
    father_no TEXT(50),
    mother_no TEXT(50),
    spouse_no TEXT(50)
);

CREATE TABLE Customer_Order (
    Main_Id TEXT(50),
    relative_no TEXT(50)
);

CREATE TABLE Family_Main_Id (
    Member_Id TEXT(50)
);

CREATE TABLE Order_Main_Id (
    Member_Id TEXT(50)
);

-- clsMeterInfo's readings by meter number (its meter_info is a view of M_Meter, below; clsHouseInfo's
-- CRIM_HOUSE a view of M_Sys_House).
CREATE TABLE meter_data (
    meter_data_id INTEGER,
    house_no TEXT(50),
    meter_type TEXT(20),
    meter_no TEXT(50),
    read_date DATETIME,
    read_value DOUBLE
);

-- clsNoteAffairInfo: the note tree, and the row BuiltNoteAffairTable reads (Dm > 0: the note
-- tables are there).
CREATE TABLE Notes (
    ID TEXT(50),
    Title TEXT(255),
    type_id TEXT(50)
);

CREATE TABLE ZD_MotherTerm (
    Dm INTEGER
);

-- The income and payout plans: Frm_ShouZhiPlan_Add saves them here (clsShouZhiPlanInfo.Save_Data, key
-- field 申请添加; o_Insert reads the table by CurrentDate); the manager (TRUST_FUND_PLAN), the
-- execution (ShouZhiPlan) and the numbering (SCH_ID) read views of it, below.
CREATE TABLE 计划申请 (
    PlanId TEXT(50),
    StartDate DATETIME,
    EndDate DATETIME,
    PlanNo TEXT(100) COLLATE NOCASE,
    Term TEXT(20),
    ZhiChuType TEXT(100),
    ItemName TEXT(50),
    Amount DOUBLE,
    Price DOUBLE,
    Category TEXT(50),
    Source TEXT(100),
    MemberId TEXT(50),
    AccountId TEXT(50),
    Inputer TEXT(50),
    InputDate DATETIME,
    Modifier TEXT(50),
    ModifyDate DATETIME,
    申请添加 TEXT(50),
    CurrentDate DATETIME
);

-- clsShouZhiPlanInfo: the income, payout and bank records executePlan writes (BankWithdraw through
-- Save_Data_No_Msg, whose insert reads the table by Create_Date).
CREATE TABLE ShouZhiPlanTemp (
    PlanId TEXT(50),
    CreateDate DATETIME
);

CREATE TABLE ZhiChu (
    ZhiChuId TEXT(50),
    PayDate DATETIME,
    Subject TEXT(100),
    Item TEXT(100),
    Amount DOUBLE,
    Quantity DOUBLE,
    Payer TEXT(100),
    Payee TEXT(100),
    Purpose TEXT(255),
    Remark TEXT(255),
    IsPlan BOOLEAN,
    Operator TEXT(50),
    InputTime DATETIME
);

CREATE TABLE ShouRu (
    ShouRuId TEXT(50),
    ReceiveDate DATETIME,
    Subject TEXT(100),
    Item TEXT(100),
    Amount DOUBLE,
    Quantity DOUBLE,
    Payer TEXT(100),
    Payee TEXT(100),
    Purpose TEXT(255),
    Remark TEXT(255),
    IsPlan BOOLEAN,
    Operator TEXT(50),
    InputTime DATETIME
);

CREATE TABLE BankWithdraw (
    WithdrawId TEXT(50),
    BankAccountNo TEXT(50),
    Direction TEXT(20),
    WithdrawDate DATETIME,
    Payee TEXT(100),
    Payer TEXT(100),
    Subject TEXT(100),
    Amount DOUBLE,
    Purpose TEXT(255),
    Remark TEXT(255),
    Operator TEXT(50),
    Handler TEXT(50),
    Auditor TEXT(50),
    Voucher TEXT(255),
    InputTime DATETIME,
    Modifier TEXT(50),
    ModifyTime DATETIME,
    Create_Date DATETIME
);

CREATE TABLE BankAccount (
    AccountNo TEXT(50),
    AccountName TEXT(100),
    Balance DOUBLE
);

-- clsHoliday.
CREATE TABLE holiday_m (
    Holiday_Id INTEGER,
    Holiday_Name TEXT(100) COLLATE NOCASE,
    Holiday_Date TEXT(50),
    Holiday_Type TEXT(50)
);

-- Tables clsDatabaseLink.Add_Column_In_Table brings up to date at every start; each already has
-- the columns it adds.
CREATE TABLE Save (
    Meal_Name TEXT(50),
    Meal_Standard TEXT(50),
    Status TEXT(50)
);

CREATE TABLE Family (
    Eat_Place TEXT(50),
    Status TEXT(50)
);

CREATE TABLE Holiday (
    Meal_Time TEXT(50),
    Status TEXT(50)
);

CREATE TABLE Holiday_1 (
    Status TEXT(50)
);

CREATE TABLE NoteAffair (
    Remark TEXT(1000)
);

CREATE TABLE Vouchers (
    Status TEXT(50)
);

CREATE TABLE Water (
    Status TEXT(50),
    Last_Number DOUBLE,
    First_Number DOUBLE,
    First_Cost DOUBLE,
    Next_Cost DOUBLE,
    Payer TEXT(50),
    Payee TEXT(50),
    Real_Human TEXT(50)
);

-- Frm_Personnel_Tax_Caculate: the tax brackets by tax item (Get_Rate reads the bracket with
-- Low_Limit < taxable amount <= High_Limit; Tax_Rate a fraction, Quick_Deduct the quick deduction),
-- and the staff table its grid lists on load (Load_Data; kept empty).
CREATE TABLE M_Tax_Rate (
    Tax_Code TEXT(10),
    Tax_Name TEXT(100),
    Low_Limit DOUBLE,
    High_Limit DOUBLE,
    Tax_Rate DOUBLE,
    Quick_Deduct DOUBLE
);

CREATE TABLE doctor (
    ID INTEGER,
    Caption TEXT(50),
    IDCard TEXT(50),
    Dej INTEGER,
    name TEXT(50),
    available BOOLEAN
);

-- Frm_CertificateNo_Query: the name of the region of an identity card's first six digits (no rows
-- are shipped: the address then stays empty).
CREATE TABLE M_Sys_Area (
    Area_Code INTEGER,
    Area_Name TEXT(100)
);

-- Settings kept by name under the tables and columns their windows' GetInfo/Save_Data calls name:
-- the delayed shutdown (Frm_YanShiShutdown: each setting keyed by its own column), the suspension
-- window (Frm_Main_SuspensionWindow), the photo album folders (Frm_ScreenPhotoBoardTree,
-- Frm_ScreenFillPhotos).
CREATE TABLE YanShi (
    AfterMinute TEXT(50),
    AheadSecond TEXT(50),
    ShutDownType TEXT(50),
    Set_Value TEXT(255)
);

CREATE TABLE 用户信息 (
    用户名 TEXT(50),
    悬浮窗启动方向 TEXT(255)
);

CREATE TABLE AlbumInfo (
    FileName TEXT(255),
    Value TEXT(255),
    FileFullPath TEXT(255)
);

CREATE TABLE RecordAlbumDBName (
    VarValue TEXT(255),
    VarName TEXT(255)
);

CREATE TABLE RecordAlbumDB (
    VarValue TEXT(255),
    VarName TEXT(255)
);

-- The window setting AppFunctions.ApplyFormEnableSetting reads when the fixed asset and category managers
-- open: row 1, eight "GLARY"-separated fields, the eighth 1 (enable) or 0 (disable); the row below
-- keeps them all empty, which leaves the window as it is.
CREATE TABLE ChineseNameP (
    ChineseName TEXT(50),
    GLARY TEXT(255)
);

-- The photo folder of Frm_ScreenAlbumManagement ("临时照片位置|<folder>|").
CREATE TABLE PersonExamount (
    LinShiZhaoPianPath TEXT(255),
    请放入存放业务员照片的临时目录 TEXT(255)
);

-------------------------------------------------------------------------------------------------
-- Views the payout and income managers list (given SQL in Frm_Payout_Mgr.LoadData.vb; M_Sql_Table rows
-- IncomeCount, IncomeSum, IncomeDetail), the first twelve columns as the grids show them and the
-- rest for the managers' filters.
-------------------------------------------------------------------------------------------------

CREATE VIEW JYH_Payout_View AS
SELECT p.Payout_Id AS 序号, p.Payout_Date AS 分配名称, p.Item_Id AS 收付状态, p.Project AS 送金_行号,
       i.Item_Name AS 送金_账号, p.Amt * p.Amount AS 合计金额, p.Amt AS 送金_支店名, p.Unit AS 汇款利息,
       p.Amount AS 手续费, p.Occur_Source AS 代理人手续费, f.Member_Name AS 实付金额, p.Is_Auto AS 服务内容,
       p.Payout_Date AS PayoutDate, p.Item_Id AS PayoutNum, p.Amt * p.Amount AS inputAmount,
       p.Project AS SupplierName, i.Item_Name AS AcctRef, p.Remark AS OpCode, p.Member_Id AS MachineId,
       p.Occur_Source AS CheckNumber
FROM M_Payout p
LEFT JOIN M_Sys_Item i ON i.Item_Id = p.Item_Id
LEFT JOIN M_Sys_Family f ON f.Member_Id = p.Member_Id;

CREATE VIEW JYH_Income_View AS
SELECT n.Income_Id AS 序号, n.Income_Date AS 日期, n.Item_Id AS 科目编号, n.Project AS 项目,
       i.Item_Name AS 科目名称, n.Amt * n.Amount AS 合计金额, n.Amt AS 单价, n.Unit AS 单位,
       n.Amount AS 数量, n.Occur_Source AS 收入来源, f.Member_Name AS 家庭成员, n.Is_Auto AS 自动录入,
       n.Income_Date AS Income_Date, n.Member_Id AS Member_Id, n.Remark AS Remark
FROM M_Income n
LEFT JOIN M_Sys_Item i ON i.Item_Id = n.Item_Id
LEFT JOIN M_Sys_Family f ON f.Member_Id = n.Member_Id;

-- The income and payout balance analysis (Frm_I_P_Balance_Analysis): the amounts by year, quarter,
-- month and day, as integers (the form filters on 年度=2024, 季度=3 ...).
CREATE VIEW 入金 AS
SELECT CAST(strftime('%Y', Income_Date) AS INTEGER) AS 年度,
       (CAST(strftime('%m', Income_Date) AS INTEGER) + 2) / 3 AS 季度,
       CAST(strftime('%m', Income_Date) AS INTEGER) AS 月,
       CAST(strftime('%d', Income_Date) AS INTEGER) AS 日, Amt * Amount AS 金额
FROM M_Income;

CREATE VIEW 出金 AS
SELECT CAST(strftime('%Y', Payout_Date) AS INTEGER) AS 年度,
       (CAST(strftime('%m', Payout_Date) AS INTEGER) + 2) / 3 AS 季度,
       CAST(strftime('%m', Payout_Date) AS INTEGER) AS 月,
       CAST(strftime('%d', Payout_Date) AS INTEGER) AS 日, Amt * Amount AS 金额
FROM M_Payout;

-------------------------------------------------------------------------------------------------
-- The data classes' own table names, as views of the tables the forms write, so that each thing is
-- kept once: family members (clsFamilyMember), houses (clsHouseInfo), meters (clsMeterInfo),
-- budgets (clsBudgetInfo), plans (clsShouZhiPlanInfo, Frm_ShouZhiPlan_Mgr).
-- A view a recordset writes back to (Table_BudgetInfo) has a column named rowid: stubs/ADODB
-- writes a row back by rowid, and an INSTEAD OF trigger hands the change on to the table.
-------------------------------------------------------------------------------------------------

CREATE VIEW Family_Member AS
SELECT Member_Id, Member_Name, Enable_Flag AS IsEnabled FROM M_Sys_Family;

CREATE VIEW CRIM_HOUSE AS
SELECT House_Id AS id, House_Type AS type, House_Name AS name FROM M_Sys_House;

-- meter_id is the number in Meter_Id ("M3": clsMeterInfo.Get_New_Id numbers them "M" & max + 1).
CREATE VIEW meter_info AS
SELECT CAST(substr(Meter_Id, 2) AS INTEGER) AS meter_id, House_Id AS house_no, Meter_Type AS meter_type,
       Meter_Id AS meter_no, 1 AS is_viewed, Remark AS remark
FROM M_Meter;

-- Budgets: ID is NULL so that Get_New_Id (Max(AutoId)+1) numbers past the last one; L01.P02 ends
-- in "-" (the class takes its third "-" part as the parent subject). is_warning_flag is '1' while
-- the budget warns; a change of it (Not_Hit_Over_Budget, Clear_Budget_Warning) sets Warned_Flag.
CREATE VIEW Table_BudgetInfo AS
SELECT b.rowid AS AutoId, NULL AS ID, b.Budget_Name AS Field_Name, b.Item_Id AS item_id, i.Parent_Item_Id AS parent_id,
       b.Amt AS budget_amt, b.Amt AS amt, b.Period AS period, b.Start_Date AS start_d, b.Start_Date AS start_dt,
       b.End_Date AS end_dt, CASE WHEN b.Warned_Flag THEN '1' ELSE '0' END AS is_warning_flag,
       b.End_Date AS Curr_Sub_Budget_End_Date, b.rowid AS rowid
FROM M_Budget_Info b LEFT JOIN M_Sys_Item i ON i.Item_Id = b.Item_Id;

CREATE TRIGGER Table_BudgetInfo_Update INSTEAD OF UPDATE OF is_warning_flag ON Table_BudgetInfo
BEGIN UPDATE M_Budget_Info SET Warned_Flag = (lower(NEW.is_warning_flag) IN ('1', 'true', '-1')) WHERE rowid = OLD.AutoId; END;

CREATE VIEW Table_cat AS SELECT Item_Id AS cat, Start_Date AS start_dt FROM M_Budget_Info WHERE length(Item_Id) = 2;

CREATE VIEW main_cmn_16 AS SELECT Item_Id AS item_id, End_Date AS end_d FROM M_Budget_Info;

CREATE VIEW L01 AS SELECT Item_Id AS P01, Item_Type_Id || '-' || Item_Id || '-' || Parent_Item_Id || '-' AS P02 FROM M_Sys_Item;

-- Plans: Cycle ends in "M" for months, "D" for days (Term "1月", "7天").
CREATE VIEW ShouZhiPlan AS
SELECT PlanId, StartDate, EndDate, PlanNo AS Remark, replace(replace(Term, '月', 'M'), '天', 'D') AS Cycle,
       ItemName AS Subject, ZhiChuType AS Item, Amount, Price AS Quantity, Source AS Payer, MemberId AS Payee,
       Category AS Purpose, AccountId AS BankAccountNo
FROM 计划申请;

-- The plan manager's list (15 columns read by position); budget_maker is the account id, put unquoted
-- after SQL by clsBankWithdrawInfo.Get_BankSave_Account_No_Disp, so an empty one is 0.
CREATE VIEW TRUST_FUND_PLAN AS
SELECT PlanId AS ID, StartDate AS SYS_ID, EndDate AS Plan_id, PlanNo AS Project_name, Term AS Fund_demand_id,
       ZhiChuType AS plan_amount, ItemName AS account_no, Amount AS Fund_demand_times, Price AS Fund_demand_price,
       Category AS Fund_demand_payout, Source AS Fund_demand_date, MemberId AS Registration_date,
       coalesce(nullif(AccountId, ''), '0') AS budget_maker, Inputer AS Fund_demand_bankbook_keeper,
       InputDate AS Approval_date
FROM 计划申请;

CREATE TRIGGER TRUST_FUND_PLAN_Delete INSTEAD OF DELETE ON TRUST_FUND_PLAN
BEGIN DELETE FROM 计划申请 WHERE PlanId = OLD.ID; END;

CREATE VIEW SCH_ID AS
SELECT coalesce(max(cast(substr(PlanId, 3) AS INTEGER)), 0) AS Max_Id, 'SHOUZHIPLAN' AS ID_TYPE_NAME FROM 计划申请;

-------------------------------------------------------------------------------------------------
-- Views under the names other given SQL uses
-------------------------------------------------------------------------------------------------

-- The user list (Frm_User_Mgr, Select * from tblUser; read by position: 0 the id, 4 所属科室, 5 描述,
-- 8 yes/no) and the unlock check (Frm_Lock_System, UserSet.UserAccount).
CREATE VIEW tblUser AS
SELECT u.User_Id AS userid, u.User_Account AS username, CAST(u.User_Id AS TEXT) AS usercode, u.Member_Id AS idcard,
       f.Member_Name AS PART, u.Remark AS "desc", u.User_Group AS USERGROUP, u.User_Type AS usertype,
       u.Enable_Flag AS valid, u.Creator AS creator, u.Create_Date AS createdate, u.Modifier AS modifier,
       u.Modify_Date AS modifydate
FROM M_Sys_User u LEFT JOIN M_Sys_Family f ON f.Member_Id = u.Member_Id;

CREATE VIEW UserSet AS SELECT User_Account AS UserAccount, User_Id, Enable_Flag FROM M_Sys_User;

-- The holiday manager (Frm_Holiday_Setting_Mgr, MAIN.<name> of these 11 columns, read by position:
-- 0 the key, 2 the date text, 4 the type, 10 yes/no).
CREATE VIEW 公共假日类型维护 AS
SELECT Holiday_Id AS 假日编号, Holiday_Category AS 假日类型, Holiday_Date_Txt AS 假日年份,
       Holiday_Name AS 假日名称, Holiday_Type AS 假日天数, Important_Flag AS 标准假日,
       Create_Date AS 登记日期, Creator AS 经办人, Modifier AS 删除人, Modify_Date AS 删除时间,
       Enable_Flag AS 删除标记
FROM M_Sys_Holiday;

-- The withdrawal manager's list (given SQL in Frm_Bank_Withdraw_Mgr.LoadData.vb: SELECT Distinct * FROM
-- vIEW계좌통합_계좌정보통합 where 1=1 ...), read by position: 0 the id, 1 the date, 3 the account
-- number, 11 an account id the form turns into its number, 16 the amount, 17 the member name; sorted
-- on CUST_NO; filtered (Frm_Bank_Withdraw_Mgr.FilterAndOpen.vb GetCondition) on the column names.
CREATE VIEW vIEW계좌통합_계좌정보통합 AS
SELECT w.Save_Withdraw_Id AS RecordCode, w.Operate_Date AS WithdrawDate, w.Operate_Type AS Director,
       s.Account_No AS Account_No, b.Bank_Name AS BankCode, b.Card_No AS Card_No, b.Card_Type AS Card_Type,
       s.Save_Type AS Save_Type, w.Use_Type AS FundUses, w.Use_Illuminate AS Use_Illuminate,
       w.Transfer_Account_No AS Transfer_Account_No, w.Convert_Account_Id AS Convert_Account_Id,
       w.Transfer_Account_Name AS Payee, w.Transfer_Bank_Name AS Transfer_Bank_Name, s.Coin_Type AS Coin_Type,
       w.Remark AS Remark, w.Amt AS Amt, f.Member_Name AS Member_Name, w.Creator AS Prepared,
       w.Create_Date AS Create_Date, w.Member_Id AS DeptId, w.Account_Id AS AccountId, w.Save_Withdraw_Id AS CUST_NO
FROM M_Bank_Save_Withdraw w
LEFT JOIN M_Bank_Save_Info s ON s.Account_Id = w.Account_Id
LEFT JOIN M_Sys_Bank b ON b.Card_Id = s.Card_Id
LEFT JOIN M_Sys_Family f ON f.Member_Id = w.Member_Id;

-- The credit card use list (given SQL in Frm_Bank_CreditCardUseInfo.vb: SELECT * From
-- 其他應付款暨應收款 Where 還款對象剩餘月數 Is Not Null Order BY 案件編號): one row per account on a
-- 信用卡 card (the deposit editor stores a repayment day for every deposit);
-- 已還款金額 is what went into the account (存入), 消費金額 what came out (取出).
CREATE VIEW 其他應付款暨應收款 AS
SELECT s.Account_Id AS 案件編號, s.Account_No AS 信用卡號, IFNULL(s.CreditLimitBank, 0.0) AS 信用額度,
       s.Valid_Date AS 開卡日期, s.CreditUseStartDate AS 收付款日期, s.CreditExpireDate AS 到期日期,
       b.Member_Id AS 持卡人, b.Bank_Name AS 發卡銀行, s.Remark AS 備註, s.CreditBillDay AS 帳單日,
       s.CreditRepaymentDay AS 還款對象剩餘月數,
       IFNULL((SELECT SUM(w.Amt) FROM M_Bank_Save_Withdraw w WHERE w.Account_Id = s.Account_Id AND w.Operate_Type = '存入'), 0.0) AS 已還款金額,
       IFNULL((SELECT SUM(w.Amt) FROM M_Bank_Save_Withdraw w WHERE w.Account_Id = s.Account_Id AND w.Operate_Type = '取出'), 0.0) AS 消費金額
FROM M_Bank_Save_Info s
JOIN M_Sys_Bank b ON b.Card_Id = s.Card_Id AND b.Card_Type = '信用卡';

-------------------------------------------------------------------------------------------------
-- Rows the program needs to start and run
-------------------------------------------------------------------------------------------------

-- The first user: admin, password admin (stored as clsEncryptCodeFunc.md5("admin", 32)).
INSERT INTO M_Sys_User (User_Id, User_Account, User_Password, Member_Id, User_Type, User_Group, Remark, Enable_Flag, Creator, Create_Date, Modifier, Modify_Date)
VALUES (1, 'admin', '-606-2008244', '', '', '', '', 1, 'admin', '2024-01-01', 'admin', '2024-01-01');

-- The options row; the defaults of clsSystemSetting.RecoveryDefaultData (blue selection, deep pink
-- input, white tables), the home page as start window, grids as the default view, backups into
-- the program's DB folder.
INSERT INTO M_Sys_Option (Id, Auto_Run, PlayBackgroundSoundOnStartup, Default_Win, Payout_Display_Period, Income_Display_Period, Bank_Display_Period, Data_Default_Display, Sel_Color, Curr_Input_Color, Table_Back_Color, Default_Save_Path, Backup_Period, LastUserMemerized, Save_Set_Date, Creator, Create_Date, Modifier, Modify_Date)
VALUES (1, 0, 1, '家庭账务首页', 3, 3, 3, '表格', 16711680, 9639167, 16777215, '\DB\', 1, 1, '2024-01-01', 'admin', '2024-01-01', 'admin', '2024-01-01');

-- Settings the start reads: the demand-deposit rate, the interest tax rate, the allowed leisure
-- minutes, and the first-start steps already done (the cash card below is in the card table).
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('currentBankSaveLiveRate', '0.0035', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('currBankSaveInterestTaxRate', '0', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('nudComputerLeisureTimeAllowed', '5', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('isAddedCashAccountInCardTable', 'yes', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('isAddedLiveSaveInCashAccount', 'yes', '');

-- The "I know" ticks of the warnings (AppRoutines.BankRateHoliday.vb and .StartupWarnings.vb return without a warning when the row
-- is missing): False, not yet ticked; the warning forms save a date or False here.
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('cbIKnow', 'False', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('cbIKnowHoliday', 'False', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('cbIKnowTodayHoliday', 'False', '');

-- The deposit rates clsSystemSetting.saveBankRateOnSysNo seeds once (its values).
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate01', '0.0135');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate02', '0.0155');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate03', '0.0175');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate04', '0.0225');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate05', '0.0275');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate06', '0.0275');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate07', '0.0135');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate08', '0.0155');
INSERT INTO tbSysSet (SetName, SetValue) VALUES ('BankRate09', '0.0155');

INSERT INTO bank_card_info (id, bank_card_no, bank_name, Card_type, status) VALUES (1, '现金', '现金', '其他', '');

-- The two subject types every subject id starts from (the type is always a first-level row).
INSERT INTO M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Remark, Item_Type_Id, Max_Value, Sort_Height, Warned_Flag, Enable_Flag, Creator, Create_Date, Modifier, Modify_Date)
VALUES ('SR', '收入', '', '', 'SR', 0, 1, 0, 1, 'admin', '2024-01-01', 'admin', '2024-01-01');
INSERT INTO M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Remark, Item_Type_Id, Max_Value, Sort_Height, Warned_Flag, Enable_Flag, Creator, Create_Date, Modifier, Modify_Date)
VALUES ('ZC', '支出', '', '', 'ZC', 0, 2, 0, 1, 'admin', '2024-01-01', 'admin', '2024-01-01');

-- The note tables are there.
INSERT INTO ZD_MotherTerm (Dm) VALUES (1);

-- SQL the code asks for by name.
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('User_Right', 'select User_Account, User_Group from M_Sys_User');
-- The meter list and analysis (clsMeterInfo.getOilTableArray, a condition appended; sorted on
-- meter_id): 12 fields, which the array places in columns 0-7, 9-11 and 14, computing 8 (the days
-- from 6 to 7), 12 (11 - 10, the use) and 13 (9 * 12, the cost).
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('meter_info', 'select * from (select m.Meter_Id as meter_id, m.House_Id, h.House_Name, m.Meter_Type, m.Creator, m.Create_Date, m.Meter_Start_Date, m.Meter_End_Date, m.Meter_UnitPrice, m.Meter_Previous_Record, m.Meter_Current_Record, m.Remark from M_Meter m left join M_Sys_House h on h.House_Id = m.House_Id) as V');
-- A deposit account by position (clsBankSaveInfo.Get_Bank_Account_No_Info appends " where Account_Id='...'"):
-- 0 the account number, 1 the bank, 2 the card holder, 3 the principal, 4 the payment per period,
-- 5 the year rate, 6 the period, 7 the start date, 8 the deposit type (Get_Current_FV takes 5, 7, 6, 3, 4, 8).
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('Bank_Account_No_Info', 'select b.Account_No, c.Bank_Name, f.Member_Name, b.Principal_Amt, b.PMT_Amt, b.Year_Rate, b.Save_Period, b.Valid_Date, b.Save_Type from M_Bank_Save_Info b left join M_Sys_Bank c on c.Card_Id = b.Card_Id left join M_Sys_Family f on f.Member_Id = c.Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('IncomeCount', 'Select 序号 from JYH_Income_View ');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('IncomeSum', 'Select Sum(合计金额) as 合计金额 from JYH_Income_View ');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('IncomeDetail', 'Select 序号,日期,科目编号,项目,科目名称,合计金额,单价,单位,数量,收入来源,家庭成员,自动录入 from JYH_Income_View ');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('PayoutProject', 'select distinct Project from M_Payout where Project <> '''' order by Project');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('PayoutSource', 'select distinct Occur_Source from M_Payout where Occur_Source <> '''' order by Occur_Source');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('IncomeProject', 'select distinct Project from M_Income where Project <> '''' order by Project');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('IncomeSource', 'select distinct Occur_Source from M_Income where Occur_Source <> '''' order by Occur_Source');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('Unit', 'select Unit from M_Payout where Unit <> '''' union select Unit from M_Income where Unit <> '''' order by 1');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FamilyMember', 'select Member_Name from M_Sys_Family where Enable_Flag = 1 order by Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankAccount', 'select Account_No from M_Bank_Save_Info order by Account_No');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('删除', 'select distinct Occur_Source from M_Income where Occur_Source <> '''' order by Occur_Source');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('注销', 'select Member_Name from M_Sys_Family order by Member_Id');

-- The lists of the fixed asset, category and house managers (a condition " where ..." is appended,
-- so none ends in WHERE or ORDER BY; the grids read them by position; the asset list's last
-- columns are the names its filter asks for, removed = scrapped, the others with nothing to hold),
-- the fixed asset analysis
-- (14 fields; its totals by category, user, acquire and scrap way take the condition before
-- " Group By") and the lists of the fixed asset editor (a category as "id-name").
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedCategoryQuery', 'select Category_Id, Category_Name, Salvage_Rate, Use_Period, Remark, Enable_Flag, Creator, Create_Date, Modifier, Modify_Date from M_Sys_Fixed_Category');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsQuery', 'select * from (select A.Fixed_Id as ID, A.Fixed_Acquire_Date, A.Fixed_Name, C.Category_Name, A.Fixed_Type_Model, A.Fixed_Place, A.Fixed_Acquire_Way, A.Fixed_Scrap_Way, F.Member_Name, C.Use_Period, A.Amt, C.Salvage_Rate, A.Fixed_Scrap_Date, A.Category_Id, A.Remark, A.Fixed_Id as NO, A.Fixed_Name as FixedName, A.Fixed_Type_Model as XingHao, A.Fixed_Acquire_Date as BoughtDate, A.Fixed_Id, A.Fixed_Scrap_Date is not null as removed, null as printed, null as DepartmentID, null as InoutTypeID, null as BoughtCode, null as Provider, null as Brand from M_Fixed_Assets A left join M_Sys_Fixed_Category C on A.Category_Id = C.Category_Id left join M_Sys_Family F on A.Member_Id = F.Member_Id) as DataDict_FixedAssets');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsAnalysis', 'select A.Fixed_Id, A.Fixed_Acquire_Date, A.Fixed_Name, C.Category_Name, F.Member_Name, A.Fixed_Type_Model, A.Fixed_Place, A.Remark, A.Fixed_Acquire_Way, C.Use_Period, A.Amt, C.Salvage_Rate, A.Fixed_Scrap_Date, A.Fixed_Scrap_Way from M_Fixed_Assets A left join M_Sys_Fixed_Category C on A.Category_Id = C.Category_Id left join M_Sys_Family F on A.Member_Id = F.Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsGroup1', 'select C.Category_Name, Sum(A.Amt) from M_Fixed_Assets A left join M_Sys_Fixed_Category C on A.Category_Id = C.Category_Id left join M_Sys_Family F on A.Member_Id = F.Member_Id Group By C.Category_Name');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsGroup2', 'select F.Member_Name, Sum(A.Amt) from M_Fixed_Assets A left join M_Sys_Fixed_Category C on A.Category_Id = C.Category_Id left join M_Sys_Family F on A.Member_Id = F.Member_Id Group By F.Member_Name');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsGroup3', 'select A.Fixed_Acquire_Way, Sum(A.Amt) from M_Fixed_Assets A left join M_Sys_Fixed_Category C on A.Category_Id = C.Category_Id left join M_Sys_Family F on A.Member_Id = F.Member_Id Group By A.Fixed_Acquire_Way');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsGroup4', 'select A.Fixed_Scrap_Way, Sum(A.Amt) from M_Fixed_Assets A left join M_Sys_Fixed_Category C on A.Category_Id = C.Category_Id left join M_Sys_Family F on A.Member_Id = F.Member_Id Group By A.Fixed_Scrap_Way');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('HouseQuery', 'select * from (select H.House_Id, H.House_Name, H.Rent_Start_Date, H.Rent_End_Date, H.House_Type, H.House_Address, H.House_Right_No, H.Owner_Id, F.Member_Name, H.Rent_Address, H.Rent_House_Right_No, H.Landlord_Name, H.Landlord_Ic_No, H.Landlord_Address, H.Water_Unit_Fee, H.Electrity_Unit_Fee, H.Gas_Unit_Fee, H.Oil_Unit_Fee, H.Enable_Flag, H.Remark, H.Creator, H.Create_Date, H.Modifier, H.Modify_Date from M_Sys_House H left join M_Sys_Family F on H.Owner_Id = F.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FamilyName', 'select Member_Name from M_Sys_Family order by Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('CategoryName', 'select Category_Id || ''-'' || Category_Name from M_Sys_Fixed_Category order by Category_Id');

-- The card and deposit lists (a condition on the aliases b, c, f is appended; column 0 the id) and
-- the card and live-account lists of the deposit editor and the live transfer ("bank-type-number").
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankCardQuery', 'select b.Card_Id as 编号, b.Valid_Date as 开户日期, b.Card_Type as 卡类型, b.Bank_Name as 开户银行, b.Card_No as 卡号, f.Member_Name as 持卡人, b.Bank_Address as 银行地址, b.Bank_Phone as 银行电话, b.Website as 银行网址, b.Client_Phone as 客服电话, b.Other_Info as 其他信息, b.Remark as 备注, b.Enable_Flag as 可用, b.Creator as 创建人, b.Create_Date as 创建日期, b.Modifier as 修改人, b.Modify_Date as 修改日期 from M_Sys_Bank b left join M_Sys_Family f on f.Member_Id = b.Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveQuery', 'select b.Account_Id as 编号, b.Account_No as 账号, b.Valid_Date as 存入日期, b.Save_Period as 存期, c.Bank_Name as 开户银行, c.Card_No as 卡号, b.Account_Serial as 序号, c.Card_Type as 卡类型, f.Member_Name as 户名, b.Coin_Type as 币种, b.AutoTransferSavePeriod as 转存期, b.Save_Type as 存款类型, b.Principal_Amt as 本金, b.PMT_Amt as 每期存款额, b.Year_Rate as 年利率, b.Is_Auto_Transfer_Save as 自动转存, b.Remark as 备注, b.Enable_Flag as 可用, b.Transfer_Save_Illuminate as 转存说明 from M_Bank_Save_Info b left join M_Sys_Bank c on c.Card_Id = b.Card_Id left join M_Sys_Family f on f.Member_Id = c.Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankCardNoList', 'select Bank_Name || ''-'' || Card_Type || ''-'' || Card_No from M_Sys_Bank where Enable_Flag = 1 order by Card_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankLiveAccountList', 'select c.Bank_Name || ''-'' || b.Save_Type || ''-'' || b.Account_No from M_Bank_Save_Info b left join M_Sys_Bank c on c.Card_Id = b.Card_Id where b.Save_Type = ''活期'' and b.Enable_Flag = 1 order by b.Account_Id');

-- The deposit analysis (Frm_Bank_Save_Analysis.vb Show_Product_Report): 19 fields read by position
-- (Valid_Date, Save_Period in months, Save_Type, Principal_Amt, PMT_Amt, Year_Rate where the interest
-- functions want them), then the group keys of each analysis; the form appends " where ..." on the
-- names of the inner select (GET_FilterSQL).
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysis', 'select Account_Id, Account_No, Valid_Date, Save_Period, Coin_Type, Account_Serial, Card_No, Card_Type, Bank_Name, Is_Auto_Transfer_Save, AutoTransferSavePeriod, Save_Type, Principal_Amt, PMT_Amt, Year_Rate, Remark, Member_Name, Enable_Flag, Card_Id from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysisGroup1', 'select distinct cast(strftime(''%m'', Valid_Date) as integer) from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysisGroup2', 'select distinct Save_Type from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysisGroup3', 'select distinct Card_No from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysisGroup4', 'select distinct Card_Type from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysisGroup5', 'select distinct Bank_Name from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankSaveAnalysisGroup6', 'select distinct Member_Name from (select s.*, b.Card_No, b.Card_Type, b.Bank_Name, f.Member_Name from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = b.Member_Id) as V');

-- The withdrawal analysis (Frm_Bank_Withdraw_Analysis_DATA_VIEW_2018.vb): 18 fields read by position
-- (1 the date, 3 the transfer account, 5/7/8/9/13/17 the group keys, 16 the amount), then the group
-- keys; the form appends " where ..." on SBTime, SBCustomer, Account_No, Remark, Amt
-- (Frm_Bank_Withdraw_Analysis.StatisticAndView.vb Get_Bank_Statistic).
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysis', 'select Save_Withdraw_Id, Operate_Date, Account_No, Transfer_Account_No, Use_Type, Save_Type, Coin_Type, Card_No, Card_Type, Bank_Name, Transfer_Account_Name, Transfer_Bank_Name, Use_Illuminate, Operate_Type, Remark, Convert_Account_Id, Amt, Member_Name from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup1', 'select distinct cast(strftime(''%m'', Operate_Date) as integer) from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup2', 'select distinct Save_Type from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup3', 'select distinct Card_No from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup4', 'select distinct Card_Type from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup5', 'select distinct Bank_Name from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup6', 'select distinct Member_Name from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup7', 'select distinct Transfer_Account_No from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('BankWithdrawAnalysisGroup8', 'select distinct Operate_Type from (select w.*, w.Operate_Date as SBTime, f.Member_Name, f.Member_Name as SBCustomer, s.Account_No, s.Save_Type, s.Coin_Type, b.Card_No, b.Card_Type, b.Bank_Name from M_Bank_Save_Withdraw w left join M_Bank_Save_Info s on s.Account_Id = w.Account_Id left join M_Sys_Bank b on b.Card_Id = s.Card_Id left join M_Sys_Family f on f.Member_Id = w.Member_Id) as V');

-- Lists of the withdrawal manager and editor (FillComboBox by name). An account shows as bank,
-- deposit type and account number, separated by spaces (the editor takes the third part as the
-- number); a member of the manager's filter as "id-name" (its code is the id), after an empty entry (no filter).
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FamilyMemberCode', 'select '''' union all select Member_Id || ''-'' || Member_Name from M_Sys_Family');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('ACCOUNT_NO', 'select b.Bank_Name || '' '' || s.Save_Type || '' '' || s.Account_No from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id order by s.Account_No');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('CASH_ACCOUNT_NO', 'select b.Bank_Name || '' '' || s.Save_Type || '' '' || s.Account_No from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id order by s.Account_No');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('ACTIVE_ACCOUNT', 'select b.Bank_Name || '' '' || s.Save_Type || '' '' || s.Account_No from M_Bank_Save_Info s left join M_Sys_Bank b on b.Card_Id = s.Card_Id where s.Enable_Flag = 1 order by s.Account_No');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('MEMBER_NAME', 'select Member_Name from M_Sys_Family order by Member_Id');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('ACTIVE_MEMBER', 'select Member_Name from M_Sys_Family where Enable_Flag = 1 order by Member_Id');


-- Captions of the withdrawal manager's grid (clsDataGridViewSetting.DataGridViewFormatSetting,
-- module Frm_Bank_Withdraw_Mgr; width 0 keeps the width).
INSERT INTO M_Field_Info (Module_Name, Field_Name, Sino_Name, Col_Width) VALUES
 ('Frm_Bank_Withdraw_Mgr', 'RecordCode', '序号', 0), ('Frm_Bank_Withdraw_Mgr', 'WithdrawDate', '存取日期', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Director', '存取类型', 0), ('Frm_Bank_Withdraw_Mgr', 'Account_No', '账号', 0),
 ('Frm_Bank_Withdraw_Mgr', 'BankCode', '银行', 0), ('Frm_Bank_Withdraw_Mgr', 'Card_No', '卡号', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Card_Type', '卡类型', 0), ('Frm_Bank_Withdraw_Mgr', 'Save_Type', '存款类型', 0),
 ('Frm_Bank_Withdraw_Mgr', 'FundUses', '用途', 0), ('Frm_Bank_Withdraw_Mgr', 'Use_Illuminate', '用途说明', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Transfer_Account_No', '转账账号', 0), ('Frm_Bank_Withdraw_Mgr', 'Convert_Account_Id', '转存账号', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Payee', '转账户名', 0), ('Frm_Bank_Withdraw_Mgr', 'Transfer_Bank_Name', '转账银行', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Coin_Type', '币种', 0), ('Frm_Bank_Withdraw_Mgr', 'Remark', '备注', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Amt', '金额', 0), ('Frm_Bank_Withdraw_Mgr', 'Member_Name', '经办人', 0),
 ('Frm_Bank_Withdraw_Mgr', 'Prepared', '录入人', 0), ('Frm_Bank_Withdraw_Mgr', 'Create_Date', '录入时间', 0),
 ('Frm_Bank_Withdraw_Mgr', 'DeptId', '经办人编号', 0), ('Frm_Bank_Withdraw_Mgr', 'AccountId', '账户编号', 0),
 ('Frm_Bank_Withdraw_Mgr', 'CUST_NO', '编号', 0);

-- The family member list (Frm_Family_Member_Mgr asks for it under this name, with the trailing
-- space; its conditions name the inner select's other names) and the user groups of Frm_User_Edit.
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('Select * From Tbdata ', 'select Member_Id, Member_Name, Member_Relation, Sex_Name, Centifate_No, Birthday_Date, Remark, Enable_Flag, Creator, Create_Date, Modifier, Modify_Date from (select *, Birthday_Date as Birth_DateTime, Centifate_No as Family_No_Of_Member, Member_Relation as Current_Home_Address, Enable_Flag as Member_Flag, Sex_Name as Current_Telephone, Remark as Current_Zip from M_Sys_Family) as Tbdata');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('User_Group', 'select distinct User_Group from M_Sys_User where User_Group <> '''' order by User_Group');

-- The tax items of Frm_Personnel_Tax_Caculate (its list asks for them under the name doctor), as
-- "name|code": Get_Rate takes the part after "|" as the Tax_Code. The brackets are those of the
-- threshold of 3500 the form starts with.
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('doctor', 'select Tax_Name || ''|'' || Tax_Code from M_Tax_Rate group by Tax_Code, Tax_Name order by Tax_Code');
INSERT INTO M_Tax_Rate (Tax_Code, Tax_Name, Low_Limit, High_Limit, Tax_Rate, Quick_Deduct) VALUES
 ('01', '工资、薪金所得', -9999999999, 1500, 0.03, 0), ('01', '工资、薪金所得', 1500, 4500, 0.1, 105),
 ('01', '工资、薪金所得', 4500, 9000, 0.2, 555), ('01', '工资、薪金所得', 9000, 35000, 0.25, 1005),
 ('01', '工资、薪金所得', 35000, 55000, 0.3, 2755), ('01', '工资、薪金所得', 55000, 80000, 0.35, 5505),
 ('01', '工资、薪金所得', 80000, 9999999999, 0.45, 13505),
 ('02', '个体工商户生产、经营所得', -9999999999, 15000, 0.05, 0), ('02', '个体工商户生产、经营所得', 15000, 30000, 0.1, 750),
 ('02', '个体工商户生产、经营所得', 30000, 60000, 0.2, 3750), ('02', '个体工商户生产、经营所得', 60000, 100000, 0.3, 9750),
 ('02', '个体工商户生产、经营所得', 100000, 9999999999, 0.35, 14750),
 ('03', '劳务报酬所得', -9999999999, 20000, 0.2, 0), ('03', '劳务报酬所得', 20000, 50000, 0.3, 2000),
 ('03', '劳务报酬所得', 50000, 9999999999, 0.4, 7000);

-- The plan manager hands this text to clsBankWithdrawInfo.Get_BankSave_Account_No_Disp as a name.
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('SELECT ACCOUNT_NO FROM TRUST_BANK_DEPOSIT_Register WHERE ACCOUNT_NAME = ', 'select Account_No from M_Bank_Save_Info where Account_Id = ');

-- The window setting of the asset managers (ChineseNameP above): eight empty fields.
INSERT INTO ChineseNameP (ChineseName, GLARY) VALUES ('1', 'GLARYGLARYGLARYGLARYGLARYGLARYGLARY');

-- The register details, one row keyed 文本, each value empty in the layout Save_Reg_Info writes ("文本,value,").
INSERT INTO ProductReg_Setting (ProductReg_, m_DeviceID, m_ProductNO, m_AuthorizationNo, m_Register) VALUES ('文本', '文本,,', '文本,,', '文本,,', '文本,,');

-- The feedback mail goes to the SMTP sink on this machine (python3 -m smtpd -n -c DebuggingServer 127.0.0.1:2525).
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('SMTPMailServer', '127.0.0.1', '');
INSERT INTO M_Sys_Info (Field_Name, Filed_Value, Remark) VALUES ('SMTPServerPort', '2525', '');

-- The rights tree of Frm_User_Right_Setting: a window (item_id = its form name, as Frm_Main asks
-- User_Operation_Allowed(form.Name)) has no item_group; a command (form.control) has its window's id.
INSERT INTO sys_items (item_id, item_name, item_group, item_parent_id) VALUES
 ('Frm_Main_Home_Page', '家庭账务首页', NULL, NULL),
 ('Frm_Payout_Mgr', '支出管理', NULL, NULL),
 ('Frm_Income_Mgr', '收入管理', NULL, NULL),
 ('Frm_Subject', '收支科目', NULL, NULL),
 ('Frm_Bank_Card_Mgr', '银行卡管理', NULL, NULL),
 ('Frm_Bank_Save_Mgr', '银行存款管理', NULL, NULL),
 ('Frm_Bank_Withdraw_Mgr', '银行存取管理', NULL, NULL),
 ('Frm_Bank_Save_Interest_Calc', '存款利息计算', NULL, NULL),
 ('Frm_Bank_Save_Analysis', '存款分析', NULL, NULL),
 ('Frm_Bank_Withdraw_Analysis', '取款分析', NULL, NULL),
 ('Frm_Bank_Debt_Analysis', '贷款计算', NULL, NULL),
 ('Frm_Bank_CreditCardUseInfo', '信用卡使用信息', NULL, NULL),
 ('Frm_Payout_Analysis', '支出分析', NULL, NULL),
 ('Frm_Income_Analysis', '收入分析', NULL, NULL),
 ('Frm_I_P_Balance_Analysis', '收支平衡分析', NULL, NULL),
 ('Frm_PI_Year_Stat', '年收支统计', NULL, NULL),
 ('Frm_PI_Day_Stat', '日收支统计', NULL, NULL),
 ('Frm_PI_Compare_Stat', '收支比较', NULL, NULL),
 ('Frm_Payout_Period_Compare_Stat', '支出期间比较', NULL, NULL),
 ('Frm_Payout_Subject_Stat', '支出科目统计', NULL, NULL),
 ('Frm_Payout_UseType_Stat', '支出用途统计', NULL, NULL),
 ('Frm_Income_Period_Compare_Stat', '收入期间比较', NULL, NULL),
 ('Frm_Income_Subject_Stat', '收入科目统计', NULL, NULL),
 ('Frm_Finance_Budget_Mgr', '预算管理', NULL, NULL),
 ('Frm_Finance_Budget_Analysis', '预算执行情况分析', NULL, NULL),
 ('Frm_ShouZhiPlan_Mgr', '收支计划', NULL, NULL),
 ('Frm_ShouZhiPlan_Add', '添加收支计划', NULL, NULL),
 ('Frm_Finance_Forecast', '财务预测', NULL, NULL),
 ('Frm_Finance_State_Analysis', '财务状况', NULL, NULL),
 ('Frm_FixedAssets_Mgr', '固定资产管理', NULL, NULL),
 ('Frm_FixedAsset_Category_Mgr', '固定资产分类管理', NULL, NULL),
 ('Frm_FixedAssets_Analysis', '固定资产台账分析', NULL, NULL),
 ('Frm_House_Mgr', '房屋管理', NULL, NULL),
 ('Frm_Buy_Or_Rent_House', '买房还是租房', NULL, NULL),
 ('Frm_Meter_Record_Mgr', '抄表数据管理', NULL, NULL),
 ('Frm_Meter_Record_Analysis', '水电气油分析', NULL, NULL),
 ('Frm_Holiday_Setting_Mgr', '节假日设置', NULL, NULL),
 ('Frm_Holiday_View', '节假日查询', NULL, NULL),
 ('Frm_Calendar_Convert', '历法转换', NULL, NULL),
 ('Frm_Calendar_Diary', '工作日记', NULL, NULL),
 ('Frm_DiaryInfo', '详细记事信息', NULL, NULL),
 ('Frm_NoteAffairInfo', '我的记事本', NULL, NULL),
 ('Frm_Affairs_Remind_Mgr', '事务提醒管理', NULL, NULL),
 ('Frm_Affairs_Remind_Add', '添加事务提醒', NULL, NULL),
 ('Frm_RMB_Convert_To_Upper', '人民币大小写', NULL, NULL),
 ('Frm_Personnel_Tax_Caculate', '个人所得税计算', NULL, NULL),
 ('Frm_CertificateNo_Query', '证件号码查询', NULL, NULL),
 ('Frm_User_Mgr', '用户管理', NULL, NULL),
 ('Frm_User_Right_Setting', '用户权限设置', NULL, NULL),
 ('Frm_Family_Member_Mgr', '家庭成员设置', NULL, NULL),
 ('Frm_Backup', '数据备份', NULL, NULL),
 ('Frm_System_Option', '系统设置', NULL, NULL),
 ('Frm_SystemLog_Mgr', '操作日志', NULL, NULL),
 ('Frm_Lock_System', '解锁其他用户锁定的系统', NULL, NULL);
INSERT INTO sys_items (item_id, item_name, item_group, item_parent_id) VALUES
 ('Frm_User_Mgr.DataToolAdd_Add', '增加用户', 'Frm_User_Mgr', NULL),
 ('Frm_User_Mgr.DataToolMidify', '修改用户', 'Frm_User_Mgr', NULL),
 ('Frm_User_Mgr.DataToolDelete', '删除用户', 'Frm_User_Mgr', NULL),
 ('Frm_User_Mgr.DataToolOutData', '导出', 'Frm_User_Mgr', NULL),
 ('Frm_Family_Member_Mgr.DataToolAdd_Add', '增加家庭成员', 'Frm_Family_Member_Mgr', NULL),
 ('Frm_Family_Member_Mgr.DataToolMidify', '修改家庭成员', 'Frm_Family_Member_Mgr', NULL),
 ('Frm_Family_Member_Mgr.DataToolDelete', '删除家庭成员', 'Frm_Family_Member_Mgr', NULL),
 ('Frm_Family_Member_Mgr.DataToolOutData', '导出', 'Frm_Family_Member_Mgr', NULL);

-- (h3) The given SQL of clsBankCard (Get_New_Id, Get_Bank_Card_No/_Id/_Info/_No_Info, addCashAccountInCardTable) and of
-- clsIncomeInfo.Get_New_Id ("SELECT * FROM Income", Fields(0) + 1) read these names: views over the tables the card and
-- income editors save to. bank_card_info keeps the cash row that addCashAccountInCardTable looks for (its id left NULL so
-- that Max(id) sees only the cards); Income lists the highest income number first.
DROP TABLE bank_card_info;
CREATE VIEW bank_card_info AS
SELECT Card_Id AS id, Card_No AS bank_card_no, Bank_Name AS bank_name, Card_Type AS Card_type, '' AS status FROM M_Sys_Bank
UNION ALL SELECT NULL, '现金', '现金', '其他', '';
DROP TABLE Income;
CREATE VIEW Income AS
SELECT CAST(substr(Income_Id, 3) AS INTEGER) AS Id, Income_Date AS InDate, Item_Id, Amt, Amount, Remark, Project AS ColumnName,
       Is_Auto AS Period, Creator, Create_Date, Modifier, Modify_Date
FROM M_Income ORDER BY 1 DESC;
