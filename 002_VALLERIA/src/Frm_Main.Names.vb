Imports System.Drawing.Printing

' Names that the Frm_Main pieces use and no piece defines: each hands on to the control or routine
' of the program that does the job (the declared controls JALTAZO_Notify, BackgroundSound,
' JALTAZO_Menu, JALTAZO_Timer, myPrintDoc…, the routines of the other pieces and shared modules).
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 100 asks the main timer (Timer1_Tick) to hide this window and show the login window.
    ''' </summary>
    Public App_Login_Show_State As Integer
    ''' <summary>
    ''' Minutes without input before the idle lock; the idle-lock routine reads it.
    ''' </summary>
    Private LockTimeOut As Integer = 5
    ''' <summary>
    ''' The name of the calendar form, kept as a plain string key.
    ''' </summary>
    Private ScreenModuleKey As String = "Frm_Calendar_Convert"

    Private Const FILE_CONFIG As String = "M_Sys_Info"
    Private Const SETTING As String = "Field_Name"
    ''' <summary>
    ''' Unlike the single names around it, this constant holds three names separated by "|".
    ''' </summary>
    Private Const SPEECH_CLOCK_ON_TIME As String = "Field_Name|Filed_Value|Remark"
    Private Const TIME_UP_TEN_MIN As String = "cbTenMinuteTimeSpeech"
    Private Const TIME_UP_HALF_HOUR As String = "cbHalfHourTimeSpeech"
    Private Const TIME_UP_HOUR As String = "cbIntHourTimeSpeech"
    Private Const WELCOME_FLAG_KEY As String = "Always_Display"
    Private Const TimeUpErrMsg As String = ""
    Private Const TimeUpErrTitle As String = ""
    Private Const InfoTipErrMsg As String = ""
    Private Const InfoTipErrTitle As String = ""
    Private Const CloseFrmErrMsg As String = ""
    Private Const CloseFrmErrTitle As String = ""
    Private Const strLoginTimePrefix As String = ""
    Private Const strSignature As String = ""
    Private Const strLoginSuffix As String = ""

