' Handles the main form's lock screen, background audio, spoken time, the calendar converter and a
' regional-settings shortcut. OpenLockSystemForm gates on other visible windows and any pending
' calendar reminder. It then hides and closes a set of named open forms and shows the lock form.
' PlayBackgroundSound takes its file from its argument or from the media entry in dtrclsSysConfig,
' and plays it through the system audio API or through the embedded media control.
' openBackgroundSoundSetupForm calls it when the stored startup setting is true, and
' openCalendarForm runs lock, login, registration and permission checks before showing the
' converter.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports VALLERIA.usrc.Common
Imports VALLERIA.usrc
Imports VALLERIA.Modular_Public


Partial Public Class Frm_Main
    Inherits Form

    ''' <summary>
    ''' When True, the next PlayBackgroundSound call only resumes the media control and clears this
    ''' flag, without looking up or checking any file.
    ''' </summary>
    Dim isSoundNeedCloseWebMedia As Boolean
    ''' <summary>
    ''' OpenLockSystemForm returns early unless this is True.
    ''' </summary>
    Dim isLockStartup As Boolean
    Public Sub OpenLockSystemForm()
        Try
            ' Or evaluates every operand. If the startup background, login, main or lock window is
            ' visible, or startup locking is off, the method only re-activates an already visible
            ' lock form and returns.
            If Frm_MainStartupBackground.Visible Or Frm_Login.Visible Or Me.Visible Or Frm_Lock_System.Visible Or Not isLockStartup Then
                With Frm_Lock_System
                    If .Visible Then
                        .Activate()
                    End If
                End With
                Exit Sub
            End If
            '判断日程提醒是否已打开，如果打开且未完成，只有提醒内容包含手动完成标记时才继续锁屏。
            With Frm_Calendar_More_Detail
                If .Visible Then
                    ' A reminder that is open, has a completion value and is not closing blocks
                    ' locking unless that value contains the manual-completion marker. For
                    ' example, a value without the marker returns here before any window is
                    ' closed.
                    If Not IsEmptyValue(.strCompletePercent) And Not .isCloseCurrForm Then
                        Dim isFindEval As Boolean = InStr(.strCompletePercent, "{完成度=手动,需要手动点击[关闭当前日程提醒]按钮来完成任务}") > 0
                        If Not isFindEval Then
                            Exit Sub
                        End If
                    End If
                End If
            End With
            '关闭列表中已打开且可见的窗口
            Dim strFindForm As String = "Frm_Lock_System,frm_BackgroundSoundModuleMain,Frm_change_font,Frm_Login"
            Dim strFindResult As String = ""
            For Each f As Form In My.Application.OpenForms
                strFindResult &= f.Name & ","
            Next
            strFindResult = Microsoft.VisualBasic.Left(strFindResult, (Len(strFindResult) - 1))
            Dim strArray() As String = Split(strFindResult, ",")       '创建数组，使用逗号分隔
            Dim Clen As Integer = strArray.Count   '获取数组大小
            ' Walks the captured names from last to first and looks each form up again by name,
            ' because closing forms changes OpenForms during the loop.
            For i As Integer = Clen To 1 Step -1
                Dim frmOpened As Form = My.Application.OpenForms.Item(strArray(i - 1))
                ' IndexOf matches substrings of the comma list, so any form whose name appears
                ' inside it counts. Only forms that are currently visible are hidden and closed.
                Dim intIndex As Integer = strFindForm.IndexOf(frmOpened.Name)
                If intIndex >= 0 Then
                    With frmOpened
                        If .Visible Then
                            .Visible = False
                            .Close()
                        End If
                    End With
                End If
            Next
            '关闭所有填图抽奖
            With Frm_ScreenFillPhotos
                If .Visible Then
                    .Close()
                End If
            End With
            '关闭所有相册设置窗口
            With Frm_ScreenAlbumManagement
                If .Visible Then
                    .Close()
                End If
            End With
            '关闭所有图片管理窗口
            With Frm_ScreenPhotoBoardTree
                If .Visible Then
                    .Close()
                End If
            End With
            '关闭更新提示窗口
            With Frm_UpdateMsgBox
                If .Visible Then
                    .Close()
                End If
            End With
            ' Shows the lock form modeless, centred, in the taskbar and not topmost, then
            ' activates it so it takes focus.
            With Frm_Lock_System
                .TopMost = False
                .ShowInTaskbar = True '20220905
                .StartPosition = FormStartPosition.CenterScreen
                .Show()
                .Activate()

            End With

        Catch ex As Exception
            MsgBox("发生错误。错误描述：" & ex.Message, vbExclamation, "")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a bracketed line from the time prefix, the current time, a greeting chosen from the
    ''' current hour, the signature and the user name, then a newline and the suffix. The result is
    ''' returned untyped.
    ''' </summary>
    Private Function autoStartupCperformLoginStr()
        Dim strLoginStr
        strLoginStr = "["
        strLoginStr &= ""
        strLoginStr &= strLoginTimePrefix & Format(Now(), "上午/下午 hh:mm:ss") & "] " & GetTimePeriodGreeting(Hour(Now()))
        strLoginStr &= "els"
        strLoginStr &= strSignature
        strLoginStr &= ""
        strLoginStr &= strCurrUserName & vbNewLine
        strLoginStr &= ""
        strLoginStr &= strLoginSuffix
        Return strLoginStr

    End Function
    Public Sub PlayBackgroundSound(Optional SoundPath As String = "", Optional isSystemDefaultAudio As Boolean = False, Optional isAudioModeComplete As Boolean = False)
        Try
            Dim soundfilename As String
            Dim strSongInfo, AllFileNames, soundfiles
            If isSoundNeedCloseWebMedia Then
                frmBackgroundSoundModuleAxWindowsMedia.Ctlcontrols.play()
                isSoundNeedCloseWebMedia = False
                Exit Sub
            End If
            soundfilename = ""
            If Not IsEmptyValue(SoundPath) Then
                soundfilename = SoundPath
            Else
                strSongInfo = ""
                ' The media entry is split on "|", and the element at index 1 becomes the file to
                ' play.
                AllFileNames = dtrclsSysConfig.GetInfo("FILE", "ALLFILE", "MEDIA", strSongInfo)
                If Not IsEmptyValue(AllFileNames) Then
                    soundfiles = Split(AllFileNames, "|")
                    soundfilename = soundfiles(1)
                End If
                If IsEmptyValue(soundfilename) Then
                    soundfilename = strAppPath & ""
                End If
            End If
            ' A missing file shows a message and returns, so neither playback path runs.
            If Not IO.File.Exists(soundfilename) Then
                MsgBox("指定的音频文件地址无效，该文件可能已经不存在！本次播放请求已被取消！", vbExclamation, "")
                Exit Sub
            End If
            ' My.Computer.Audio.Play with WaitToComplete blocks the caller until the sound ends,
            ' while Background returns at once.
            If isSystemDefaultAudio Then
                If isAudioModeComplete Then
                    My.Computer.Audio.Play(soundfilename, AudioPlayMode.WaitToComplete)
                Else
                    My.Computer.Audio.Play(soundfilename, AudioPlayMode.Background)
                End If
            Else
                ' Otherwise the media control receives the path as its URL and starts playing.
                With frmBackgroundSoundModuleAxWindowsMedia
                    .URL = soundfilename
                    .Ctlcontrols.play()
                End With
            End If
        Catch ex As Exception
            MsgBox("播放背景音乐发生异常。异常描述：" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Private Sub openBackgroundSoundSetupForm()
        '20210409
        Dim isOnStartupBgmusic As Boolean
        Dim isHasSetting As Boolean
        Dim strBackgroundSoundInfo
        Dim strSoundInfos() As Object
        ' Hides the media control so any audio started below plays without visible UI.
        frmBackgroundSoundModuleAxWindowsMedia.Visible = False
        With dtrclsSysConfig
            strBackgroundSoundInfo = .GetInfo("", "", "", "")
            isHasSetting = Not IsEmptyValue(strBackgroundSoundInfo)
            If isHasSetting Then
                strSoundInfos = Split(strBackgroundSoundInfo, "")
                isHasSetting = Not IsEmptyValue(strSoundInfos(1))
                If isHasSetting Then
                    ' CBool converts the stored text, so "True" starts playback through the media
                    ' control. Text that is not Boolean throws, and with no Try here the exception
                    ' reaches the caller.
                    isOnStartupBgmusic = CBool(strSoundInfos(1))
                    If isOnStartupBgmusic Then
                        PlayBackgroundSound("", False, False)
                    End If
                End If
            End If
        End With
    End Sub


    Public Sub CurrTimeSpeech()
        Dim isFrmCurrTimeSpeechOpened As Boolean
        ' Sets the time to speak first, then re-initialises the clock form if it is already open
        ' or shows it otherwise.
        With Frm_Speech_Clock_OnTime
            .MyCurrTime = Now()
            isFrmCurrTimeSpeechOpened = .isFrmSpeechClockOpened
            If isFrmCurrTimeSpeechOpened Then
                .initForm()
            Else
                .Show()
            End If
        End With
    End Sub


    Public Sub openCalendarForm()
        Try
            ' The checks run in order and the first failure returns. A missing login also opens
            ' the login form, and a failed registration check opens the registration form.
            Dim blnFlag As Boolean = Frm_Lock_System.Visible
            If blnFlag Then
                Exit Sub
            End If
            blnFlag = IsEmptyValue(strCurrLoginUserName)
            If blnFlag Then
                MsgBox("当前程序设置为自动锁屏过程中，您不能操作日期转换模块！", vbExclamation, "Exclamation")
                ShowLoginForm()
                Exit Sub
            End If
            blnFlag = Not dtrclsProductInfo.Product_Is_Registration()
            If blnFlag Then
                MsgBox("您还不是正式用户，使用期限已到！请购买并登记，以去除该限制！", vbExclamation, "")
                openRegisterForm(Frm_ProductRegister)
                Exit Sub
            End If
            blnFlag = Not dtrclsUserInfo.User_Operation_Allowed(Frm_Calendar_Convert.Name)
            If blnFlag Then
                MsgBox("", vbExclamation, "")
                Exit Sub
            End If
            With Frm_Calendar_Convert
                blnFlag = .Visible
                If blnFlag Then
                    Exit Sub
                End If
                .StartPosition = FormStartPosition.CenterScreen
                .ShowInTaskbar = True
                ' With the main form visible, it is activated and the converter is shown modally,
                ' blocking until closed; otherwise the converter is shown modeless.
                blnFlag = Me.Visible
                If blnFlag Then
                    Activate()
                    .ShowDialog()
                Else
                    .Show()
                End If
            End With
        Catch ex As Exception
            MsgBox("发生错误。错误标识：" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Public Sub Open_intl()
        Try
            ' Opens the Windows regional settings page through rundll32 and returns without
            ' waiting for it.
            Shell("rundll32.exe shell32.dll,Control_RunDLL intl.cpl,-10,", AppWinStyle.NormalFocus, False)
        Catch ex As Exception
            MsgBox("打开区域和语言时发生异常。异常描述：" & ex.Message, vbExclamation, "")
        End Try
    End Sub

End Class
