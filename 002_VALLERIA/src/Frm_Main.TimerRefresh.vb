' Runs the main window's periodic refresh, meant to be called on each timer tick. It updates the
' memory label and title, then runs a once-per-day refresh when the calendar date changes. It also
' refreshes accounts at set clock times, syncs and backs up on even hours, and shows tray balloon
' tips at most every four hours. Last, it closes the date tip window after a few seconds. The
' three TimerTick fields carry state from one tick to the next, and every step sits in one Try, so
' a failure skips the rest of that tick.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    '关闭当前窗体的状态
    Dim Home_Page_Closing_Form_Status As Boolean
    ''' <summary>
    ''' Read as a date by the tip-closing step at the end; while it holds no valid date, that window
    ''' is never closed by this code.
    ''' </summary>
    Dim TimerTick_Last_IsDate_Retry_Value As Object
    ''' <summary>
    ''' Time of the last balloon-tip check, compared against now to space checks four hours apart.
    ''' </summary>
    Dim TimerTick_Last_IsDate_lbl_tomorrow_Value As DateTime
    Dim TimerTick_Last_Timer_mem_LstNetSpeed_Value As String

    Private Sub Timer_Refresh_Work()
        Dim now_time As Date
        Dim Today_Gongli As Object
        Dim Remind_Time As String
        Dim Remind_Now As Boolean
        Dim Time_Switch As Boolean
        Dim Sec_Cha As Integer
        Dim move_Length As Object
        Dim mycount As Object
        Dim Title_Text As Object
        Dim Remind_Hour As String
        Dim Remind_Minute As String
        Dim Remind_Times As String()
        Dim Every_14_Day As Boolean
        Dim Tip_Text As String
        Dim Tip_Text_1 As String
        Dim Show_Sec As Integer
        Dim Home_Page As Frm_Main_Home_Page
        Dim Suspension_Window As Frm_Main_SuspensionWindow
        Dim Suspension_Window_1 As Frm_Main_SuspensionWindow
        Dim Notify_Icon_0 As NotifyIcon
        Dim Notify_Icon_1 As NotifyIcon
        Dim Notify_Date_Tip As Frm_Notify_Date_Tip
        Try
            TimerTick_Last_Timer_mem_LstNetSpeed_Value = getMemoryInfor()   '获取内存
            mycount = TimerTick_Last_Timer_mem_LstNetSpeed_Value
            ' Width in characters available for the memory text, with roughly 10 pixels per
            ' character. For example, with Width 1000 and the panel at 460, the result is Int((860
            ' - 460) / 10) = 40 characters.
            move_Length = Int((Me.Width * 0.86 - Panel_News_Message.Width) / 10)
            ' Clamped so that Mid and Space never receive a negative count when the panel is wider
            ' than 86% of the form.
            If move_Length < 0 Then move_Length = 0
            ' Pads or cuts the text to exactly move_Length characters, so the label keeps a fixed
            ' width from tick to tick.
            If Len(mycount) * 1 >= move_Length * 1 Then
                mycount = Mid(mycount, 1, move_Length) + ""
            Else
                mycount = mycount & Space(move_Length - Len(mycount))
            End If
            lbl_Memory_Utility.Text = mycount

            Title_Text = "" + GlobalVars.CurrentAccountBook + ""
            Me.Text = Title_Text
            Update_Status_Info()

            Today_Gongli = GlobalVars.CalendarHelper.getTodayGongli()
            ' Runs the whole day-change refresh whenever today's date differs from the stored last
            ' date.
            If Today_Gongli <> GlobalVars.LastGongliDate Then
                GlobalVars.HolidayHelper.getThisYearHoliday()
                MainTasks.RefreshTodayData()
                MainTasks.RefreshAccounts()
                ViewRefresh.RefreshViews()
                ' Warnings, plans, transfers, reminders, sync and backup run only when no login
                ' window is showing.
                If Not My.Forms.Frm_Login.Visible Then
                    MainTasks.ClearWarnings()
                    GlobalVars.SubjectManager.Clear_Subject_Warning()
                    GlobalVars.BudgetManager.Clear_Budget_Warning()
                    GlobalVars.PlanManager.executePlan()
                    GlobalVars.AccountManager.Auto_Transfer_Save()
                    GlobalVars.AccountManager.creditRepaymentAlarm()
                    MainTasks.CheckReminders()
                    MainTasks.SyncData()
                    MainTasks.BackupData()
                End If
                Home_Page = My.Forms.Frm_Main_Home_Page
                If Home_Page.Visible Then
                    Home_Page.Show_Data()   '更新交易的数据
                End If
                Home_Page = Nothing
                Suspension_Window = My.Forms.Frm_Main_SuspensionWindow
                If Suspension_Window.Visible Then
                    Suspension_Window.LunLiudisplayInfo()
                End If
                Suspension_Window = Nothing
            End If

            now_time = Now
            Remind_Time = GlobalVars.ReminderTime
            Remind_Now = False
            ' All of these checks require second 0, so a tick that misses the exact second also
            ' misses the event for that day.
            Time_Switch = Hour(now_time) = 23 And Minute(now_time) = 0 And Second(now_time) = 0 And Not (GlobalVars.RunMode = "")
            If Not MainTasks.IsBlankValue(Remind_Time) Then
                Remind_Times = Split(Remind_Time, "")
                Remind_Hour = Remind_Times(0)
                Remind_Minute = Remind_Times(1)
                ' The hour and minute strings are compared with Integer values by loose VB
                ' conversion, so "08" matches hour 8.
                If Hour(now_time) = Remind_Hour And Minute(now_time) = Remind_Minute And Second(now_time) = 0 And Not (GlobalVars.RunMode = "") Then
                    Remind_Now = True
                End If
            End If
            If Time_Switch Or Remind_Now Then
                MainTasks.RefreshAccounts()
                ViewRefresh.RefreshViews()
                Suspension_Window_1 = My.Forms.Frm_Main_SuspensionWindow
                If Suspension_Window_1.Visible Then
                    Suspension_Window_1.LunLiudisplayInfo()
                End If
                Suspension_Window_1 = Nothing
            End If

            ' Holds at 0:00, 2:00 and so on through 22:00.
            Time_Switch = Hour(now_time) Mod 2 = 0 And Minute(now_time) = 0 And Second(now_time) = 0
            If Time_Switch Then
                If Not My.Forms.Frm_Login.Visible Then
                    MainTasks.SyncData()
                    MainTasks.BackupData()
                End If
            End If

            Sec_Cha = DateDiff(DateInterval.Second, TimerTick_Last_IsDate_lbl_tomorrow_Value, now_time)
            ' The tips are checked once at least 14400 seconds (4 hours) have passed since the
            ' stored time. Each check resets that time to Now, so the next chance comes 4
            ' hours later.
            If Sec_Cha >= 14400 Then
                ' True only on the 7th, 14th, 21st and 28th of the month.
                Every_14_Day = (DateAndTime.Day(Today) = 7 Or DateAndTime.Day(Today) = 14 Or DateAndTime.Day(Today) = 21 Or DateAndTime.Day(Today) = 28)
                If Every_14_Day AndAlso MainTasks.CheckPending() Then
                    Notify_Icon_0 = NotifyIcon1
                    Tip_Text = ""
                    Tip_Text += Environment.NewLine
                    Tip_Text += ""
                    Notify_Icon_0.BalloonTipText = Tip_Text
                    Notify_Icon_0.BalloonTipTitle = ""
                    Notify_Icon_0.ShowBalloonTip(40)
                    Notify_Icon_0 = Nothing
                    ' Each branch resets the stored time, so tips are considered at most once per
                    ' four hours, whether or not one is shown.
                    TimerTick_Last_IsDate_lbl_tomorrow_Value = Now
                ElseIf Not Me.Visible Then
                    Notify_Icon_1 = NotifyIcon1
                    Tip_Text_1 = ""
                    Tip_Text_1 += Environment.NewLine
                    Tip_Text_1 += ""
                    Notify_Icon_1.BalloonTipText = Tip_Text_1
                    Notify_Icon_1.BalloonTipTitle = ""
                    Notify_Icon_1.ShowBalloonTip(20)
                    Notify_Icon_1 = Nothing
                    TimerTick_Last_IsDate_lbl_tomorrow_Value = Now
                Else
                    TimerTick_Last_IsDate_lbl_tomorrow_Value = Now
                End If
            End If

            Notify_Date_Tip = My.Forms.Frm_Notify_Date_Tip
            If Notify_Date_Tip.Visible Then
                If IsDate(TimerTick_Last_IsDate_Retry_Value) Then
                    ' Seconds since the stored time. For example, 10:00:00 stored and 10:00:04 now
                    ' gives 4, which is more than 3, so the window closes.
                    Show_Sec = DateDiff(DateInterval.Second, CDate(TimerTick_Last_IsDate_Retry_Value), now_time)
                    If Show_Sec > 3 Then
                        Notify_Date_Tip.Close()
                        Home_Page_Closing_Form_Status = True
                    End If
                End If
            End If
            Notify_Date_Tip = Nothing
        Catch ex As Exception
            ' Any exception shows a warning box with its message, and the remaining steps of this
            ' tick are skipped.
            MsgBox("系统初时化出现错误 " + ex.Message, MsgBoxStyle.Exclamation, "严重")
        End Try
    End Sub

End Class