#Region "控件的其他名称"
    ''' <summary>
    ''' Public, so code outside the form can reach the tray icon JALTAZO_Notify under this name.
    ''' </summary>
    Public ReadOnly Property NotifyIcon1 As NotifyIcon
        Get
            Return JALTAZO_Notify
        End Get
    End Property

    ''' <summary>
    ''' This and frmBackgroundSoundModuleAxWindowsMedia return the same BackgroundSound control, so
    ''' anything done through one name is seen through the other.
    ''' </summary>
    Private ReadOnly Property AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
        Get
            Return BackgroundSound
        End Get
    End Property

    Private ReadOnly Property frmBackgroundSoundModuleAxWindowsMedia As AxWMPLib.AxWindowsMediaPlayer
        Get
            Return BackgroundSound
        End Get
    End Property

    Public ReadOnly Property tspb_Progress As ToolStripProgressBar
        Get
            Return ProcessBarMain
        End Get
    End Property

    ''' <summary>
    ''' Printing code reaches myPrintDoc under this name; the same object is returned each time.
    ''' </summary>
    Private ReadOnly Property docToPrint As PrintDocument
        Get
            Return myPrintDoc
        End Get
    End Property

    Private Function MainNotifyIcon() As NotifyIcon
        Return JALTAZO_Notify
    End Function

    Private ReadOnly Property mnuSuspendWindow As ToolStripMenuItem
        Get
            Return menuHideSuspendInQuanP
        End Get
    End Property

    Private ReadOnly Property mnuSuspendSetting As ToolStripMenuItem
        Get
            Return cmHideSuspendInQuanP
        End Get
    End Property

    ''' <summary>
    ''' This, lbl_AppOpenedTime and lbl_Memory_Utility all return txtStatus. Text written through
    ''' any of them overwrites the others, and the next Update_Status_Info overwrites it again.
    ''' </summary>
    Private ReadOnly Property miMnuAppBackgroundColor As ToolStripStatusLabel
        Get
            Return txtStatus
        End Get
    End Property

    Private ReadOnly Property lbl_AppOpenedTime As ToolStripStatusLabel
        Get
            Return txtStatus
        End Get
    End Property

    Private ReadOnly Property lbl_Memory_Utility As ToolStripStatusLabel
        Get
            Return txtStatus
        End Get
    End Property

    ''' <summary>
    ''' Despite its name, this is typed and returned as the main progress bar ProcessBarMain, not a
    ''' panel.
    ''' </summary>
    Private ReadOnly Property Panel_News_Message As ToolStripProgressBar
        Get
            Return ProcessBarMain
        End Get
    End Property

    Private ReadOnly Property WindowsMaxTopToolStripContent_ToolStripMenuItem As ToolStripMenuItem
        Get
            Return MenuKeepOnTop
        End Get
    End Property

    ''' <summary>
    ''' Returns the form's single ToolTip component, myToolTip.
    ''' </summary>
    Private Function SheZhiToolTip() As ToolTip
        Return myToolTip
    End Function
#End Region

#Region "登录、权限与窗体打开"
    ''' <summary>
    ''' CurrUser, g_Current_User, AuthenticationImplements, Gbl_User_Right and dtrclsUserInfo all
    ''' read GlobalDefinitions.UserInfo on every access.
    ''' </summary>
    Private ReadOnly Property CurrUser As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Private ReadOnly Property g_Current_User As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Private ReadOnly Property AuthenticationImplements As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    ''' <summary>
    ''' Is_Operator_Logged, Check_System_State, Check_Lic_Is_Valid and ChoseSQLBeforeFormOpen all
    ''' return the same login test. None of them checks anything beyond whether a user is logged in.
    ''' </summary>
    Private Function Is_Operator_Logged() As Boolean
        Return mdl_Main.User_Is_Logged_In()
    End Function

    ''' <summary>
    ''' Prompt_Operator_Login, On_System_State_Failed, Handle_Invalid_Lic and OpenSQLChoseForm all
    ''' answer a failed check the same way, by showing the login window.
    ''' </summary>
    Private Sub Prompt_Operator_Login()
        mdl_Main.Login_Form_Show()
    End Sub

    Private Function Check_System_State() As Boolean
        Return mdl_Main.User_Is_Logged_In()
    End Function

    Private Sub On_System_State_Failed()
        mdl_Main.Login_Form_Show()
    End Sub

    Private Function Check_Lic_Is_Valid() As Boolean
        Return mdl_Main.User_Is_Logged_In()
    End Function

    Private Sub Handle_Invalid_Lic()
        mdl_Main.Login_Form_Show()
    End Sub

    Private Function ChoseSQLBeforeFormOpen() As Boolean
        Return mdl_Main.User_Is_Logged_In()
    End Function

    Private Sub OpenSQLChoseForm()
        mdl_Main.Login_Form_Show()
    End Sub

    Private ReadOnly Property Gbl_User_Right As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Private ReadOnly Property Gbl_Product_Reg As clsProductRegInfo
        Get
            Return SharedState.GlobalDefinitions.ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property dtrclsUserInfo As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Private ReadOnly Property dtrclsProductInfo As clsProductRegInfo
        Get
            Return SharedState.GlobalDefinitions.ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property dtrclsSysConfig As clsSystemInfo
        Get
            Return SharedState.GlobalDefinitions.SystemInfo
        End Get
    End Property

    ''' <summary>
    ''' Both user-name properties return LoginName. After Clear_Login_Info, both return an empty
    ''' string.
    ''' </summary>
    Private ReadOnly Property strCurrLoginUserName As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    Private ReadOnly Property strCurrUserName As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    Private ReadOnly Property strAppPath As String
        Get
            Return SharedState.GlobalDefinitions.AppPath
        End Get
    End Property

    ''' <summary>
    ''' Always adds a backslash to AppPath. A path ending in a folder name gains a trailing "\"; one
    ''' that already ends in "\" would end in "\\".
    ''' </summary>
    Private ReadOnly Property gcurExeFolder As String
        Get
            Return SharedState.GlobalDefinitions.AppPath & "\"
        End Get
    End Property

    ''' <summary>
    ''' Record_Operation_Time, Update_Last_Operation_Time, Before_Open_Analysis and
    ''' CheckMeterProcessStatusBeforeOper only play the assistant sound. They store no time and
    ''' check no status.
    ''' </summary>
    Private Sub Record_Operation_Time()
        mdl_Main.Prepare_Child_Show()
    End Sub

    Private Sub Update_Last_Operation_Time()
        mdl_Main.Prepare_Child_Show()
    End Sub

    Private Sub Before_Open_Analysis()
        mdl_Main.Prepare_Child_Show()
    End Sub

    Private Sub CheckMeterProcessStatusBeforeOper()
        mdl_Main.Prepare_Child_Show()
    End Sub

    ''' <summary>
    ''' Open_Single_Form, Frm_Dialog_Show, OpenFormDialog and openRegisterForm open a window as a
    ''' dialog. The "Max", "MDI", "Mutual", "Mgr" and "Analysis" variants open it as an MDI child.
    ''' Choose by how the window should appear.
    ''' </summary>
    Private Sub Open_Single_Form(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Private Sub Open_Single_Form_Max(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Private Sub Frm_MDI_Child_Show(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Private Sub Frm_Dialog_Show(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Private Sub OpenFormMutual(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Private Sub OpenFormDialog(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Private Sub Open_Mgr_Form(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Private Sub Open_Analysis_Form(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    Private Sub openRegisterForm(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Private Sub ShowAbout()
        ' The About_Click handler is reused, with Me as the sender and EventArgs.Empty. This works
        ' only while that handler reads neither argument; Finance_Tool_Show relies on the same.
        About_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Finance_Tool_Show()
        tsmi_FinanceItem_T_R_C_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub CloseAllMenuEnabledModule()
        ' This passes the same False as the "close all windows" menu item, so both close the child
        ' windows the same way.
        FormManagement.FormRoutines.CloseSonForm(False)
    End Sub

    ''' <summary>
    ''' OpenLockAccountSearch and DateTime_Lock_system both open the same lock window.
    ''' </summary>
    Private Sub OpenLockAccountSearch()
        OpenLockSystemForm()
    End Sub

    Private Sub DateTime_Lock_system()
        OpenLockSystemForm()
    End Sub

    Private Sub prepareScreenOpen()
        CloseScreenAllRoseFrom()
    End Sub

    Private Sub RefreshScreenDisplay()
        ' Control.Refresh invalidates the form and repaints it at once, rather than waiting for
        ' the next paint message.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Backup and recover both open the same Frm_Backup dialog; which of the two actions is done is
    ''' chosen inside that window.
    ''' </summary>
    Private Sub ShowMeterDataBackup()
        FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_Backup)
    End Sub

    Private Sub ShowMeterDataRecover()
        FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_Backup)
    End Sub

    Private Sub ShowBasicSysSetting()
        FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_System_Option)
    End Sub

    ' No routine of the program starts the Windows tools (calculator, keyboard, Office); the tool
    ' commands do nothing.
    Private Sub Open_System_Tool()
    End Sub

    Private Sub ShowSystemTool1()
    End Sub

    Private Sub ShowSystemTool2()
    End Sub

    Private Sub ShowSystemTool3()
    End Sub

    Private Sub cMIdMY8eB3k()
    End Sub
