Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents InstrumentMenuItemA As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemB As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorA As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemC As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemD As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemE As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorB As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemF As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemG As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorC As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemH As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemI As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorD As System.Windows.Forms.ToolStripSeparator
    Private WithEvents InstrumentMenuItemJ As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemK As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemL As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentMenuItemM As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents InstrumentSeparatorE As System.Windows.Forms.ToolStripSeparator

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.JALTAZO_Menu = New System.Windows.Forms.MenuStrip()
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuLockSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuModifyPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDataBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPrintView = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPageSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrintDo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSaveBitmap = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFinanceManage = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHomePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuIncome = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep22 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBankSaving = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWithdraw = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBankCreditCardUseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep23 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuWaterOil = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFixedAsset = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDataChartAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBudgetAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep31 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPayoutAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuIncomeAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBalanceAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep32 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBankSavingAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWithdrawAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep33 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuWaterOilAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFixedAssetAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep34 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFinanceStateAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStatisticReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuYearPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDayPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPICompare = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPayoutCompareInPeriod = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPayoutSubjectStat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPayoutUseTypeStat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuIncomeCompareInPeriod = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuIncomeSubjectStat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPlanManage = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBudget = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuShouZhiPlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAffairsRemind = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAlarm = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCalendarDiary = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMyNoteBook = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuParameterSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFamilyMemberSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSubjectSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep41 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBankCardSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep42 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHouseSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFixedCategorySetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHolidaySetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSystemSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUserMgr = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUserRightMgr = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep51 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSystemOperateLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSystemOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnalysisTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHolidayView = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCalendarConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDebtCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSaveInterestCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHouseBuyCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRMBUpperLower = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPersonTaxCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCertificateNoQuery = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSpeechClockOnTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep72 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuOpenExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenPPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenNotepad = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep73 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenCharTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenKeyboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep74 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuOperateSystemInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWindowVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuScreenAlbum = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenFullScreenPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuOpenScreenAllRose = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenScreenPhotoBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuKeepOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHideNotifyIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDisplaySuspend = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHideSuspendInQuanP = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep81 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCloseWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCloseAllWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep82 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuMinimizeAllWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMaxmizeAllWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRestoreAllWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep83 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCascade = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPlayBS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPauseBS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStopBS = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep91 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuWelcome = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuJALTAZOHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContactUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuUpgrade = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep92 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuResgister = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAboutUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.JALTAZO_Tool = New System.Windows.Forms.ToolStrip()
        Me.ToolHomePage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolFinanceInput = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolPayoutInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolIncomeInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSP_11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolSaveInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolWithdrawInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSP_12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolWaterOilInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolFixedAssetInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolAutoAlarm = New System.Windows.Forms.ToolStripButton()
        Me.ToolFinanceAnalysis = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolBudgetAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSP_21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolPayoutAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBalanceAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSP_22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolSaveAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolFixedAssetAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolFinanceStateAnalysis = New System.Windows.Forms.ToolStripButton()
        Me.ToolFinanceSubjectSetting = New System.Windows.Forms.ToolStripButton()
        Me.ToolMemberSetting = New System.Windows.Forms.ToolStripButton()
        Me.ToolSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolRMBUpperLower = New System.Windows.Forms.ToolStripButton()
        Me.ToolCaculator = New System.Windows.Forms.ToolStripButton()
        Me.ToolSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolDataBackup = New System.Windows.Forms.ToolStripButton()
        Me.ToolJALTAZOHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolLockSystem = New System.Windows.Forms.ToolStripButton()
        Me.ToolExitSystem = New System.Windows.Forms.ToolStripButton()
        Me.JALTAZO_Status = New System.Windows.Forms.StatusStrip()
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcessBarMain = New System.Windows.Forms.ToolStripProgressBar()
        Me.cmMainMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDisplayMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLogOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmCalendarConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTimeSpeech = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmMusicPlay = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMusicPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMusicStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOtherTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmCalcOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOSKOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmNotepadOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOpenExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenPPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmOperationInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWindowsVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWindowsControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAllWindowsMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenResources = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmShutScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLockScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmLogoff = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuspend = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmXiuMian = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmYanShiShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRestartComputer = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmRestartComputerForced = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmEnforceShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmSuspendOperate = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmSuspendDisplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmHideSuspendInQuanP = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMouseChuanTou = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmScreenAlbum = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenScreenPhotoShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenScreenAllRose = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmOpenScreenPhotoBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmJALTAZOHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmUpgrade = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmContactUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmResgister = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAboutUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.JALTAZO_Notify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.JALTAZO_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.myPrintDoc = New System.Drawing.Printing.PrintDocument()
        Me.myPrintDlg = New System.Windows.Forms.PrintDialog()
        Me.myPrintPreDlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.myPageSetupDlg = New System.Windows.Forms.PageSetupDialog()
        Me.myImgSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.BackgroundSound = New AxWMPLib.AxWindowsMediaPlayer()
        Me.JALTAZO_Menu.SuspendLayout()
        Me.JALTAZO_Tool.SuspendLayout()
        Me.JALTAZO_Status.SuspendLayout()
        Me.cmMainMenu.SuspendLayout()
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JALTAZO_Menu
        '
        Me.JALTAZO_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuFinanceManage, Me.MenuDataChartAnalysis, Me.MenuStatisticReport, Me.MenuPlanManage, Me.MenuParameterSetting, Me.MenuSystemSetting, Me.MenuAnalysisTool, Me.MenuWindows, Me.MenuHelp})
        Me.JALTAZO_Menu.Location = New System.Drawing.Point(0, 0)
        Me.JALTAZO_Menu.MdiWindowListItem = Me.MenuWindows
        Me.JALTAZO_Menu.Name = "JALTAZO_Menu"
        Me.JALTAZO_Menu.Size = New System.Drawing.Size(1016, 25)
        Me.JALTAZO_Menu.TabIndex = 0
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLogin, Me.Sep11, Me.MenuLockSystem, Me.MenuModifyPassword, Me.MenuDataBackup, Me.ToolStripSeparator19, Me.MenuPrintView, Me.MenuPageSet, Me.MenuPrintDo, Me.ToolStripSeparator20, Me.menuSaveBitmap, Me.Sep12, Me.MenuExit})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Text = "文件(&F)"
        '
        'MenuLogin
        '
        Me.MenuLogin.Name = "MenuLogin"
        Me.MenuLogin.Text = "重新登录"
        '
        'Sep11
        '
        Me.Sep11.Name = "Sep11"
        '
        'MenuLockSystem
        '
        Me.MenuLockSystem.Name = "MenuLockSystem"
        Me.MenuLockSystem.Text = "锁定系统"
        '
        'MenuModifyPassword
        '
        Me.MenuModifyPassword.Name = "MenuModifyPassword"
        Me.MenuModifyPassword.Text = "修改密码"
        '
        'MenuDataBackup
        '
        Me.MenuDataBackup.Name = "MenuDataBackup"
        Me.MenuDataBackup.Text = "数据备份"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'MenuPrintView
        '
        Me.MenuPrintView.Name = "MenuPrintView"
        Me.MenuPrintView.Text = "打印预览"
        '
        'MenuPageSet
        '
        Me.MenuPageSet.Name = "MenuPageSet"
        Me.MenuPageSet.Text = "页面设置"
        '
        'MenuPrintDo
        '
        Me.MenuPrintDo.Name = "MenuPrintDo"
        Me.MenuPrintDo.Text = "打印"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'menuSaveBitmap
        '
        Me.menuSaveBitmap.Name = "menuSaveBitmap"
        Me.menuSaveBitmap.Text = "保存窗口图片"
        '
        'Sep12
        '
        Me.Sep12.Name = "Sep12"
        '
        'MenuExit
        '
        Me.MenuExit.Name = "MenuExit"
        Me.MenuExit.Text = "退出系统"
        '
        'MenuFinanceManage
        '
        Me.MenuFinanceManage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHomePage, Me.Sep21, Me.MenuPayout, Me.MenuIncome, Me.Sep22, Me.MenuBankSaving, Me.MenuWithdraw, Me.MenuBankCreditCardUseInfo, Me.Sep23, Me.MenuWaterOil, Me.MenuFixedAsset})
        Me.MenuFinanceManage.Name = "MenuFinanceManage"
        Me.MenuFinanceManage.Text = "财务管理(&C)"
        '
        'MenuHomePage
        '
        Me.MenuHomePage.Name = "MenuHomePage"
        Me.MenuHomePage.Text = "家庭账务首页"
        '
        'Sep21
        '
        Me.Sep21.Name = "Sep21"
        '
        'MenuPayout
        '
        Me.MenuPayout.Name = "MenuPayout"
        Me.MenuPayout.Text = "支出管理"
        '
        'MenuIncome
        '
        Me.MenuIncome.Name = "MenuIncome"
        Me.MenuIncome.Text = "收入管理"
        '
        'Sep22
        '
        Me.Sep22.Name = "Sep22"
        '
        'MenuBankSaving
        '
        Me.MenuBankSaving.Name = "MenuBankSaving"
        Me.MenuBankSaving.Text = "银行存款"
        '
        'MenuWithdraw
        '
        Me.MenuWithdraw.Name = "MenuWithdraw"
        Me.MenuWithdraw.Text = "银行取款"
        '
        'MenuBankCreditCardUseInfo
        '
        Me.MenuBankCreditCardUseInfo.Name = "MenuBankCreditCardUseInfo"
        Me.MenuBankCreditCardUseInfo.Text = "信用卡使用信息"
        '
        'Sep23
        '
        Me.Sep23.Name = "Sep23"
        '
        'MenuWaterOil
        '
        Me.MenuWaterOil.Name = "MenuWaterOil"
        Me.MenuWaterOil.Text = "水电气油"
        '
        'MenuFixedAsset
        '
        Me.MenuFixedAsset.Name = "MenuFixedAsset"
        Me.MenuFixedAsset.Text = "固定资产"
        '
        'MenuDataChartAnalysis
        '
        Me.MenuDataChartAnalysis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBudgetAnalysis, Me.Sep31, Me.MenuPayoutAnalysis, Me.MenuIncomeAnalysis, Me.MenuBalanceAnalysis, Me.Sep32, Me.MenuBankSavingAnalysis, Me.MenuWithdrawAnalysis, Me.Sep33, Me.MenuWaterOilAnalysis, Me.MenuFixedAssetAnalysis, Me.Sep34, Me.MenuFinanceStateAnalysis})
        Me.MenuDataChartAnalysis.Name = "MenuDataChartAnalysis"
        Me.MenuDataChartAnalysis.Text = "数据图表分析(&A)"
        '
        'MenuBudgetAnalysis
        '
        Me.MenuBudgetAnalysis.Name = "MenuBudgetAnalysis"
        Me.MenuBudgetAnalysis.Text = "预算分析"
        '
        'Sep31
        '
        Me.Sep31.Name = "Sep31"
        '
        'MenuPayoutAnalysis
        '
        Me.MenuPayoutAnalysis.Name = "MenuPayoutAnalysis"
        Me.MenuPayoutAnalysis.Text = "支出分析"
        '
        'MenuIncomeAnalysis
        '
        Me.MenuIncomeAnalysis.Name = "MenuIncomeAnalysis"
        Me.MenuIncomeAnalysis.Text = "收入分析"
        '
        'MenuBalanceAnalysis
        '
        Me.MenuBalanceAnalysis.Name = "MenuBalanceAnalysis"
        Me.MenuBalanceAnalysis.Text = "收支平衡分析"
        '
        'Sep32
        '
        Me.Sep32.Name = "Sep32"
        '
        'MenuBankSavingAnalysis
        '
        Me.MenuBankSavingAnalysis.Name = "MenuBankSavingAnalysis"
        Me.MenuBankSavingAnalysis.Text = "存款分析"
        '
        'MenuWithdrawAnalysis
        '
        Me.MenuWithdrawAnalysis.Name = "MenuWithdrawAnalysis"
        Me.MenuWithdrawAnalysis.Text = "取款分析"
        '
        'Sep33
        '
        Me.Sep33.Name = "Sep33"
        '
        'MenuWaterOilAnalysis
        '
        Me.MenuWaterOilAnalysis.Name = "MenuWaterOilAnalysis"
        Me.MenuWaterOilAnalysis.Text = "水电气油分析"
        '
        'MenuFixedAssetAnalysis
        '
        Me.MenuFixedAssetAnalysis.Name = "MenuFixedAssetAnalysis"
        Me.MenuFixedAssetAnalysis.Text = "固定资产分析"
        '
        'Sep34
        '
        Me.Sep34.Name = "Sep34"
        '
        'MenuFinanceStateAnalysis
        '
        Me.MenuFinanceStateAnalysis.Name = "MenuFinanceStateAnalysis"
        Me.MenuFinanceStateAnalysis.Text = "财务状况分析"
        '
        'MenuStatisticReport
        '
        Me.MenuStatisticReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuYearPI, Me.MenuDayPI, Me.MenuPICompare, Me.ToolStripSeparator1, Me.MenuPayoutCompareInPeriod, Me.MenuPayoutSubjectStat, Me.MenuPayoutUseTypeStat, Me.ToolStripSeparator2, Me.MenuIncomeCompareInPeriod, Me.MenuIncomeSubjectStat})
        Me.MenuStatisticReport.Name = "MenuStatisticReport"
        Me.MenuStatisticReport.Text = "统计报表(&R)"
        '
        'MenuYearPI
        '
        Me.MenuYearPI.Name = "MenuYearPI"
        Me.MenuYearPI.Text = "年收支统计"
        '
        'MenuDayPI
        '
        Me.MenuDayPI.Name = "MenuDayPI"
        Me.MenuDayPI.Text = "日收支统计"
        '
        'MenuPICompare
        '
        Me.MenuPICompare.Name = "MenuPICompare"
        Me.MenuPICompare.Text = "收支比较"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'MenuPayoutCompareInPeriod
        '
        Me.MenuPayoutCompareInPeriod.Name = "MenuPayoutCompareInPeriod"
        Me.MenuPayoutCompareInPeriod.Text = "支出期间比较"
        '
        'MenuPayoutSubjectStat
        '
        Me.MenuPayoutSubjectStat.Name = "MenuPayoutSubjectStat"
        Me.MenuPayoutSubjectStat.Text = "支出科目统计"
        '
        'MenuPayoutUseTypeStat
        '
        Me.MenuPayoutUseTypeStat.Name = "MenuPayoutUseTypeStat"
        Me.MenuPayoutUseTypeStat.Text = "支出用途统计"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'MenuIncomeCompareInPeriod
        '
        Me.MenuIncomeCompareInPeriod.Name = "MenuIncomeCompareInPeriod"
        Me.MenuIncomeCompareInPeriod.Text = "收入期间比较"
        '
        'MenuIncomeSubjectStat
        '
        Me.MenuIncomeSubjectStat.Name = "MenuIncomeSubjectStat"
        Me.MenuIncomeSubjectStat.Text = "收入科目统计"
        '
        'MenuPlanManage
        '
        Me.MenuPlanManage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBudget, Me.MenuShouZhiPlan, Me.ToolStripSeparator3, Me.MenuAffairsRemind, Me.MenuAlarm, Me.MenuCalendarDiary, Me.MenuMyNoteBook})
        Me.MenuPlanManage.Name = "MenuPlanManage"
        Me.MenuPlanManage.Text = "计划管理(&P)"
        '
        'MenuBudget
        '
        Me.MenuBudget.Name = "MenuBudget"
        Me.MenuBudget.Text = "预算管理"
        '
        'MenuShouZhiPlan
        '
        Me.MenuShouZhiPlan.Name = "MenuShouZhiPlan"
        Me.MenuShouZhiPlan.Text = "收支计划"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'MenuAffairsRemind
        '
        Me.MenuAffairsRemind.Name = "MenuAffairsRemind"
        Me.MenuAffairsRemind.Text = "事务提醒"
        '
        'MenuAlarm
        '
        Me.MenuAlarm.Name = "MenuAlarm"
        Me.MenuAlarm.Text = "自动提醒"
        '
        'MenuCalendarDiary
        '
        Me.MenuCalendarDiary.Name = "MenuCalendarDiary"
        Me.MenuCalendarDiary.Text = "日历日记"
        '
        'MenuMyNoteBook
        '
        Me.MenuMyNoteBook.Name = "MenuMyNoteBook"
        Me.MenuMyNoteBook.Text = "我的记事本"
        '
        'MenuParameterSetting
        '
        Me.MenuParameterSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFamilyMemberSetting, Me.MenuSubjectSetting, Me.Sep41, Me.MenuBankCardSetting, Me.Sep42, Me.MenuHouseSetting, Me.MenuFixedCategorySetting, Me.MenuHolidaySetting})
        Me.MenuParameterSetting.Name = "MenuParameterSetting"
        Me.MenuParameterSetting.Text = "参数设置(&M)"
        '
        'MenuFamilyMemberSetting
        '
        Me.MenuFamilyMemberSetting.Name = "MenuFamilyMemberSetting"
        Me.MenuFamilyMemberSetting.Text = "家庭成员"
        '
        'MenuSubjectSetting
        '
        Me.MenuSubjectSetting.Name = "MenuSubjectSetting"
        Me.MenuSubjectSetting.Text = "收支科目"
        '
        'Sep41
        '
        Me.Sep41.Name = "Sep41"
        '
        'MenuBankCardSetting
        '
        Me.MenuBankCardSetting.Name = "MenuBankCardSetting"
        Me.MenuBankCardSetting.Text = "银行卡"
        '
        'Sep42
        '
        Me.Sep42.Name = "Sep42"
        '
        'MenuHouseSetting
        '
        Me.MenuHouseSetting.Name = "MenuHouseSetting"
        Me.MenuHouseSetting.Text = "房屋"
        '
        'MenuFixedCategorySetting
        '
        Me.MenuFixedCategorySetting.Name = "MenuFixedCategorySetting"
        Me.MenuFixedCategorySetting.Text = "固定资产类别"
        '
        'MenuHolidaySetting
        '
        Me.MenuHolidaySetting.Name = "MenuHolidaySetting"
        Me.MenuHolidaySetting.Text = "节假日设置"
        '
        'MenuSystemSetting
        '
        Me.MenuSystemSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuUserMgr, Me.MenuUserRightMgr, Me.Sep51, Me.MenuSystemOperateLog, Me.MenuSystemOption})
        Me.MenuSystemSetting.Name = "MenuSystemSetting"
        Me.MenuSystemSetting.Text = "系统设置(&X)"
        '
        'MenuUserMgr
        '
        Me.MenuUserMgr.Name = "MenuUserMgr"
        Me.MenuUserMgr.Text = "用户管理"
        '
        'MenuUserRightMgr
        '
        Me.MenuUserRightMgr.Name = "MenuUserRightMgr"
        Me.MenuUserRightMgr.Text = "用户权限"
        '
        'Sep51
        '
        Me.Sep51.Name = "Sep51"
        '
        'MenuSystemOperateLog
        '
        Me.MenuSystemOperateLog.Name = "MenuSystemOperateLog"
        Me.MenuSystemOperateLog.Text = "系统操作日志"
        '
        'MenuSystemOption
        '
        Me.MenuSystemOption.Name = "MenuSystemOption"
        Me.MenuSystemOption.Text = "系统选项"
        '
        'MenuAnalysisTool
        '
        Me.MenuAnalysisTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHolidayView, Me.MenuCalendarConvert, Me.MenuDebtCalc, Me.MenuSaveInterestCalc, Me.MenuHouseBuyCalc, Me.MenuRMBUpperLower, Me.MenuPersonTaxCalc, Me.MenuCertificateNoQuery, Me.MenuSpeechClockOnTime, Me.Sep72, Me.MenuOpenExcel, Me.MenuOpenWord, Me.MenuOpenPPT, Me.MenuOpenNotepad, Me.Sep73, Me.MenuCalculator, Me.MenuOpenCharTable, Me.MenuOpenKeyboard, Me.Sep74, Me.MenuOperateSystemInfo, Me.MenuWindowVersion, Me.ToolStripSeparator21, Me.MenuScreenAlbum, Me.MenuOpenFullScreenPhoto, Me.ToolStripSeparator22, Me.MenuOpenScreenAllRose, Me.MenuOpenScreenPhotoBoard})
        Me.MenuAnalysisTool.Name = "MenuAnalysisTool"
        Me.MenuAnalysisTool.Text = "分析工具(&T)"
        '
        'MenuHolidayView
        '
        Me.MenuHolidayView.Name = "MenuHolidayView"
        Me.MenuHolidayView.Text = "节假日查看"
        '
        'MenuCalendarConvert
        '
        Me.MenuCalendarConvert.Name = "MenuCalendarConvert"
        Me.MenuCalendarConvert.Text = "日期转换"
        '
        'MenuDebtCalc
        '
        Me.MenuDebtCalc.Name = "MenuDebtCalc"
        Me.MenuDebtCalc.Text = "贷款计算"
        '
        'MenuSaveInterestCalc
        '
        Me.MenuSaveInterestCalc.Name = "MenuSaveInterestCalc"
        Me.MenuSaveInterestCalc.Text = "存款利息计算"
        '
        'MenuHouseBuyCalc
        '
        Me.MenuHouseBuyCalc.Name = "MenuHouseBuyCalc"
        Me.MenuHouseBuyCalc.Text = "买房还是租房"
        '
        'MenuRMBUpperLower
        '
        Me.MenuRMBUpperLower.Name = "MenuRMBUpperLower"
        Me.MenuRMBUpperLower.Text = "人民币大小写转换"
        '
        'MenuPersonTaxCalc
        '
        Me.MenuPersonTaxCalc.Name = "MenuPersonTaxCalc"
        Me.MenuPersonTaxCalc.Text = "个人所得税计算"
        '
        'MenuCertificateNoQuery
        '
        Me.MenuCertificateNoQuery.Name = "MenuCertificateNoQuery"
        Me.MenuCertificateNoQuery.Text = "证书编号查询"
        '
        'MenuSpeechClockOnTime
        '
        Me.MenuSpeechClockOnTime.Name = "MenuSpeechClockOnTime"
        Me.MenuSpeechClockOnTime.Text = "语音报时"
        '
        'Sep72
        '
        Me.Sep72.Name = "Sep72"
        '
        'MenuOpenExcel
        '
        Me.MenuOpenExcel.Name = "MenuOpenExcel"
        Me.MenuOpenExcel.Text = "Excel"
        '
        'MenuOpenWord
        '
        Me.MenuOpenWord.Name = "MenuOpenWord"
        Me.MenuOpenWord.Text = "Word"
        '
        'MenuOpenPPT
        '
        Me.MenuOpenPPT.Name = "MenuOpenPPT"
        Me.MenuOpenPPT.Text = "PowerPoint"
        '
        'MenuOpenNotepad
        '
        Me.MenuOpenNotepad.Name = "MenuOpenNotepad"
        Me.MenuOpenNotepad.Text = "记事本"
        '
        'Sep73
        '
        Me.Sep73.Name = "Sep73"
        '
        'MenuCalculator
        '
        Me.MenuCalculator.Name = "MenuCalculator"
        Me.MenuCalculator.Text = "计算器"
        '
        'MenuOpenCharTable
        '
        Me.MenuOpenCharTable.Name = "MenuOpenCharTable"
        Me.MenuOpenCharTable.Text = "字符映射表"
        '
        'MenuOpenKeyboard
        '
        Me.MenuOpenKeyboard.Name = "MenuOpenKeyboard"
        Me.MenuOpenKeyboard.Text = "屏幕键盘"
        '
        'Sep74
        '
        Me.Sep74.Name = "Sep74"
        '
        'MenuOperateSystemInfo
        '
        Me.MenuOperateSystemInfo.Name = "MenuOperateSystemInfo"
        Me.MenuOperateSystemInfo.Text = "系统信息"
        '
        'MenuWindowVersion
        '
        Me.MenuWindowVersion.Name = "MenuWindowVersion"
        Me.MenuWindowVersion.Text = "Windows版本"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        '
        'MenuScreenAlbum
        '
        Me.MenuScreenAlbum.Name = "MenuScreenAlbum"
        Me.MenuScreenAlbum.Text = "相册管理"
        '
        'MenuOpenFullScreenPhoto
        '
        Me.MenuOpenFullScreenPhoto.Name = "MenuOpenFullScreenPhoto"
        Me.MenuOpenFullScreenPhoto.Text = "全屏照片"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        '
        'MenuOpenScreenAllRose
        '
        Me.MenuOpenScreenAllRose.Name = "MenuOpenScreenAllRose"
        Me.MenuOpenScreenAllRose.Text = "玫瑰花"
        '
        'MenuOpenScreenPhotoBoard
        '
        Me.MenuOpenScreenPhotoBoard.Name = "MenuOpenScreenPhotoBoard"
        Me.MenuOpenScreenPhotoBoard.Text = "照片墙"
        '
        'MenuWindows
        '
        Me.MenuWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuKeepOnTop, Me.MenuHideNotifyIcon, Me.MenuDisplaySuspend, Me.menuHideSuspendInQuanP, Me.Sep81, Me.MenuCloseWindow, Me.MenuCloseAllWindow, Me.Sep82, Me.MenuMinimizeAllWindow, Me.MenuMaxmizeAllWindow, Me.MenuRestoreAllWindow, Me.Sep83, Me.MenuHorizontal, Me.MenuVertical, Me.MenuCascade})
        Me.MenuWindows.Name = "MenuWindows"
        Me.MenuWindows.Text = "窗口(&W)"
        '
        'MenuKeepOnTop
        '
        Me.MenuKeepOnTop.Name = "MenuKeepOnTop"
        Me.MenuKeepOnTop.Text = "窗体置顶"
        '
        'MenuHideNotifyIcon
        '
        Me.MenuHideNotifyIcon.Name = "MenuHideNotifyIcon"
        Me.MenuHideNotifyIcon.Text = "隐藏到托盘"
        '
        'MenuDisplaySuspend
        '
        Me.MenuDisplaySuspend.Name = "MenuDisplaySuspend"
        Me.MenuDisplaySuspend.Text = "显示悬浮窗"
        '
        'menuHideSuspendInQuanP
        '
        Me.menuHideSuspendInQuanP.Name = "menuHideSuspendInQuanP"
        Me.menuHideSuspendInQuanP.Text = "全屏时隐藏悬浮窗"
        '
        'Sep81
        '
        Me.Sep81.Name = "Sep81"
        '
        'MenuCloseWindow
        '
        Me.MenuCloseWindow.Name = "MenuCloseWindow"
        Me.MenuCloseWindow.Text = "关闭当前窗口"
        '
        'MenuCloseAllWindow
        '
        Me.MenuCloseAllWindow.Name = "MenuCloseAllWindow"
        Me.MenuCloseAllWindow.Text = "关闭所有窗口"
        '
        'Sep82
        '
        Me.Sep82.Name = "Sep82"
        '
        'MenuMinimizeAllWindow
        '
        Me.MenuMinimizeAllWindow.Name = "MenuMinimizeAllWindow"
        Me.MenuMinimizeAllWindow.Text = "全部最小化"
        '
        'MenuMaxmizeAllWindow
        '
        Me.MenuMaxmizeAllWindow.Name = "MenuMaxmizeAllWindow"
        Me.MenuMaxmizeAllWindow.Text = "全部最大化"
        '
        'MenuRestoreAllWindow
        '
        Me.MenuRestoreAllWindow.Name = "MenuRestoreAllWindow"
        Me.MenuRestoreAllWindow.Text = "全部还原"
        '
        'Sep83
        '
        Me.Sep83.Name = "Sep83"
        '
        'MenuHorizontal
        '
        Me.MenuHorizontal.Name = "MenuHorizontal"
        Me.MenuHorizontal.Text = "水平平铺"
        '
        'MenuVertical
        '
        Me.MenuVertical.Name = "MenuVertical"
        Me.MenuVertical.Text = "垂直平铺"
        '
        'MenuCascade
        '
        Me.MenuCascade.Name = "MenuCascade"
        Me.MenuCascade.Text = "层叠"
        '
        'MenuHelp
        '
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuPlayBS, Me.MenuPauseBS, Me.MenuStopBS, Me.Sep91, Me.MenuWelcome, Me.MenuJALTAZOHelp, Me.MenuContactUs, Me.MenuUpgrade, Me.Sep92, Me.MenuResgister, Me.MenuAboutUs})
        Me.MenuHelp.Name = "MenuHelp"
        Me.MenuHelp.Text = "帮助(&H)"
        '
        'MenuPlayBS
        '
        Me.MenuPlayBS.Name = "MenuPlayBS"
        Me.MenuPlayBS.Text = "播放背景音乐"
        '
        'MenuPauseBS
        '
        Me.MenuPauseBS.Name = "MenuPauseBS"
        Me.MenuPauseBS.Text = "暂停背景音乐"
        '
        'MenuStopBS
        '
        Me.MenuStopBS.Name = "MenuStopBS"
        Me.MenuStopBS.Text = "停止背景音乐"
        '
        'Sep91
        '
        Me.Sep91.Name = "Sep91"
        '
        'MenuWelcome
        '
        Me.MenuWelcome.Name = "MenuWelcome"
        Me.MenuWelcome.Text = "软件使用说明"
        '
        'MenuJALTAZOHelp
        '
        Me.MenuJALTAZOHelp.Name = "MenuJALTAZOHelp"
        Me.MenuJALTAZOHelp.Text = "帮助"
        '
        'MenuContactUs
        '
        Me.MenuContactUs.Name = "MenuContactUs"
        Me.MenuContactUs.Text = "反馈意见"
        '
        'MenuUpgrade
        '
        Me.MenuUpgrade.Name = "MenuUpgrade"
        Me.MenuUpgrade.Text = "在线升级"
        '
        'Sep92
        '
        Me.Sep92.Name = "Sep92"
        '
        'MenuResgister
        '
        Me.MenuResgister.Name = "MenuResgister"
        Me.MenuResgister.Text = "产品注册"
        '
        'MenuAboutUs
        '
        Me.MenuAboutUs.Name = "MenuAboutUs"
        Me.MenuAboutUs.Text = "关于"
        '
        'JALTAZO_Tool
        '
        Me.JALTAZO_Tool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolHomePage, Me.ToolStripSeparator23, Me.ToolFinanceInput, Me.ToolAutoAlarm, Me.ToolFinanceAnalysis, Me.ToolSep1, Me.ToolFinanceStateAnalysis, Me.ToolFinanceSubjectSetting, Me.ToolMemberSetting, Me.ToolSep2, Me.ToolRMBUpperLower, Me.ToolCaculator, Me.ToolSep3, Me.ToolDataBackup, Me.ToolJALTAZOHelp, Me.ToolSep4, Me.ToolLockSystem, Me.ToolExitSystem})
        Me.JALTAZO_Tool.Location = New System.Drawing.Point(0, 25)
        Me.JALTAZO_Tool.Name = "JALTAZO_Tool"
        Me.JALTAZO_Tool.Size = New System.Drawing.Size(1016, 25)
        Me.JALTAZO_Tool.TabIndex = 1
        '
        'ToolHomePage
        '
        Me.ToolHomePage.Name = "ToolHomePage"
        Me.ToolHomePage.Text = "首页"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        '
        'ToolFinanceInput
        '
        Me.ToolFinanceInput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolPayoutInput, Me.ToolIncomeInput, Me.TSP_11, Me.ToolSaveInput, Me.ToolWithdrawInput, Me.TSP_12, Me.ToolWaterOilInput, Me.ToolFixedAssetInput})
        Me.ToolFinanceInput.Name = "ToolFinanceInput"
        Me.ToolFinanceInput.Text = "收支录入"
        '
        'ToolPayoutInput
        '
        Me.ToolPayoutInput.Name = "ToolPayoutInput"
        Me.ToolPayoutInput.Text = "支出"
        '
        'ToolIncomeInput
        '
        Me.ToolIncomeInput.Name = "ToolIncomeInput"
        Me.ToolIncomeInput.Text = "收入"
        '
        'TSP_11
        '
        Me.TSP_11.Name = "TSP_11"
        '
        'ToolSaveInput
        '
        Me.ToolSaveInput.Name = "ToolSaveInput"
        Me.ToolSaveInput.Text = "存款"
        '
        'ToolWithdrawInput
        '
        Me.ToolWithdrawInput.Name = "ToolWithdrawInput"
        Me.ToolWithdrawInput.Text = "取款"
        '
        'TSP_12
        '
        Me.TSP_12.Name = "TSP_12"
        '
        'ToolWaterOilInput
        '
        Me.ToolWaterOilInput.Name = "ToolWaterOilInput"
        Me.ToolWaterOilInput.Text = "水电气油"
        '
        'ToolFixedAssetInput
        '
        Me.ToolFixedAssetInput.Name = "ToolFixedAssetInput"
        Me.ToolFixedAssetInput.Text = "固定资产"
        '
        'ToolAutoAlarm
        '
        Me.ToolAutoAlarm.Name = "ToolAutoAlarm"
        Me.ToolAutoAlarm.Text = "提醒"
        '
        'ToolFinanceAnalysis
        '
        Me.ToolFinanceAnalysis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBudgetAnalysis, Me.TSP_21, Me.ToolPayoutAnalysis, Me.ToolBalanceAnalysis, Me.TSP_22, Me.ToolSaveAnalysis, Me.ToolFixedAssetAnalysis})
        Me.ToolFinanceAnalysis.Name = "ToolFinanceAnalysis"
        Me.ToolFinanceAnalysis.Text = "财务分析"
        '
        'ToolBudgetAnalysis
        '
        Me.ToolBudgetAnalysis.Name = "ToolBudgetAnalysis"
        Me.ToolBudgetAnalysis.Text = "预算分析"
        '
        'TSP_21
        '
        Me.TSP_21.Name = "TSP_21"
        '
        'ToolPayoutAnalysis
        '
        Me.ToolPayoutAnalysis.Name = "ToolPayoutAnalysis"
        Me.ToolPayoutAnalysis.Text = "支出分析"
        '
        'ToolBalanceAnalysis
        '
        Me.ToolBalanceAnalysis.Name = "ToolBalanceAnalysis"
        Me.ToolBalanceAnalysis.Text = "收支平衡"
        '
        'TSP_22
        '
        Me.TSP_22.Name = "TSP_22"
        '
        'ToolSaveAnalysis
        '
        Me.ToolSaveAnalysis.Name = "ToolSaveAnalysis"
        Me.ToolSaveAnalysis.Text = "存款分析"
        '
        'ToolFixedAssetAnalysis
        '
        Me.ToolFixedAssetAnalysis.Name = "ToolFixedAssetAnalysis"
        Me.ToolFixedAssetAnalysis.Text = "固定资产分析"
        '
        'ToolSep1
        '
        Me.ToolSep1.Name = "ToolSep1"
        '
        'ToolFinanceStateAnalysis
        '
        Me.ToolFinanceStateAnalysis.Name = "ToolFinanceStateAnalysis"
        Me.ToolFinanceStateAnalysis.Text = "财务状况"
        '
        'ToolFinanceSubjectSetting
        '
        Me.ToolFinanceSubjectSetting.Name = "ToolFinanceSubjectSetting"
        Me.ToolFinanceSubjectSetting.Text = "收支科目"
        '
        'ToolMemberSetting
        '
        Me.ToolMemberSetting.Name = "ToolMemberSetting"
        Me.ToolMemberSetting.Text = "家庭成员"
        '
        'ToolSep2
        '
        Me.ToolSep2.Name = "ToolSep2"
        '
        'ToolRMBUpperLower
        '
        Me.ToolRMBUpperLower.Name = "ToolRMBUpperLower"
        Me.ToolRMBUpperLower.Text = "大写金额"
        '
        'ToolCaculator
        '
        Me.ToolCaculator.Name = "ToolCaculator"
        Me.ToolCaculator.Text = "计算器"
        '
        'ToolSep3
        '
        Me.ToolSep3.Name = "ToolSep3"
        '
        'ToolDataBackup
        '
        Me.ToolDataBackup.Name = "ToolDataBackup"
        Me.ToolDataBackup.Text = "数据备份"
        '
        'ToolJALTAZOHelp
        '
        Me.ToolJALTAZOHelp.Name = "ToolJALTAZOHelp"
        Me.ToolJALTAZOHelp.Text = "帮助"
        '
        'ToolSep4
        '
        Me.ToolSep4.Name = "ToolSep4"
        '
        'ToolLockSystem
        '
        Me.ToolLockSystem.Name = "ToolLockSystem"
        Me.ToolLockSystem.Text = "锁定"
        '
        'ToolExitSystem
        '
        Me.ToolExitSystem.Name = "ToolExitSystem"
        Me.ToolExitSystem.Text = "退出"
        '
        'JALTAZO_Status
        '
        Me.JALTAZO_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatus, Me.ProcessBarMain})
        Me.JALTAZO_Status.Location = New System.Drawing.Point(0, 708)
        Me.JALTAZO_Status.Name = "JALTAZO_Status"
        Me.JALTAZO_Status.Size = New System.Drawing.Size(1016, 22)
        Me.JALTAZO_Status.TabIndex = 2
        '
        'txtStatus
        '
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(899, 17)
        Me.txtStatus.Spring = True
        Me.txtStatus.Text = ""
        Me.txtStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProcessBarMain
        '
        Me.ProcessBarMain.Name = "ProcessBarMain"
        Me.ProcessBarMain.Size = New System.Drawing.Size(100, 16)
        Me.ProcessBarMain.Visible = False
        '
        'cmMainMenu
        '
        Me.cmMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDisplayMain, Me.cmLogOut, Me.ToolStripSeparator8, Me.cmCalendarConvert, Me.cmTimeSpeech, Me.ToolStripSeparator6, Me.cmMusicPlay, Me.cmMusicPause, Me.cmMusicStop, Me.ToolStripSeparator5, Me.cmOtherTool, Me.cmWindowsControl, Me.ToolStripSeparator4, Me.cmSuspendOperate, Me.ToolStripSeparator13, Me.cmScreenAlbum, Me.cmOpenScreenPhotoShow, Me.cmOpenScreenAllRose, Me.cmOpenScreenPhotoBoard, Me.ToolStripSeparator16, Me.cmJALTAZOHelp, Me.cmUpgrade, Me.cmContactUs, Me.ToolStripSeparator18, Me.cmResgister, Me.cmAboutUs})
        Me.cmMainMenu.Name = "cmMainMenu"
        Me.cmMainMenu.Size = New System.Drawing.Size(185, 500)
        '
        'cmDisplayMain
        '
        Me.cmDisplayMain.Name = "cmDisplayMain"
        Me.cmDisplayMain.Text = "显示主窗口"
        '
        'cmLogOut
        '
        Me.cmLogOut.Name = "cmLogOut"
        Me.cmLogOut.Text = "切换用户"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'cmCalendarConvert
        '
        Me.cmCalendarConvert.Name = "cmCalendarConvert"
        Me.cmCalendarConvert.Text = "日期转换"
        '
        'cmTimeSpeech
        '
        Me.cmTimeSpeech.Name = "cmTimeSpeech"
        Me.cmTimeSpeech.Text = "语音报时"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'cmMusicPlay
        '
        Me.cmMusicPlay.Name = "cmMusicPlay"
        Me.cmMusicPlay.Text = "播放背景音乐"
        '
        'cmMusicPause
        '
        Me.cmMusicPause.Name = "cmMusicPause"
        Me.cmMusicPause.Text = "暂停背景音乐"
        '
        'cmMusicStop
        '
        Me.cmMusicStop.Name = "cmMusicStop"
        Me.cmMusicStop.Text = "停止背景音乐"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'cmOtherTool
        '
        Me.cmOtherTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmCalcOpen, Me.cmOSKOpen, Me.cmNotepadOpen, Me.ToolStripSeparator7, Me.cmOpenExcel, Me.cmOpenWord, Me.cmOpenPPT, Me.ToolStripSeparator9, Me.cmOperationInfo, Me.cmWindowsVersion})
        Me.cmOtherTool.Name = "cmOtherTool"
        Me.cmOtherTool.Text = "常用工具"
        '
        'cmCalcOpen
        '
        Me.cmCalcOpen.Name = "cmCalcOpen"
        Me.cmCalcOpen.Text = "计算器"
        '
        'cmOSKOpen
        '
        Me.cmOSKOpen.Name = "cmOSKOpen"
        Me.cmOSKOpen.Text = "屏幕键盘"
        '
        'cmNotepadOpen
        '
        Me.cmNotepadOpen.Name = "cmNotepadOpen"
        Me.cmNotepadOpen.Text = "记事本"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'cmOpenExcel
        '
        Me.cmOpenExcel.Name = "cmOpenExcel"
        Me.cmOpenExcel.Text = "Excel"
        '
        'cmOpenWord
        '
        Me.cmOpenWord.Name = "cmOpenWord"
        Me.cmOpenWord.Text = "Word"
        '
        'cmOpenPPT
        '
        Me.cmOpenPPT.Name = "cmOpenPPT"
        Me.cmOpenPPT.Text = "PowerPoint"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'cmOperationInfo
        '
        Me.cmOperationInfo.Name = "cmOperationInfo"
        Me.cmOperationInfo.Text = "系统信息"
        '
        'cmWindowsVersion
        '
        Me.cmWindowsVersion.Name = "cmWindowsVersion"
        Me.cmWindowsVersion.Text = "Windows版本"
        '
        'cmWindowsControl
        '
        Me.cmWindowsControl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmAllWindowsMin, Me.cmOpenResources, Me.ToolStripSeparator12, Me.cmShutScreen, Me.cmLock, Me.cmLockScreen, Me.ToolStripSeparator10, Me.cmLogoff, Me.cmSuspend, Me.cmXiuMian, Me.ToolStripSeparator11, Me.cmYanShiShutdown, Me.cmRestartComputer, Me.cmShutdown, Me.ToolStripSeparator24, Me.cmRestartComputerForced, Me.cmEnforceShutdown})
        Me.cmWindowsControl.Name = "cmWindowsControl"
        Me.cmWindowsControl.Text = "电脑控制"
        '
        'cmAllWindowsMin
        '
        Me.cmAllWindowsMin.Name = "cmAllWindowsMin"
        Me.cmAllWindowsMin.Text = "显示桌面"
        '
        'cmOpenResources
        '
        Me.cmOpenResources.Name = "cmOpenResources"
        Me.cmOpenResources.Text = "资源管理器"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'cmShutScreen
        '
        Me.cmShutScreen.Name = "cmShutScreen"
        Me.cmShutScreen.Text = "关闭显示器"
        '
        'cmLock
        '
        Me.cmLock.Name = "cmLock"
        Me.cmLock.Text = "锁定电脑"
        '
        'cmLockScreen
        '
        Me.cmLockScreen.Name = "cmLockScreen"
        Me.cmLockScreen.Text = "锁定电脑并关闭显示器"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'cmLogoff
        '
        Me.cmLogoff.Name = "cmLogoff"
        Me.cmLogoff.Text = "注销"
        '
        'cmSuspend
        '
        Me.cmSuspend.Name = "cmSuspend"
        Me.cmSuspend.Text = "待机"
        '
        'cmXiuMian
        '
        Me.cmXiuMian.Name = "cmXiuMian"
        Me.cmXiuMian.Text = "休眠"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'cmYanShiShutdown
        '
        Me.cmYanShiShutdown.Name = "cmYanShiShutdown"
        Me.cmYanShiShutdown.Text = "延时关机"
        '
        'cmRestartComputer
        '
        Me.cmRestartComputer.Name = "cmRestartComputer"
        Me.cmRestartComputer.Text = "重新启动"
        '
        'cmShutdown
        '
        Me.cmShutdown.Name = "cmShutdown"
        Me.cmShutdown.Text = "关机"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        '
        'cmRestartComputerForced
        '
        Me.cmRestartComputerForced.Name = "cmRestartComputerForced"
        Me.cmRestartComputerForced.Text = "强制重新启动"
        '
        'cmEnforceShutdown
        '
        Me.cmEnforceShutdown.Name = "cmEnforceShutdown"
        Me.cmEnforceShutdown.Text = "强制关机"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'cmSuspendOperate
        '
        Me.cmSuspendOperate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSuspendDisplay, Me.cmHideSuspendInQuanP, Me.cmMouseChuanTou})
        Me.cmSuspendOperate.Name = "cmSuspendOperate"
        Me.cmSuspendOperate.Text = "悬浮窗"
        '
        'cmSuspendDisplay
        '
        Me.cmSuspendDisplay.Name = "cmSuspendDisplay"
        Me.cmSuspendDisplay.Text = "显示悬浮窗"
        '
        'cmHideSuspendInQuanP
        '
        Me.cmHideSuspendInQuanP.Name = "cmHideSuspendInQuanP"
        Me.cmHideSuspendInQuanP.Text = "全屏时隐藏悬浮窗"
        '
        'cmMouseChuanTou
        '
        Me.cmMouseChuanTou.Name = "cmMouseChuanTou"
        Me.cmMouseChuanTou.Text = "鼠标穿透"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'cmScreenAlbum
        '
        Me.cmScreenAlbum.Name = "cmScreenAlbum"
        Me.cmScreenAlbum.Text = "相册管理"
        '
        'cmOpenScreenPhotoShow
        '
        Me.cmOpenScreenPhotoShow.Name = "cmOpenScreenPhotoShow"
        Me.cmOpenScreenPhotoShow.Text = "全屏照片"
        '
        'cmOpenScreenAllRose
        '
        Me.cmOpenScreenAllRose.Name = "cmOpenScreenAllRose"
        Me.cmOpenScreenAllRose.Text = "玫瑰花"
        '
        'cmOpenScreenPhotoBoard
        '
        Me.cmOpenScreenPhotoBoard.Name = "cmOpenScreenPhotoBoard"
        Me.cmOpenScreenPhotoBoard.Text = "照片墙"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'cmJALTAZOHelp
        '
        Me.cmJALTAZOHelp.Name = "cmJALTAZOHelp"
        Me.cmJALTAZOHelp.Text = "帮助"
        '
        'cmUpgrade
        '
        Me.cmUpgrade.Name = "cmUpgrade"
        Me.cmUpgrade.Text = "在线升级"
        '
        'cmContactUs
        '
        Me.cmContactUs.Name = "cmContactUs"
        Me.cmContactUs.Text = "反馈意见"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        '
        'cmResgister
        '
        Me.cmResgister.Name = "cmResgister"
        Me.cmResgister.Text = "产品注册"
        '
        'cmAboutUs
        '
        Me.cmAboutUs.Name = "cmAboutUs"
        Me.cmAboutUs.Text = "关于"
        '
        'JALTAZO_Notify
        '
        Me.JALTAZO_Notify.ContextMenuStrip = Me.cmMainMenu
        Me.JALTAZO_Notify.Icon = Me.Icon
        Me.JALTAZO_Notify.Text = "持家账务"
        Me.JALTAZO_Notify.Visible = True
        '
        'JALTAZO_Timer
        '
        Me.JALTAZO_Timer.Interval = 1000
        '
        'myPrintDoc
        '
        Me.myPrintDoc.DocumentName = "Frm_Main"
        '
        'myPrintDlg
        '
        Me.myPrintDlg.Document = Me.myPrintDoc
        Me.myPrintDlg.UseEXDialog = True
        '
        'myPrintPreDlg
        '
        Me.myPrintPreDlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.myPrintPreDlg.Document = Me.myPrintDoc
        Me.myPrintPreDlg.Enabled = True
        Me.myPrintPreDlg.Name = "myPrintPreDlg"
        Me.myPrintPreDlg.Visible = False
        '
        'myPageSetupDlg
        '
        Me.myPageSetupDlg.Document = Me.myPrintDoc
        '
        'myImgSaveFileDialog
        '
        Me.myImgSaveFileDialog.Filter = "JPEG(*.jpg)|*.jpg|PNG(*.png)|*.png|GIF(*.gif)|*.gif|BMP(*.bmp)|*.bmp"
        '
        'BackgroundSound
        '
        Me.BackgroundSound.Enabled = True
        Me.BackgroundSound.Location = New System.Drawing.Point(0, 50)
        Me.BackgroundSound.Name = "BackgroundSound"
        Me.BackgroundSound.Size = New System.Drawing.Size(75, 23)
        Me.BackgroundSound.TabIndex = 4
        Me.BackgroundSound.Visible = False
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 730)
        Me.Controls.Add(Me.BackgroundSound)
        Me.Controls.Add(Me.JALTAZO_Status)
        Me.Controls.Add(Me.JALTAZO_Tool)
        Me.Controls.Add(Me.JALTAZO_Menu)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.JALTAZO_Menu
        Me.Name = "Frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "持家账务"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.JALTAZO_Menu.ResumeLayout(False)
        Me.JALTAZO_Menu.PerformLayout()
        Me.JALTAZO_Tool.ResumeLayout(False)
        Me.JALTAZO_Tool.PerformLayout()
        Me.JALTAZO_Status.ResumeLayout(False)
        Me.JALTAZO_Status.PerformLayout()
        Me.cmMainMenu.ResumeLayout(False)
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
