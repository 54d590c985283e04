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

-- Family members.
CREATE TABLE M_Sys_Family (
    Member_Id TEXT(50),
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

-- Houses (owned and rented).
CREATE TABLE M_Sys_House (
    House_Id TEXT(50),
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

-- Settings by name (Field_Name|Filed_Value|Remark).
CREATE TABLE M_Sys_Info (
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

-- clsBudgetInfo.
CREATE TABLE Table_BudgetInfo (
    AutoId INTEGER,
    ID TEXT(50),
    Field_Name TEXT(100) COLLATE NOCASE,
    item_id TEXT(50),
    parent_id TEXT(50),
    budget_amt DOUBLE,
    amt DOUBLE,
    period TEXT(20),
    start_d DATETIME,
    start_dt DATETIME,
    end_dt DATETIME,
    is_warning_flag TEXT(10),
    Curr_Sub_Budget_End_Date DATETIME
);

CREATE TABLE Table_cat (
    cat TEXT(50),
    start_dt DATETIME
);

CREATE TABLE main_cmn_16 (
    item_id TEXT(50),
    end_d DATETIME
);

CREATE TABLE L01 (
    P01 TEXT(50),
    P02 TEXT(255)
);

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

-- clsFamilyMember, and the tables it checks before a member is deleted.
CREATE TABLE Family_Member (
    Member_Id INTEGER,
    Member_Name TEXT(50) COLLATE NOCASE,
    IsEnabled BOOLEAN DEFAULT 1
);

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

-- clsHouseInfo.
CREATE TABLE CRIM_HOUSE (
    id INTEGER,
    type INTEGER,
    name TEXT(100) COLLATE NOCASE
);

-- clsMeterInfo.
CREATE TABLE meter_info (
    meter_id INTEGER,
    house_no TEXT(50),
    meter_type TEXT(20),
    meter_no TEXT(50),
    is_viewed BOOLEAN DEFAULT 1,
    remark TEXT(255)
);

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

-- clsShouZhiPlanInfo: the plans, the ids it numbers plans by, and the income, payout and bank
-- records executePlan writes (BankWithdraw through Save_Data_No_Msg, whose insert reads the table by
-- Create_Date).
CREATE TABLE SCH_ID (
    Max_Id INTEGER,
    ID_TYPE_NAME TEXT(50)
);

CREATE TABLE ShouZhiPlan (
    PlanId TEXT(50),
    StartDate DATETIME,
    EndDate DATETIME,
    Remark TEXT(255),
    Cycle TEXT(20),
    Subject TEXT(100),
    Item TEXT(100),
    Amount DOUBLE,
    Quantity DOUBLE,
    Payer TEXT(100),
    Payee TEXT(100),
    Purpose TEXT(255),
    BankAccountNo TEXT(50),
    FinanceTitle TEXT(100) COLLATE NOCASE
);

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

-------------------------------------------------------------------------------------------------
-- Views the payout and income managers list (given SQL in Frm_Payout_Mgr.2.vb; M_Sql_Table rows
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

-- Plan numbering starts at 0 (clsShouZhiPlanInfo.Get_New_Id adds 1).
INSERT INTO SCH_ID (Max_Id, ID_TYPE_NAME) VALUES (0, 'SHOUZHIPLAN');

-- SQL the code asks for by name.
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('FixedAssetsQuery', 'select Fixed_Id as ID, * from M_Fixed_Assets');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('User_Right', 'select User_Account, User_Group from M_Sys_User');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('meter_info', 'select * from meter_info');
INSERT INTO M_Sql_Table (Sql_Name, Sql_Str) VALUES ('Bank_Account_No_Info', 'select Account_Id, Account_Serial, Account_No, Card_Id, Coin_Type, Save_Type, Principal_Amt, PMT_Amt, Year_Rate from M_Bank_Save_Info');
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