#End Region

#Region "登录切换"
    Private Sub Set_User_Switch_Flag(ByVal isSwitch As Boolean)
        SetLogoutFlag(isSwitch)
    End Sub

    Private Sub Cancel_TopMost()
        窗体置顶_ToolStripMenuItem_Click()
    End Sub

    Private Sub Clear_Login_Info()
        ' Both the name and the password are blanked. After this, the status line built by
        ' Update_Status_Info begins with an empty name.
        SharedState.GlobalDefinitions.LoginName = ""
        SharedState.GlobalDefinitions.LoginPassword = ""
    End Sub
#End Region

#Region "启动"
    Private Sub InitSystemInfo()
        ' Start-up system information is loaded by AppRoutines.ijarVEd9Xce, called as it stands.
        SystemRoutines.AppRoutines.ijarVEd9Xce()
    End Sub

    Private Sub LoadStartupSettings()
        SystemRoutines.AppRoutines.LoadSuspendWindowSetting()
    End Sub

    ' 启动时的初始化: 热键 (RegisterHotKey_Fun) 与启动音乐 (openBackgroundSoundSetupForm) 程序里没有调用
    Private Sub initapp()
    End Sub

    ''' <summary>
    ''' The hour is passed unchanged through Get_Hour_Name to GetShiChen, so any check on its range,
    ''' such as 0–23, happens there.
    ''' </summary>
    Private Function GetTimePeriodGreeting(ByVal intHour As Integer) As String
        Return Get_Hour_Name(intHour)
    End Function

    Private Function Get_Hour_Name(ByVal intHour As Integer) As String
        Return GetShiChen(intHour)
    End Function
#End Region

