' Runs three jobs on the main form: a clock check that may open the talking-clock window, the
' start-up sequence of warnings and alarms, and the screen-lock action. Time_up reads one
' "##"-separated setting per interval and hands the captured time to the shared
' Frm_Speech_Clock_OnTime instance before showing or reinitialising it. InformationAndTipFormSet
' runs cleanup, warnings and alarm loading in a fixed order, then clears ModCls.IsLoading and
' activates the main form. CloseFrm closes visible photo and update windows before showing the
' lock form.
Imports System.Runtime.InteropServices.Marshal
Imports VALLERIA.ModCls
Imports VALLERIA.BorderlessFormsMod

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when the current second is 0. The ten-minute setting takes precedence: the
    ''' half-hour setting is read only if the ten-minute flag is off, and the hour setting only if
    ''' both are off and the minute is 0. At 14:30:00 with ten-minute off and half-hour on, the
    ''' half-hour branch shows the form. At 14:20:00 only the ten-minute setting is checked, because
    ''' 20 Mod 30 is not 0.
    ''' </summary>
    Private Sub Time_up()
        Try
            Dim Timestr() As Object
            Dim HourFlag As Object = ""
            Dim HalfHourFlag As Object = ""
            Dim TenMinFlag As Object = ""
            Dim CurrTime As Object
            Dim CurrHour As Object
            Dim CurrMin As Object
            Dim CurrSec As Object
            Dim KeyName As Object
            Dim Temp As Object
            Dim Frm_Speech_Clock_TenMin As Frm_Speech_Clock_OnTime
            Dim Frm_Speech_Clock_HalfHour As Frm_Speech_Clock_OnTime
            Dim Frm_Speech_Clock_Hour As Frm_Speech_Clock_OnTime

            ' Now is read once, so hour, minute, second and the time handed to the form all come
            ' from the same instant.
            CurrTime = Now
            CurrHour = Hour(CurrTime)
            CurrMin = Minute(CurrTime)
            CurrSec = Second(CurrTime)

            If CurrSec * 1 = 0 Then
                If (CurrMin * 1) Mod 10 = 0 Then
                    KeyName = TIME_UP_TEN_MIN
                    Temp = ModCls.psClsScr.GetInfo(FILE_CONFIG, SETTING, SPEECH_CLOCK_ON_TIME, KeyName)
                    If Not IsNothingOrEmpty(Temp) Then
                        ' The stored value is split on "##", and the second field is the on/off
                        ' flag. A value with no "##" has no index 1, so the exception goes to the
                        ' Catch and shows the error box.
                        Timestr = Split(Temp, "##")
                        TenMinFlag = Timestr(1)
                    End If
                    ' A missing setting or an empty flag counts as off. The Else branches below
                    ' then get their chance at the same minute.
                    If IsNothingOrEmpty(TenMinFlag) Then
                        TenMinFlag = False
                    End If

                    If TenMinFlag = True Then
                        ' All three branches use the single default instance from My.Forms.
                        ' MyCurrTime is set before initForm or Show, so the form works with the
                        ' time captured above rather than a later one.
                        Frm_Speech_Clock_TenMin = My.Forms.Frm_Speech_Clock_OnTime
                        Frm_Speech_Clock_TenMin.MyCurrTime = CurrTime
                        ' An already open form is reinitialised in place rather than shown a
                        ' second time.
                        If Frm_Speech_Clock_TenMin.isFrmSpeechClockOpened Then
                            Frm_Speech_Clock_TenMin.initForm()
                        Else
                            Frm_Speech_Clock_TenMin.Show()
                        End If
                        Frm_Speech_Clock_TenMin = Nothing
                    ElseIf (CurrMin * 1) Mod 30 = 0 Then
                        KeyName = TIME_UP_HALF_HOUR
                        Temp = ModCls.psClsScr.GetInfo(FILE_CONFIG, SETTING, SPEECH_CLOCK_ON_TIME, KeyName)
                        If Not IsNothingOrEmpty(Temp) Then
                            Timestr = Split(Temp, "##")
                            HalfHourFlag = Timestr(1)
                        End If
                        If IsNothingOrEmpty(HalfHourFlag) Then
                            HalfHourFlag = False
                        End If

                        If HalfHourFlag = True Then
                            Frm_Speech_Clock_HalfHour = My.Forms.Frm_Speech_Clock_OnTime
                            Frm_Speech_Clock_HalfHour.MyCurrTime = CurrTime
                            If Frm_Speech_Clock_HalfHour.isFrmSpeechClockOpened Then
                                Frm_Speech_Clock_HalfHour.initForm()
                            Else
                                Frm_Speech_Clock_HalfHour.Show()
                            End If
                            Frm_Speech_Clock_HalfHour = Nothing
                        ElseIf CurrMin * 1 = 0 Then
                            KeyName = TIME_UP_HOUR
                            Temp = ModCls.psClsScr.GetInfo(FILE_CONFIG, SETTING, SPEECH_CLOCK_ON_TIME, KeyName)
                            If Not IsNothingOrEmpty(Temp) Then
                                Timestr = Split(Temp, "##")
                                HourFlag = Timestr(1)
                            End If
                            If IsNothingOrEmpty(HourFlag) Then
                                HourFlag = False
                            End If

                            If HourFlag = True Then
                                Frm_Speech_Clock_Hour = My.Forms.Frm_Speech_Clock_OnTime
                                Frm_Speech_Clock_Hour.MyCurrTime = CurrTime
                                If Frm_Speech_Clock_Hour.isFrmSpeechClockOpened Then
                                    Frm_Speech_Clock_Hour.initForm()
                                Else
                                    Frm_Speech_Clock_Hour.Show()
                                End If
                                Frm_Speech_Clock_Hour = Nothing
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(TimeUpErrMsg + ex.Message, MsgBoxStyle.Exclamation, TimeUpErrTitle)
        End Try
    End Sub

    Public Sub InformationAndTipFormSet()
        Try
            ' Expiry and cleanup jobs run before any window is shown, so the warnings and alarms
            ' loaded later see the updated state.
            Stop_video_time()
            Time_up_new_speech_pop()
            Clear_BackUp_Warning()

            ModCls.psClsSubject.Clear_Subject_Warning()
            ModCls.psClsBudget.Clear_Budget_Warning()
            ModCls.psClsPlan.executePlan()
            ModCls.psClsAccount.Auto_Transfer_Save()
            ModCls.psClsAccount.creditRepaymentAlarm()

            Receipt_show()

            If ModCls.psClsScr.Always_Display_Welcome_Flag(WELCOME_FLAG_KEY) Then
                ' A silent start with the welcome option on skips only the welcome window.
                If Not ModCls.IsSilentStart Then
                    BorderlessFormsMod.ShowForm(My.Forms.Frm_Welcome)
                End If
            End If

            Menu_Warning_Show()
            cleanOutImage()
            Caller_Warning_Show()
            Load_Calendar_Alarm()
            Load_Memo_Alarm()
            Load_Birthday_Alarm()
            Load_Schedule_Alarm()

            ' IsLoading is cleared only after every step above has finished. If any step throws,
            ' the Catch exits with the flag unchanged.
            ModCls.IsLoading = False

            ' The main form is activated after the welcome window and the alarm loaders have run,
            ' so it ends up in the foreground.
            Me.Activate()

            BorderlessFormsMod.ShowBrowser()

            Exit Sub
        Catch ex As Exception
            MsgBox(InfoTipErrMsg + ex.Message, MsgBoxStyle.Exclamation, InfoTipErrTitle)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Bound to both the menu and the toolbar lock items, so both take the same path.
    ''' </summary>
    Private Sub CloseFrm() Handles MenuLockSystem.Click, ToolLockSystem.Click
        Try
            Dim Frm_ScreenFillPhotos_new As Frm_ScreenFillPhotos = My.Forms.Frm_ScreenFillPhotos
            Dim Frm_ScreenAlbumManagement_new As Frm_ScreenAlbumManagement
            Dim Frm_ScreenPhotoBoardTree_new As Frm_ScreenPhotoBoardTree
            Dim Frm_UpdateMsgBox_new As Frm_UpdateMsgBox
            Dim Frm_Lock_System_new As Frm_Lock_System

            ' Each window is closed only when it is visible. The local reference is then released;
            ' My.Forms supplies a new instance on its next use.
            If Frm_ScreenFillPhotos_new.Visible = True Then
                Frm_ScreenFillPhotos_new.Close()
            End If
            Frm_ScreenFillPhotos_new = Nothing

            Frm_ScreenAlbumManagement_new = My.Forms.Frm_ScreenAlbumManagement
            If Frm_ScreenAlbumManagement_new.Visible = True Then
                Frm_ScreenAlbumManagement_new.Close()
            End If
            Frm_ScreenAlbumManagement_new = Nothing

            Frm_ScreenPhotoBoardTree_new = My.Forms.Frm_ScreenPhotoBoardTree
            If Frm_ScreenPhotoBoardTree_new.Visible = True Then
                Frm_ScreenPhotoBoardTree_new.Close()
            End If
            Frm_ScreenPhotoBoardTree_new = Nothing

            Frm_UpdateMsgBox_new = My.Forms.Frm_UpdateMsgBox
            If Frm_UpdateMsgBox_new.Visible = True Then
                Frm_UpdateMsgBox_new.Close()
            End If
            Frm_UpdateMsgBox_new = Nothing

            ' The calendar box is closed and the main form activated before the lock form opens,
            ' so the lock form starts from the main form rather than a photo or update window.
            BorderlessFormsMod.CloseCalenderBx()
            Me.Activate()

            ' This local and My.Forms.Frm_Lock_System are the same default instance, so the
            ' TopMost, ShowInTaskbar and StartPosition values set here apply to the form that
            ' ShowForm displays.
            Frm_Lock_System_new = My.Forms.Frm_Lock_System
            Frm_Lock_System_new.TopMost = False
            Frm_Lock_System_new.ShowInTaskbar = False
            Frm_Lock_System_new.StartPosition = FormStartPosition.CenterParent
            BorderlessFormsMod.ShowForm(My.Forms.Frm_Lock_System)
            Frm_Lock_System_new = Nothing
        Catch ex As Exception
            MsgBox(CloseFrmErrMsg + ex.Message, MsgBoxStyle.Exclamation, CloseFrmErrTitle)
        End Try
    End Sub


End Class
