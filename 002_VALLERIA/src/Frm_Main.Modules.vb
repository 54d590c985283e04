' The helper layers that the Frm_Main, Frm_Main_Home_Page and Frm_Main_SuspensionWindow pieces call
' under names of their own. Each member hands on to the routine of the program that does that job:
' login check AppRoutines.IsUserAuthorized, login window AppFunctions.ShowLoginForm,
' rights and registration GlobalDefinitions.UserInfo / ProductRegInfo, child windows
' FormRoutines.ShowFormAsMdiChild (MDI child) / ShowFormAsDialog (dialog), the sound before a module
' opens AppFunctions.PlayAssistantSound, hidden strings HiddenStringTable.GetHiddenText.

Public NotInheritable Class mdl_Main
    ''' <summary>
    ''' User_Is_Logged_In is the one login test behind Mod_Login, Mdl_Common, AppControl (and
    ''' through it ScreenCheck) and the check wrappers in Frm_Main. A change to
    ''' AppRoutines.IsUserAuthorized therefore changes every one of those checks together.
    ''' </summary>
    Public Shared Function User_Is_Logged_In() As Boolean
        Return SystemRoutines.AppRoutines.IsUserAuthorized()
    End Function

    ''' <summary>
    ''' Relogin, ShowUserLogin, Handle_Restricted, HandleLimited and the Frm_Main failure wrappers
    ''' all end here. So in each of those paths, a failed check is answered by showing the login
    ''' window.
    ''' </summary>
    Public Shared Sub Login_Form_Show()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    ''' <summary>
    ''' Only the assistant sound is played here; no window is created or checked.
    ''' Funcs.PrepareShowChildForm and four Frm_Main wrappers lead to this call.
    ''' </summary>
    Public Shared Sub Prepare_Child_Show()
        AppModules.AppFunctions.PlayAssistantSound()
    End Sub
End Class

Public NotInheritable Class mdl_Public
    ''' <summary>
    ''' The getter reads GlobalDefinitions on every access and keeps nothing itself. If UserInfo is
    ''' replaced after a new login, callers see the new object at once.
    ''' </summary>
    Public Shared ReadOnly Property Current_User As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    ''' <summary>
    ''' Like Current_User, this reads GlobalDefinitions on every access, so a newly set
    ''' ProductRegInfo is returned straight away.
    ''' </summary>
    Public Shared ReadOnly Property Product_Info As clsProductRegInfo
        Get
            Return SharedState.GlobalDefinitions.ProductRegInfo
        End Get
    End Property
End Class

Public NotInheritable Class Mod_Login
    Public Shared Function Login_Is_Valid() As Boolean
        Return mdl_Main.User_Is_Logged_In()
    End Function

    Public Shared Sub Relogin()
        mdl_Main.Login_Form_Show()
    End Sub

    ''' <summary>
    ''' Only presence is tested, through IsEmptyValue; no particular user type is compared. Any
    ''' value that IsEmptyValue does not count as empty passes.
    ''' </summary>
    Public Shared Function User_Type_Is_Valid(ByVal User_Type As Object) As Boolean
        Return Not IsEmptyValue(User_Type)
    End Function
End Class

Public NotInheritable Class Text_Resource
    ''' <summary>
    ''' Text_Resource, Decoder and String_Resource make the same lookup, so one Id returns the same
    ''' text whichever class the caller goes through.
    ''' </summary>
    Public Shared Function GetFunctionText(ByVal Id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(Id)
    End Function
End Class

Public NotInheritable Class Decoder
    Public Shared Function GetString(ByVal Id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(Id)
    End Function
End Class

Public NotInheritable Class String_Resource
    Public Shared Function Get_String(ByVal Id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(Id)
    End Function
End Class

Public NotInheritable Class Mdl_Common
    Public Shared Function CheckUserLogin() As Boolean
        Return mdl_Main.User_Is_Logged_In()
    End Function

    Public Shared Sub ShowUserLogin()
        mdl_Main.Login_Form_Show()
    End Sub

    Public Shared Sub ShowRemindForm()
        ' My.Forms.Frm_Affairs_Remind_Warning is the default instance, so repeated calls act on
        ' the same window object rather than opening new copies.
        FormManagement.FormRoutines.ShowFormModalOrModeless(My.Forms.Frm_Affairs_Remind_Warning, True)
    End Sub

    ''' <summary>
    ''' The file is probed by opening it for read/write with FileShare.None. If any other handle has
    ''' it open, the open throws IOException and the result is True. Exceptions that are not
    ''' IOException, such as UnauthorizedAccessException, are not caught here and reach the caller.
    ''' </summary>
    Public Shared Function IsFileLocked(ByVal FileName As String) As Boolean
        Try
            ' The existence test must come first. FileNotFoundException is an IOException, so
            ' without this test a missing file would be reported as locked; with it, a missing
            ' file returns False.
            If Not IO.File.Exists(FileName) Then Return False
            ' The empty Using block opens the stream and closes it at once; only whether the open
            ' succeeds matters.
            Using fs As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            End Using
            Return False
        Catch ex As IO.IOException
            Return True
        End Try
    End Function
End Class

Public NotInheritable Class Mdl_GlobalVar
    Public Shared NeedShowRemind As Boolean

    Public Shared ReadOnly Property CurUser As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Public Shared ReadOnly Property SoftReg As clsProductRegInfo
        Get
            Return SharedState.GlobalDefinitions.ProductRegInfo
        End Get
    End Property
End Class

Public NotInheritable Class Mdl_FormHelper
    Public Shared Sub ShowChildForm(ByVal frm As Object)
        ' This does the same as FormOperator.ShowChildForm: the form is handed to FormRoutines to
        ' open as an MDI child of the main window.
        FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
    End Sub

    ''' <summary>
    ''' pnl and lbl are typed Object, so Text and Visible are bound late, at run time. An object
    ''' without those members throws MissingMemberException.
    ''' </summary>
    Public Shared Sub ShowPopupMessage(ByVal pnl As Object, ByVal lbl As Object, ByVal strMsg As String, ByVal isShow As Boolean)
        ' The text is set before the visibility changes, so the panel never appears holding the
        ' previous message.
        lbl.Text = strMsg
        pnl.Visible = isShow
    End Sub

    Public Shared Sub OpenQuickTool()
    End Sub

    Public Shared Sub OpenCommonTool()
    End Sub
End Class

Namespace FunctionModule
    Public NotInheritable Class Funcs
        Public Shared Function IsProductActivated() As Boolean
            ' Unlike the alias properties, this calls into ProductRegInfo, so that object must
            ' already be set when this runs.
            Return SharedState.GlobalDefinitions.ProductRegInfo.Product_Is_Registration()
        End Function

        Public Shared Sub ShowRegisterPrompt()
            FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_ProductRegister)
        End Sub

        Public Shared Sub PrepareShowChildForm()
            mdl_Main.Prepare_Child_Show()
        End Sub

        Public Shared Function IsEmptyString(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        Public Shared Function ConfirmQuitApplication() As Boolean
            ' Only the answer from AskConfirm is returned. The exit backup (BeforeQuitApplication)
            ' and the saving of the login option (SaveUserSettings) are separate calls.
            Return AppModules.ModPublic.AskConfirm()
        End Function

        Public Shared Sub BeforeQuitApplication()
            SystemRoutines.AppRoutines.AutoBackupOnExit()
        End Sub

        Public Shared Sub SaveUserSettings()
            SystemRoutines.clsSystemProcess.SaveUserLoginActionToDBSysOption()
        End Sub

        Public Shared Sub OpenAccountSearch()
        End Sub

        Public Shared Sub OpenAccountRetrieve()
        End Sub
    End Class
End Namespace

Namespace FormModule
    Public NotInheritable Class FormOperator
        Public Shared Sub ShowChildForm(ByVal frm As Object)
            FormManagement.FormRoutines.ShowFormAsMdiChild(frm)
        End Sub

        ''' <summary>
        ''' A shared field; SetQuitState does nothing but write it.
        ''' </summary>
        Public Shared IsQuitState As Boolean

        Public Shared Sub SetQuitState(ByVal isQuit As Boolean)
            IsQuitState = isQuit
        End Sub

        ''' <summary>
        ''' All open windows except the main one are closed; Frm_Main is skipped so the application
        ''' keeps running.
        ''' </summary>
        Public Shared Sub CloseAllForms()
            Dim frm As Form
            ' OpenForms is first copied into an ArrayList. Closing a form removes it from
            ' OpenForms, and changing the collection while it is being enumerated would throw.
            For Each frm In New ArrayList(My.Application.OpenForms)
                If frm IsNot My.Forms.Frm_Main Then frm.Close()
            Next
        End Sub

        Public Shared Sub OpenScrollingSubtitles()
        End Sub

        Public Shared Sub OpenEnterPasswordWordRole()
        End Sub

        Public Shared Sub OpenEnterPasswordSymbolRole()
        End Sub
    End Class
End Namespace

Public NotInheritable Class ModCls
    Public Shared IsSilentStart As Boolean
    Public Shared IsLoading As Boolean = True

    ''' <summary>
    ''' These five properties expose the GlobalDefinitions objects under the names used elsewhere.
    ''' Each read goes back to GlobalDefinitions.
    ''' </summary>
    Public Shared ReadOnly Property psClsScr As clsSystemInfo
        Get
            Return SharedState.GlobalDefinitions.SystemInfo
        End Get
    End Property

    Public Shared ReadOnly Property psClsSubject As clsPayoutInfo
        Get
            Return SharedState.GlobalDefinitions.PayoutInfo
        End Get
    End Property

    Public Shared ReadOnly Property psClsBudget As clsBudgetInfo
        Get
            Return SharedState.GlobalDefinitions.BudgetInfo
        End Get
    End Property

    Public Shared ReadOnly Property psClsPlan As clsShouZhiPlanInfo
        Get
            Return SharedState.GlobalDefinitions.ShouZhiPlanInfo
        End Get
    End Property

    Public Shared ReadOnly Property psClsAccount As clsBankSaveInfo
        Get
            Return SharedState.GlobalDefinitions.BankSaveInfo
        End Get
    End Property
End Class

Public NotInheritable Class BorderlessFormsMod
    Public Shared Sub ShowForm(ByVal frm As Object)
        ' The form opens as a dialog through ShowFormAsDialog, not as an MDI child, which is the
        ' difference from FormOperator.ShowChildForm.
        FormManagement.FormRoutines.ShowFormAsDialog(frm)
    End Sub

    Public Shared Sub ShowBrowser()
    End Sub

    Public Shared Sub CloseCalenderBx()
        ' Reading My.Forms.Frm_Calendar_Convert creates the default instance if none exists. In
        ' that case the calendar has never been shown, is found not visible, and nothing is
        ' closed.
        If My.Forms.Frm_Calendar_Convert.Visible Then My.Forms.Frm_Calendar_Convert.Close()
    End Sub
End Class

Public NotInheritable Class SpeechManager
    Public Shared Sub Initialize()
    End Sub

    Public Shared Sub Start()
    End Sub

    Public Shared Sub StopSpeech()
        ' Stopping goes through the main window's StopBackgroundSound, so it acts on the
        ' BackgroundSound player that Frm_Main owns.
        My.Forms.Frm_Main.StopBackgroundSound()
    End Sub
End Class

Namespace AppUtility
    Public NotInheritable Class UtilModule
        ''' <summary>
        ''' This is the same IsEmptyValue test as Funcs.IsEmptyString and MainTasks.IsBlankValue. It
        ''' takes any object, not only strings.
        ''' </summary>
        Public Shared Function IsEmptyString(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        Public Shared Sub ShowSetupScreen()
            FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_System_Option)
        End Sub
    End Class
End Namespace

Namespace AppSuspend
    Public NotInheritable Class SuspendModule
        Public Shared Sub ShowSuspendWindow()
            With My.Forms.Frm_Main_SuspensionWindow
                ' IsCloseThisForm is reset to False before every Show, so a value left over from
                ' an earlier close does not carry into the new showing.
                .IsCloseThisForm = False
                .Show()
            End With
        End Sub
    End Class
End Namespace

Public NotInheritable Class AppControl
    ''' <summary>
    ''' runState is ignored; the result is simply "not logged in". Whatever ScreenCheck.IsLimited
    ''' passes as ModuleKey therefore has no effect either.
    ''' </summary>
    Public Shared Function Is_Restricted(ByVal runState As Object) As Boolean
        Return Not mdl_Main.User_Is_Logged_In()
    End Function

    Public Shared Sub Handle_Restricted()
        mdl_Main.Login_Form_Show()
    End Sub

    Public Shared Sub CloseAllForm()
        ' CloseSonForm gets True here, while Frm_Main's close-all menu passes False. What the flag
        ' selects is decided inside CloseSonForm.
        FormManagement.FormRoutines.CloseSonForm(True)
    End Sub
End Class

Public NotInheritable Class GlobalVariables
    Public Shared runState As Object

    Public Shared ReadOnly Property userRights As clsUserInfo
        Get
            Return SharedState.GlobalDefinitions.UserInfo
        End Get
    End Property

    Public Shared ReadOnly Property registration As clsProductRegInfo
        Get
            Return SharedState.GlobalDefinitions.ProductRegInfo
        End Get
    End Property
End Class

Public NotInheritable Class ScreenCheck
    Public Shared Function IsLimited(ByVal ModuleKey As Object) As Boolean
        Return AppControl.Is_Restricted(ModuleKey)
    End Function

    Public Shared Sub HandleLimited()
        AppControl.Handle_Restricted()
    End Sub
End Class


Public NotInheritable Class ContactUnit
    Public Shared Sub Contact_Me(ByVal my_mail As Object, ByVal my_subject As Object, ByVal my_body As Object)
        ' The three values are passed unchanged to the ContactMe object held in GlobalDefinitions.
        SharedState.GlobalDefinitions.ContactMe.Contact_Me(my_mail, my_subject, my_body)
    End Sub
End Class



Public NotInheritable Class GlobalUnit
    Public Shared Function isAppForegroundWindow() As Boolean
        ' Form.ActiveForm is Nothing when none of this application's forms is the active window.
        ' True therefore means some form of the application has focus, not necessarily the main
        ' window.
        Return Form.ActiveForm IsNot Nothing
    End Function
End Class

Public NotInheritable Class Public_Store_Info
    ''' <summary>
    ''' Frm_Main.Refresh_BackgroundSound_State writes this: True only while the player is playing.
    ''' </summary>
    Public Shared Background_Sound As Boolean
End Class

Public NotInheritable Class GlobalVars
    Public Shared CurrentAccountBook As String = ""
    ''' <summary>
    ''' Typed Object; RefreshTodayData stores whatever getTodayGongli returns here, without
    ''' conversion.
    ''' </summary>
    Public Shared LastGongliDate As Object
    Public Shared ReminderTime As String = ""
    Public Shared RunMode As String = ""

    Public Shared ReadOnly Property CalendarHelper As clsHuangLi
        Get
            Return SharedState.GlobalDefinitions.HuangLi
        End Get
    End Property

    Public Shared ReadOnly Property HolidayHelper As clsHoliday
        Get
            Return SharedState.GlobalDefinitions.Holiday
        End Get
    End Property

    Public Shared ReadOnly Property SubjectManager As clsPayoutInfo
        Get
            Return SharedState.GlobalDefinitions.PayoutInfo
        End Get
    End Property

    Public Shared ReadOnly Property BudgetManager As clsBudgetInfo
        Get
            Return SharedState.GlobalDefinitions.BudgetInfo
        End Get
    End Property

    Public Shared ReadOnly Property PlanManager As clsShouZhiPlanInfo
        Get
            Return SharedState.GlobalDefinitions.ShouZhiPlanInfo
        End Get
    End Property

    Public Shared ReadOnly Property AccountManager As clsBankSaveInfo
        Get
            Return SharedState.GlobalDefinitions.BankSaveInfo
        End Get
    End Property
End Class

Public NotInheritable Class MainTasks
    Public Shared Sub RefreshTodayData()
        ' Today's value is cached in GlobalVars.LastGongliDate. Readers get the value from the
        ' most recent call, not one computed live.
        GlobalVars.LastGongliDate = GlobalVars.CalendarHelper.getTodayGongli()
    End Sub

    Public Shared Sub RefreshAccounts()
    End Sub

    Public Shared Sub ClearWarnings()
    End Sub

    Public Shared Sub CheckReminders()
    End Sub

    Public Shared Sub SyncData()
    End Sub

    Public Shared Sub BackupData()
        SystemRoutines.AppRoutines.KSAutoBackup()
    End Sub

    Public Shared Function IsBlankValue(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Shared Function CheckPending() As Boolean
        Return False
    End Function
End Class

Public NotInheritable Class ViewRefresh
    Public Shared Sub RefreshViews()
        ' Only a visible home page is refreshed. A hidden one keeps its old data until Show_Data
        ' is called again.
        If My.Forms.Frm_Main_Home_Page.Visible Then My.Forms.Frm_Main_Home_Page.Show_Data()
    End Sub
End Class
