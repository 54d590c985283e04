' Holds the main form's menu handlers that open the statistics, diary and reminder windows, plus
' mouse handlers for the tray notify icon and buttons for background sound and time speech. Each
' menu handler first calls Check_Lic_Is_Valid and leaves through Handle_Invalid_Lic if that fails.
' It then passes the target form's Name to CurrUser.User_Operation_Allowed before showing the
' form. The calendar diary also requires ProductReg registration. The notify icon's MouseUp sets
' NotifyForm_Popup_Enabled, which decides whether the next MouseDown pops up Frm_Notify_Date_Tip,
' and both handlers stamp Last_Popup_Form_Time with Now.
Partial Public Class Frm_Main
    Inherits Form

    ''' <summary>
    ''' Holds the time of the last popup or popup-state change, written as Now (a boxed Date) by the
    ''' notify-icon mouse handlers.
    ''' </summary>
    Dim Last_Popup_Form_Time As Object
    ''' <summary>
    ''' Defaults to False. A single left-click MouseUp sets it True, and any other MouseUp sets it
    ''' False; MouseDown shows the tip window only while it is True.
    ''' </summary>
    Dim NotifyForm_Popup_Enabled As Boolean

#Region "菜单项"

    Private Sub btn_Mnu_PayoutStatPeriodCompare_Click(d As Object,
                e As EventArgs) Handles MenuPayoutCompareInPeriod.Click

        If Check_Lic_Is_Valid() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Handle_Invalid_Lic()
            Exit Sub
        End If

        ' Permission is keyed by the target form's Name, so renaming a form changes which
        ' permission entry applies.
        If CurrUser.User_Operation_Allowed(Frm_Payout_Period_Compare_Stat.Name) = False Then

            MsgBox("", MsgBoxStyle.Exclamation, "")

        Else
            ' The last-operation time is updated only when the form actually opens, not on a
            ' refused attempt.
            Update_Last_Operation_Time()
            ShowForm(Frm_Payout_Period_Compare_Stat)
        End If


    End Sub

    Private Sub btn_Mnu_PayoutStatSubject_Click(d As Object,
              e As EventArgs) Handles MenuPayoutSubjectStat.Click

        If Check_Lic_Is_Valid() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Handle_Invalid_Lic()
            Exit Sub
        End If

        If CurrUser.User_Operation_Allowed(Frm_Payout_Subject_Stat.Name) = False Then

            MsgBox("", MsgBoxStyle.Exclamation, "")

        Else
            Update_Last_Operation_Time()
            ShowForm(Frm_Payout_Subject_Stat)
        End If


    End Sub



    Private Sub btn_Mnu_IncomeStatPeriodCompare_Click(d As Object,
                    e As EventArgs) Handles MenuIncomeCompareInPeriod.Click

        If Check_Lic_Is_Valid() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Handle_Invalid_Lic()
            Exit Sub
        End If

        If CurrUser.User_Operation_Allowed(Frm_Income_Period_Compare_Stat.Name) = False Then

            MsgBox("", MsgBoxStyle.Exclamation, "")

        Else
            Update_Last_Operation_Time()
            ShowForm(Frm_Income_Period_Compare_Stat)
        End If

    End Sub

    Private Sub btn_Mnu_IncomeStatSubject_Click(d As Object,
                 e As EventArgs) Handles MenuIncomeSubjectStat.Click

        If Check_Lic_Is_Valid() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Handle_Invalid_Lic()
            Exit Sub
        End If

        If CurrUser.User_Operation_Allowed(Frm_Income_Subject_Stat.Name) = False Then

            MsgBox("", MsgBoxStyle.Exclamation, "")

        Else
            Update_Last_Operation_Time()
            ShowForm(Frm_Income_Subject_Stat)
        End If


    End Sub


    Private Sub btn_Mnu_TodayReMind_Click(d As Object,
       e As EventArgs) Handles MenuCalendarDiary.Click

        If Check_Lic_Is_Valid() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Handle_Invalid_Lic()
            Exit Sub
        End If

        ' Unlike the other items, the diary also needs product registration, and an unregistered
        ' user is sent to the registration form instead.
        If ProductReg.Product_Is_Registration() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            OpenForm(Frm_ProductRegister)
            Exit Sub
        End If

        If CurrUser.User_Operation_Allowed(Frm_Calendar_Diary.Name) = False Then

            MsgBox("", MsgBoxStyle.Exclamation, "")

        Else
            ' This path opens through OpenForm and does not call Update_Last_Operation_Time,
            ' unlike the statistics items, which use ShowForm.
            OpenForm(Frm_Calendar_Diary)
        End If

    End Sub

    Private Sub btn_Mnu_ReMindMgr_Click(d As Object,
       e As EventArgs) Handles MenuAffairsRemind.Click


        If Check_Lic_Is_Valid() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Handle_Invalid_Lic()
            Exit Sub
        End If

        If CurrUser.User_Operation_Allowed(Frm_Affairs_Remind_Mgr.Name) = False Then

            MsgBox("", MsgBoxStyle.Exclamation, "")

        Else
            OpenForm(Frm_Affairs_Remind_Mgr)


        End If
    End Sub


    ''' <summary>
    ''' Restarts background sound while the window is minimized. Any playing sound is stopped first,
    ''' then current.mp3 from the BackSound folder is played, and the stored sound state is
    ''' refreshed only when the saved Background_Sound setting is on.
    ''' </summary>
    Private Sub RefreshLFM(d As Object,
        e As EventArgs)
        Dim strSoundFile As String
        Try


            If Me.WindowState = FormWindowState.Minimized Then

                StopBackgroundSound()

                ' gcurExeFolder is concatenated directly, so it must end with a path separator for
                ' this to form a valid path.
                strSoundFile = gcurExeFolder & "BackSound\current.mp3"
                PlayBackgroundSound(strSoundFile, False, False)

                If Public_Store_Info.Background_Sound = True Then
                    Refresh_BackgroundSound_State()
                End If

            End If


        Catch ex As Exception
            MsgBox("更新最后操作信息时出现错误 :  " & ex.Message, MsgBoxStyle.Exclamation, "错误")

        End Try
    End Sub

#End Region

    Private Sub Btn_Speech_Click(d As Object,
        e As EventArgs) Handles MenuSpeechClockOnTime.Click

        ' The menu item and the context-menu item both call CurrTimeSpeech, so they announce the
        ' time identically.
        CurrTimeSpeech()


    End Sub

    Private Sub Btn_SpeechNow_Click(d As Object,
        e As EventArgs) Handles cmTimeSpeech.Click

        CurrTimeSpeech()

    End Sub

    Private Sub Btn_RefreshVara_Click(d As Object,
      e As EventArgs)

        Refresh_Vara()

    End Sub

    Private Sub btn_RefreshLastOpInfo_Click(d As Object,
     e As EventArgs)

        Refresh_Login_Logout_Info()

    End Sub

    Private Sub Btn_RefreshStatus_Click(d As Object,
     e As EventArgs)

        Refresh_Status_Info()

    End Sub

    Private Sub Btn_PlayBackGroundSound_Click(d As Object,
     e As EventArgs) Handles cmMusicPlay.Click
        PlayBackgroundSound("", False, False)
    End Sub

    Private Sub Btn_PauseBackGroundSound_Click(d As Object,
     e As EventArgs) Handles cmMusicPause.Click
        PauseBackgroundSound()
    End Sub

    Private Sub Btn_StopBackGroundSound_Click(d As Object,
           e As EventArgs) Handles cmMusicStop.Click
        StopBackgroundSound()
    End Sub


    Private Sub Btn_NotifyForm_mousedown(d As Object,
       e As MouseEventArgs) Handles JALTAZO_Notify.MouseDown
        Try


            ' A paused state blocks the popup before the enabled flag is even checked.
            If IsPausePopNotifyForm = True Then Exit Sub


            '弹出事物提醒窗
            Dim blnFormIsHaided As Boolean
            Dim FrmNotifyDateTip As Frm_Notify_Date_Tip

            If NotifyForm_Popup_Enabled = False Then Exit Sub

            ' This is the form's default instance, so showing it here and closing it in MouseUp
            ' act on the same window; after Close, the next reference yields a fresh instance.
            FrmNotifyDateTip = Frm_Notify_Date_Tip
            blnFormIsHaided = Not FrmNotifyDateTip.Visible

            ' The window is shown only while hidden, so repeated presses while it is open neither
            ' reshow it nor move the timestamp.
            If blnFormIsHaided = True Then
                '最后弹出时间
                Last_Popup_Form_Time = Now
                FrmNotifyDateTip.Show()
            End If

            FrmNotifyDateTip = Nothing


        Catch ex As Exception
            MsgBox("显示事物提醒窗出现错误:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

    Private Sub Btn_NotifyForm_mouseup(d As Object,
      e As MouseEventArgs) Handles JALTAZO_Notify.MouseUp

        Try
            ' MouseDown fires before MouseUp, so a single left click arms the popup for the next
            ' press rather than the current one. A double click reports Clicks as 2 and falls
            ' through to the branch below.
            If e.Button = MouseButtons.Left And e.Clicks < 2 Then

                NotifyForm_Popup_Enabled = True

                '最后弹出时间
                Last_Popup_Form_Time = Now

                Exit Sub


            End If

            Dim FrmNotifyDateTip As Frm_Notify_Date_Tip
            Dim blnFormIsShown As Boolean

            ' Right or middle clicks and double clicks disable the popup and close the tip window
            ' if it is visible.
            NotifyForm_Popup_Enabled = False

            '最后弹出时间
            Last_Popup_Form_Time = Now

            FrmNotifyDateTip = Frm_Notify_Date_Tip
            blnFormIsShown = FrmNotifyDateTip.Visible
            If blnFormIsShown = True Then
                FrmNotifyDateTip.Close()
            End If
            FrmNotifyDateTip = Nothing


        Catch ex As Exception
            MsgBox("隐藏事物提醒窗出现错误:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

End Class
