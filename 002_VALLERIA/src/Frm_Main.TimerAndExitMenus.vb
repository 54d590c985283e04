' Drives the main window's periodic housekeeping and its exit, user-switch and tool menu handlers.
' One timer tick handler uses a shared counter to decide what work runs on each tick. Each tick
' may show the login dialog and refresh its clock. Every fifth tick it refreshes status, runs
' timed tasks and updates or closes the reminder windows by elapsed time. Every hundredth tick it
' releases memory. The menu and toolbar handlers check in order that an operator is logged in,
' then product registration where required, then the user's right to the target form, before
' opening that form.
Imports System.Drawing.Printing '打印类
Imports System.Drawing '亦可用于打印类
Imports System.IO.Ports '用于串口通讯类
Imports Microsoft.Win32
Imports ADODB
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Devices
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tick counter behind the periodic work. Ticks 0, 5 and 10 run the five-tick block, and tick
    ''' 100 runs both blocks. It is reset above 99999999, so Integer never overflows.
    ''' </summary>
    Private Frm_Main_Close_TickCount As Integer

    '主窗体定时器
    Private Sub Timer1_Tick(ByVal d As Object, ByVal e As System.EventArgs) Handles JALTAZO_Timer.Tick
        Try
            '计数器过大时归零
            If Frm_Main_Close_TickCount > 99999999 Then Frm_Main_Close_TickCount = 0
            '需要重新登录时隐藏主窗体，显示登录窗体
            If App_Login_Show_State = 100 Then
                ' A value of 100 requests a fresh login. The state is set back to 1 only after the
                ' modal dialog returns, so the login is shown once per request.
                Me.Visible = False
                Dim FrmLogin As Frm_Login
                FrmLogin = Frm_Login
                ' ShowDialog runs its own message loop, so this timer keeps ticking while the
                ' dialog is open. The Visible check stops those ticks from opening the dialog a
                ' second time.
                If Not FrmLogin.Visible Then
                    FrmLogin.ShowDialog()
                    FrmLogin.Activate()
                End If
                ' Clears only the local variable, not the form's default instance, which later
                ' ticks fetch again.
                FrmLogin = Nothing
                App_Login_Show_State = 1
            End If
            '登录窗体显示时刷新时间
            Dim FrmLoginTime As Frm_Login
            FrmLoginTime = Frm_Login
            If FrmLoginTime.Visible Then
                FrmLoginTime.DisplayDateTime()
            End If
            FrmLoginTime = Nothing
            '每5次执行一次检查
            If Frm_Main_Close_TickCount Mod 5 = 0 Then
                Refresh_Main_Status()
                Check_Timed_Tasks()
                '提醒窗体显示时刷新提醒信息
                Dim FrmNotifyDateTip As Frm_Notify_Date_Tip
                FrmNotifyDateTip = Frm_Notify_Date_Tip
                If FrmNotifyDateTip.Visible Then
                    FrmNotifyDateTip.getNotifyTipInfo()
                End If
                FrmNotifyDateTip = Nothing
                '日记窗体显示时刷新日期
                Dim FrmCalendarDiary As Frm_Calendar_Diary
                FrmCalendarDiary = Frm_Calendar_Diary
                If FrmCalendarDiary.Visible Then
                    FrmCalendarDiary.lbTime.Text = Format(Now, "yyyy-MM-dd") & " " & Get_Hour_Name(Hour(Now))
                End If
                FrmCalendarDiary = Nothing
                '节假日提醒窗体超过40秒自动关闭
                Dim FrmHolidayWarning As Frm_Holiday_Warning
                FrmHolidayWarning = Frm_Holiday_Warning
                ' Both flags must hold, and currTime must be set when the window opens. Elapsed
                ' seconds are measured from currTime.
                If FrmHolidayWarning.Visible And FrmHolidayWarning.isCurrFormLoadAndOpened Then
                    Dim h As Integer = CInt(DateDiff(DateInterval.Second, FrmHolidayWarning.currTime, Now))
                    ' The window is checked only every fifth tick, so it closes at the first check
                    ' after 40 seconds, not at exactly 40.
                    If h > 40 Then
                        FrmHolidayWarning.Close()
                    End If
                End If
                FrmHolidayWarning = Nothing
                '存款提醒窗体超过30秒自动关闭
                Dim FrmBankSaveWarning As Frm_Bank_Save_Warning
                FrmBankSaveWarning = Frm_Bank_Save_Warning
                If FrmBankSaveWarning.Visible And FrmBankSaveWarning.isCurrFormLoadAndOpened Then
                    '计算上次操作时间至今已超多少秒
                    Dim m_time_sec As Integer = CInt(DateDiff(DateInterval.Second, FrmBankSaveWarning.currTime, Now))
                    ' The same pattern as the holiday window: seconds since currTime, and the
                    ' window closes at the first check past 30.
                    If m_time_sec > 30 Then
                        FrmBankSaveWarning.Close()
                    End If
                End If
                FrmBankSaveWarning = Nothing
                '详细信息窗体
                Dim FrmCalendarMoreDetail As Frm_Calendar_More_Detail
                FrmCalendarMoreDetail = Frm_Calendar_More_Detail
                If FrmCalendarMoreDetail.Visible Then
                    ' The form sets isCloseCurrForm itself, and the timer performs the actual
                    ' close.
                    If FrmCalendarMoreDetail.isCloseCurrForm Then
                        FrmCalendarMoreDetail.Close()
                    End If
                    If Not Is_Null_Or_Empty_Str(FrmCalendarMoreDetail.strCompletePercent) Then
                        ' The fixed start text is joined to the latest percentage, and the result
                        ' replaces the whole text box.
                        Dim str交班提示 As String = FrmCalendarMoreDetail.rtInfoStart + FrmCalendarMoreDetail.strCompletePercent
                        FrmCalendarMoreDetail.rtbDataView.Text = str交班提示
                        FrmCalendarMoreDetail.rtbDataView.Refresh()
                        If InStr(FrmCalendarMoreDetail.strCompletePercent, "") > 0 Then
                            FrmCalendarMoreDetail.strCompletePercent = ""
                            FrmCalendarMoreDetail.rtbDataView.Text = FrmCalendarMoreDetail.rtDisplayString
                        End If
                    End If
                End If
                FrmCalendarMoreDetail = Nothing
                '延时关机提示窗体
                Dim FrmYanShiShutdownTip As Frm_YanShiShutdownTip
                FrmYanShiShutdownTip = Frm_YanShiShutdownTip
                If Not FrmYanShiShutdownTip.Visible Then
                    ' All three settings must be valid, so the timer stays inert until a delay and
                    ' shutdown type have been set.
                    If FrmYanShiShutdownTip.ShutAfterMinute > 0 And FrmYanShiShutdownTip.ShutAheadSecond >= 0 And Not (FrmYanShiShutdownTip.strShutdownType = "") Then
                        '重新计算时间
                        Dim intShutTimeDiff As Integer = CInt(DateDiff(DateInterval.Second, FrmYanShiShutdownTip.currSetShutdownTime, Now))
                        ' For example, a ShutAfterMinute of 3 needs 180 or more seconds since
                        ' currSetShutdownTime before the tip window shows. The tip is shown only
                        ' while it is hidden, so it is not shown again each check.
                        If intShutTimeDiff >= FrmYanShiShutdownTip.ShutAfterMinute * 60 Then
                            Frm_YanShiShutdownTip.Show()
                        End If
                    End If
                End If
                FrmYanShiShutdownTip = Nothing
            End If
            '每100次执行一次
            If Frm_Main_Close_TickCount Mod 100 = 0 Then
                ' Runs on tick 0 as well, which is the first tick after start or after a reset.
                Release_Memory()
            End If
            ' The increment comes last, so the first tick (count 0) runs both the 5-tick and the
            ' 100-tick work. If an exception is thrown first, the handler below advances the
            ' count instead and pauses the timer while the message is shown.
            Frm_Main_Close_TickCount = Frm_Main_Close_TickCount + 1
        Catch ex As Exception
            Frm_Main_Close_TickCount = Frm_Main_Close_TickCount + 1
            Dim tmr As System.Windows.Forms.Timer = TryCast(d, System.Windows.Forms.Timer)
            ' MsgBox pumps messages too. Without disabling the timer, new ticks could fail again
            ' and stack more boxes.
            If tmr IsNot Nothing Then tmr.Enabled = False
            MsgBox("定时器运行过程中遇到错误，原因：" + ex.Message, MsgBoxStyle.Exclamation, "")
            If tmr IsNot Nothing Then tmr.Enabled = True
        End Try
    End Sub

    Private Sub Menu_Exit_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        Try
            ' Any exception raised while closing, for example by closing handlers, is ignored, and
            ' the window stays as it was.
            Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Btn_Exit_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolExitSystem.Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    '更换用户
    Private Sub Menu_Switch_User_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuLogin.Click, cmLogOut.Click
        ' The flag is set before the form hides and the login dialog opens, so any code that runs
        ' meanwhile sees a user switch rather than a first login.
        Set_User_Switch_Flag(True)
        Me.Visible = False
        ' Top-most is cancelled only when it is set, so the login dialog is not kept behind this
        ' window.
        If TopMost Then
            Cancel_TopMost()
        End If
        ' The current login is cleared before the dialog is shown, so the dialog starts with no
        ' user in session.
        Clear_Login_Info()
        Dim FrmLogin As Frm_Login
        FrmLogin = Frm_Login
        If Not FrmLogin.Visible Then
            FrmLogin.ShowDialog()
            FrmLogin.Activate()
        End If
        FrmLogin = Nothing
    End Sub

    ''' <summary>
    ''' This handler and the button handler below share one path into the system tool.
    ''' </summary>
    Private Sub Menu_System_Tool_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Open_System_Tool()
    End Sub

    Private Sub Btn_System_Tool_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Open_System_Tool()
    End Sub

    Private Sub Menu_Subject_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuSubjectSetting.Click
        ' Login is checked before rights, because User_Operation_Allowed takes the current user's
        ' rights.
        If Not Is_Operator_Logged() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Prompt_Operator_Login()
            Exit Sub
        End If
        ' Rights are looked up by the target form's Name.
        If Not Gbl_User_Right.User_Operation_Allowed(Frm_Subject.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' Only after both checks pass is the operation time recorded and the subject form opened
        ' maximized.
        Record_Operation_Time()
        Open_Single_Form_Max(Frm_Subject)
    End Sub

    ''' <summary>
    ''' The toolbar path to the subject form uses the same checks in the same order as the menu
    ''' handler.
    ''' </summary>
    Private Sub Btn_Subject_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolFinanceSubjectSetting.Click
        If Not Is_Operator_Logged() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Prompt_Operator_Login()
            Exit Sub
        End If
        If Not Gbl_User_Right.User_Operation_Allowed(Frm_Subject.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Record_Operation_Time()
        Open_Single_Form_Max(Frm_Subject)
    End Sub

    Private Sub Menu_About_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Open_Single_Form(Frm_About)
    End Sub

    '产品注册
    Private Sub Menu_ProductRegister_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' The form is refused only when the product is registered and not on trial. An
        ' unregistered or trial copy always reaches the registration form.
        If Gbl_Product_Reg.Product_Is_Registration() Then
            If Not Gbl_Product_Reg.Is_Product_Trial_Flag Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
        End If
        Open_Single_Form(Frm_ProductRegister)
    End Sub

    Private Sub Menu_Bank_Debt_Analysis_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuDebtCalc.Click
        If Not Is_Operator_Logged() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Prompt_Operator_Login()
            Exit Sub
        End If
        ' This entry adds a registration check between the login and rights checks. Unlike the
        ' subject handlers, it records no operation time and opens the form without maximizing it.
        If Not Gbl_Product_Reg.Product_Is_Registration() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Not Gbl_User_Right.User_Operation_Allowed(Frm_Bank_Debt_Analysis.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Open_Single_Form(Frm_Bank_Debt_Analysis)
    End Sub
End Class
