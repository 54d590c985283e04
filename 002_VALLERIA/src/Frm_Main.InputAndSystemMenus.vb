Imports System.Drawing
Imports System.Data.SqlClient
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports VALLERIA.Public_Sub_Module
Imports VALLERIA.Public_Function
Imports VALLERIA.Main_Start_Mod


Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

#Region " Menu Input "


    ''' <summary>
    ''' Every management handler keeps the same order: check that a database is chosen, then check
    ''' the user's permission, then run CheckMeterProcessStatusBeforeOper, then open the screen. New
    ''' handlers should follow this order.
    ''' </summary>
    Private Sub mni_InputMeter_Click(sender As System.Object, e As System.EventArgs) Handles MenuWaterOil.Click

        ' If no database is chosen, the chooser opens and the handler exits. The requested screen
        ' is not opened afterwards, so the user has to pick the menu item again.
        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        ' The right is looked up by the form's Name, so renaming a form changes which permission
        ' guards it. The permission check runs only after a database is chosen.
        If g_Current_User.User_Operation_Allowed(Frm_Meter_Record_Mgr.Name) = False Then
            MsgBox("您没有抄表器操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        ' The handler never checks an outcome from CheckMeterProcessStatusBeforeOper, so
        ' OpenFormMutual runs next in every case unless that call throws; anything that must block
        ' the screen has to throw or be moved into a tested condition.
        CheckMeterProcessStatusBeforeOper()


        ' The form passed here is the same default instance whose Name was used for the permission
        ' lookup above, so the right checked and the screen opened always match.
        OpenFormMutual(Frm_Meter_Record_Mgr)

    End Sub

    ''' <summary>
    ''' The fixed asset screen repeats the meter handler's sequence exactly; only the form and the
    ''' permission message differ.
    ''' </summary>
    Private Sub mni_FixedAssets_Click(sender As Object, e As EventArgs) Handles MenuFixedAsset.Click
        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_FixedAssets_Mgr.Name) = False Then
            MsgBox("您没有固定资产操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()

        OpenFormMutual(Frm_FixedAssets_Mgr)
    End Sub

    ''' <summary>
    ''' This one handler serves both the menu item and the toolbar button, so either entry point
    ''' gets the same database, permission and status checks with no second copy to keep in step.
    ''' </summary>
    Private Sub mni_Family_Member_Click(sender As System.Object, e As System.EventArgs) Handles MenuFamilyMemberSetting.Click, ToolMemberSetting.Click

        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_Family_Member_Mgr.Name) = False Then
            MsgBox("您没有家庭成员操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()

        OpenFormMutual(Frm_Family_Member_Mgr)

    End Sub

    ''' <summary>
    ''' The bank card screen uses the standard sequence; as in the other handlers, a failed check
    ''' leaves any already open instance of the form untouched.
    ''' </summary>
    Private Sub mni_BankCardMgr_Click(sender As System.Object, e As System.EventArgs) Handles MenuBankCardSetting.Click


        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_Bank_Card_Mgr.Name) = False Then
            MsgBox("您没有银行卡操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()

        OpenFormMutual(Frm_Bank_Card_Mgr)

    End Sub

#End Region

#Region " Menu Synthesize "

    ''' <summary>
    ''' This setup screen follows the standard order of database check, permission check, status
    ''' check, then open.
    ''' </summary>
    Private Sub mni_FixedAssetCategory_Click(sender As Object, e As EventArgs) Handles MenuFixedCategorySetting.Click
        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_FixedAsset_Category_Mgr.Name) = False Then
            MsgBox("您没有固定资产类别操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()

        OpenFormMutual(Frm_FixedAsset_Category_Mgr)
    End Sub

    ''' <summary>
    ''' The holiday settings screen keeps the standard order. Here the status check and the open
    ''' call sit on adjacent lines with nothing between them.
    ''' </summary>
    Private Sub mni_HolidaySetting_Click(sender As System.Object, e As System.EventArgs) Handles MenuHolidaySetting.Click

        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_Holiday_Setting_Mgr.Name) = False Then
            MsgBox("您没有假期设置操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()
        OpenFormMutual(Frm_Holiday_Setting_Mgr)

    End Sub

    ''' <summary>
    ''' The log screen is guarded by its own permission entry, keyed on Frm_SystemLog_Mgr.Name, so a
    ''' user may be allowed other screens yet refused this one.
    ''' </summary>
    Private Sub mni_SystemLogMgr_Click(sender As System.Object, e As System.EventArgs) Handles MenuSystemOperateLog.Click
        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_SystemLog_Mgr.Name) = False Then
            MsgBox("您没有日志操作管理权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()
        OpenFormMutual(Frm_SystemLog_Mgr)


    End Sub


#End Region

#Region " Menu System "

    ''' <summary>
    ''' The user management screen uses the standard checks. Its permission is separate from the
    ''' rights setting screen's, so a user can manage people without being able to grant rights.
    ''' </summary>
    Private Sub mni_UserMgr_Click(sender As System.Object, e As System.EventArgs) Handles MenuUserMgr.Click
        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        If g_Current_User.User_Operation_Allowed(Frm_User_Mgr.Name) = False Then
            MsgBox("您没有人员管理操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        CheckMeterProcessStatusBeforeOper()
        OpenFormMutual(Frm_User_Mgr)

    End Sub

    ''' <summary>
    ''' The backup, restore, settings and tool handlers make no database or permission check of
    ''' their own before calling their Show routines.
    ''' </summary>
    Private Sub mni_MeterDataBackup_Click(sender As System.Object, e As System.EventArgs)
        ' No Try block surrounds this call, so an exception from the Show routine leaves the click
        ' handler unhandled; the same holds for each of the one-line handlers below.
        ShowMeterDataBackup()
    End Sub

    Private Sub mni_DataRecover_Click(sender As System.Object, e As System.EventArgs)
        ShowMeterDataRecover()
    End Sub

    Private Sub mni_BasicSysSetting_Click(sender As System.Object, e As System.EventArgs)
        ShowBasicSysSetting()
    End Sub

    Private Sub mni_SystemTool1_Click(sender As System.Object, e As System.EventArgs)
        ShowSystemTool1()
    End Sub

    Private Sub mni_SystemTool2_Click(sender As System.Object, e As System.EventArgs)
        ShowSystemTool2()
    End Sub

    Private Sub mni_SystemTool3_Click(sender As System.Object, e As System.EventArgs)
        ShowSystemTool3()
    End Sub

    ''' <summary>
    ''' This screen skips CheckMeterProcessStatusBeforeOper, which every other management screen
    ''' runs. It also opens through OpenFormDialog rather than OpenFormMutual.
    ''' </summary>
    Private Sub mni_UserOperationRight_Click(sender As Object, e As EventArgs) Handles MenuUserRightMgr.Click
        ' The database check here matches the other handlers: on failure the chooser opens and
        ' this screen is not shown afterwards.
        If Not ChoseSQLBeforeFormOpen() Then
            MsgBox("请先选择数据库.", MsgBoxStyle.Exclamation, "错误")
            OpenSQLChoseForm()
            Exit Sub
        End If

        ' The rights screen is guarded by its own entry, keyed on Frm_User_Right_Setting.Name, so
        ' granting rights needs a permission distinct from managing users.
        If g_Current_User.User_Operation_Allowed(Frm_User_Right_Setting.Name) = False Then
            MsgBox("您没有授权操作权限.", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If

        ' Nothing runs between the permission check and this call, so once a database is chosen
        ' and the right is held, the form opens directly.
        OpenFormDialog(Frm_User_Right_Setting)


    End Sub

#End Region
End Class