#Region "定时器的工作"
    Private Sub Refresh_Main_Status()
        Update_Status_Info()
    End Sub

    Private Sub Update_Status_Info()
        ' The text is LoginName, two spaces, then the current time. HH is the 24-hour clock, so 3
        ' p.m. appears as 15. Every Refresh_* wrapper in this region comes here.
        txtStatus.Text = SharedState.GlobalDefinitions.LoginName & "  " & Format(Now, "yyyy-MM-dd HH:mm:ss")
    End Sub

    Private Sub Check_Timed_Tasks()
        Time_up()
    End Sub

    Private Sub Release_Memory()
        ' GC.Collect forces a full collection on the calling thread and blocks until it ends.
        ' MakeFreeObjectResourceGetBackMemeoy leads here too.
        GC.Collect()
    End Sub

    Private Sub MakeFreeObjectResourceGetBackMemeoy()
        Release_Memory()
    End Sub

    Private Sub Refresh_Vara()
        Update_Status_Info()
    End Sub

    Private Sub Refresh_Login_Logout_Info()
        Update_Status_Info()
    End Sub

    Private Sub Refresh_Status_Info()
        Update_Status_Info()
    End Sub

    Private Sub Refresh_BackgroundSound_State()
        ' Only wmppsPlaying counts as playing; a paused, stopped or buffering player stores False.
        Public_Store_Info.Background_Sound = (BackgroundSound.playState = WMPLib.WMPPlayState.wmppsPlaying)
    End Sub

    Private Sub ShowTipText(ByVal lbl As ToolStripStatusLabel, ByVal strText As String, ByVal isShow As Boolean)
        ' The text is set before the visibility, so the label never shows with the previous text.
        lbl.Text = strText
        lbl.Visible = isShow
    End Sub

    Private Function getMemoryInfor() As String
        ' GetTotalMemory(False) gives the managed heap size in bytes without forcing a collection.
        ' Dividing by 1024 twice gives megabytes, shown to one decimal: 3,670,016 bytes gives
        ' "3.5MB". Unmanaged memory is not counted.
        Return Format(GC.GetTotalMemory(False) / 1024 / 1024, "0.0") & "MB"
    End Function

    Private Function Is_Null_Or_Empty_Str(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function
#End Region

#Region "登录后的提示"
    Private Sub Stop_video_time()
        StopBackgroundSound()
    End Sub

    Private Sub Time_up_new_speech_pop()
        Time_up()
    End Sub

    Private Sub Clear_BackUp_Warning()
        ' Clear_BackUp_Warning deletes old affair-remind flags through AppRoutines. It does not
        ' touch any backup state.
        SystemRoutines.AppRoutines.DeleteOldAffairsRemindFlags()
    End Sub

    Private Sub Receipt_show()
        SystemRoutines.AppRoutines.ShowPayoutInputTip()
    End Sub

    Private Sub Menu_Warning_Show()
    End Sub

    Private Sub cleanOutImage()
        ' The bitmap is disposed before the reference is dropped, so its GDI resources are freed
        ' now. A second call finds Nothing and does nothing.
        If screenBitmap IsNot Nothing Then screenBitmap.Dispose()
        screenBitmap = Nothing
    End Sub

    Private Sub Caller_Warning_Show()
        ' The names do not match the calls: Caller_Warning_Show shows the bank-save warning,
        ' Load_Calendar_Alarm the holiday warning, and Load_Memo_Alarm today's holiday warning.
        SystemRoutines.AppRoutines.ShowBankSaveWarning()
    End Sub

    Private Sub Load_Calendar_Alarm()
        SystemRoutines.AppRoutines.ShowHolidayWarning()
    End Sub

    Private Sub Load_Memo_Alarm()
        SystemRoutines.AppRoutines.ShowTodayHolidayWarning()
    End Sub

    Private Sub Load_Birthday_Alarm()
    End Sub

    Private Sub Load_Schedule_Alarm()
    End Sub
#End Region

#Region "打印和保存窗体图像"
    Private Sub CaptureWindowImage(ByVal frm As Form)
        ' GetWindowCaputer fills iBmp, which is then copied into m_WindowImage. The capture must
        ' come first, or the previous image would be taken.
        GetWindowCaputer(frm)
        m_WindowImage = iBmp
    End Sub

    Private Sub setCurrFrm_Print(ByVal frm As Form)
        ' setCurrFrm_Print and SetPrintDocument only capture the window image; neither one changes
        ' myPrintDoc.
        CaptureWindowImage(frm)
    End Sub

    Private Sub SetPrintDocument(ByVal frm As Form)
        setCurrFrm_Print(frm)
    End Sub

    Private Sub PrintWindowImage()
        打印_ToolStripMenuItem_Click()
    End Sub

    Private Sub PreviewWindowImage()
        ShowPrintPreview()
    End Sub

    Private Sub SetupWindowPrintPage()
        页面设置_ToolStripMenuItem_Click()
    End Sub
#End Region

#Region "窗口菜单"
    Private Sub MenuCloseWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCloseWindow.Click
        ' Only the active MDI child is closed, through CloseMDIForm; the close-all item below uses
        ' CloseSonForm(False).
        FormManagement.FormRoutines.CloseMDIForm()
    End Sub

    Private Sub MenuCloseAllWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCloseAllWindow.Click
        FormManagement.FormRoutines.CloseSonForm(False)
    End Sub

    Private Sub MenuMinimizeAllWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuMinimizeAllWindow.Click
        ' The minimize-all item runs FormRoutines.CloseBusinessSearchMDI.
        FormManagement.FormRoutines.CloseBusinessSearchMDI()
    End Sub

    Private Sub MenuMaxmizeAllWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuMaxmizeAllWindow.Click
        ' Maximize, restore and the three arrange items each hand the MDI children to one
        ' FormRoutines layout routine.
        FormManagement.FormRoutines.MaxAllForm()
    End Sub

    Private Sub MenuRestoreAllWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuRestoreAllWindow.Click
        FormManagement.FormRoutines.ReturnMinForm()
    End Sub

    Private Sub MenuHorizontal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuHorizontal.Click
        FormManagement.FormRoutines.TileHorizontalMixSetToForms()
    End Sub

    Private Sub MenuVertical_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuVertical.Click
        FormManagement.FormRoutines.TileVerticalMixSetToForms()
    End Sub

    Private Sub MenuCascade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCascade.Click
        FormManagement.FormRoutines.CascadeSetMixToForms()
    End Sub
#End Region

#Region "帮助菜单"
    '在线升级：检查更新，再显示更新提示窗口
    Private Sub Upgrade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuUpgrade.Click, cmUpgrade.Click
        SystemRoutines.UpdateModule.CheckUpdate()
        SystemRoutines.UpdateModule.ShowUpdateMsgBox()
    End Sub

    '帮助
    Private Sub Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuJALTAZOHelp.Click, ToolJALTAZOHelp.Click, cmJALTAZOHelp.Click
        SystemRoutines.UpdateModule.ShowHelp()
    End Sub
#End Region

#Region "其他文件使用的名称"
    ''' <summary>
    ''' ProgressBar1, pgbMain, ProcessOverallStatus, P_Bar, getProgressBar and ctlCount all return
    ''' ProcessBarMain. Progress set through any of them in other files lands on the one status-bar
    ''' bar.
    ''' </summary>
    Friend ReadOnly Property ProgressBar1 As ToolStripProgressBar
        Get
            Return ProcessBarMain
        End Get
    End Property

    Friend ReadOnly Property pgbMain As ToolStripProgressBar
        Get
            Return ProcessBarMain
        End Get
    End Property

    Friend ReadOnly Property ProcessOverallStatus As ToolStripProgressBar
        Get
            Return ProcessBarMain
        End Get
    End Property

    Friend ReadOnly Property P_Bar As ToolStripProgressBar
        Get
            Return ProcessBarMain
        End Get
    End Property

    Friend Function getProgressBar() As ToolStripProgressBar
        Return ProcessBarMain
    End Function

    Friend Function ctlCount() As ToolStripProgressBar
        Return ProcessBarMain
    End Function

    ''' <summary>
    ''' Pnl_Main and Pnl_Top are typed as the tool strip and the menu strip, not as panels.
    ''' </summary>
    Friend ReadOnly Property Pnl_Main As ToolStrip
        Get
            Return JALTAZO_Tool
        End Get
    End Property

    Friend ReadOnly Property Pnl_Top As MenuStrip
        Get
            Return JALTAZO_Menu
        End Get
    End Property

    ''' <summary>
    ''' These two names return the suspend-display items of the main menu and of the context menu
    ''' respectively.
    ''' </summary>
    Friend ReadOnly Property ToolStripMenuItem设置1 As ToolStripMenuItem
        Get
            Return MenuDisplaySuspend
        End Get
    End Property

    Friend ReadOnly Property ToolStripMenuItem设置2 As ToolStripMenuItem
        Get
            Return cmSuspendDisplay
        End Get
    End Property

    ''' <summary>
    ''' Both update labels are txtStatus, so update text written through them lasts only until
    ''' Update_Status_Info writes the status line again.
    ''' </summary>
    Friend ReadOnly Property tsslCheckUpdate As ToolStripStatusLabel
        Get
            Return txtStatus
        End Get
    End Property

    Friend ReadOnly Property tsslUpdateStatus As ToolStripStatusLabel
        Get
            Return txtStatus
        End Get
    End Property

#End Region

End Class
