' Shows a small topmost notice near the bottom-right of the screen listing holidays that fall
' today or within each holiday's warning window, and plays a sound while it is open. On Load,
' InitForm resets state, ShowHolidayTip builds the label text and picks a sound file from the
' holiday table, and PlayVoice resolves and starts playback before the form is positioned. The
' player's PlayStateChange handler replays the sound on each stop and closes the form after enough
' repeats. FormClosing stops the sound and saves the checkbox choice, with isCurrFormLoadAndOpened
' making that close work run once per opening.
Imports System.IO

Public Class Frm_Today_Holiday_Warning

    ''' <summary>
    ''' 系统登录后，再关闭 该窗体时, 不再显示该窗体.(就是使 Me.Visible = False)
    '''使用该属性是 因为 数据加载完毕时 调用 Form.LoadData 过程，该过程源码 包含 主窗体函数中 ，所以该过程 加载执行 时，主窗体就显示了该窗口。于是，要将窗体再隐藏 Visible = False 。 
    ''' 但是带来问题是:程序刚启动登录系统，此时在登录窗体 登录输入框中，按下 Enter键，系统会立刻调用主窗体的 拦截的 Enter事件，而此时主窗体是否显示需要考虑(当数据加载完毕时，主窗体Visible设置为False。也就是这个属性控制的)，否则关不掉该窗体。
    ''' </summary>
    ''' <remarks></remarks>
    Public isCurrFormLoadAndOpened As Boolean

    Private noSetBackGroupSoundVolumnNormal As Boolean
    ''' <summary>
    ''' Sound chosen by ShowHolidayTip from the holiday rows; reset to an empty string in InitForm
    ''' and read by PlayVoice as its first choice.
    ''' </summary>
    Private strPlayholidaySoundFilePath As String

    ''' <summary>
    ''' 背景音乐已重复播放的次数
    ''' </summary>
    ''' <remarks></remarks>
    Private intBeginPlayTimes As Integer

    ''' <summary>
    ''' 非客户区鼠标左键按下消息
    ''' </summary>
    ''' <remarks></remarks>
    Private Const WM_NCLBUTTONDOWN As Integer = 161

    ''' <summary>
    ''' 标题栏
    ''' </summary>
    ''' <remarks></remarks>
    Private Const HTCAPTION As Integer = 2

    ''' <summary>
    ''' 显示窗体时不激活该窗体
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            ' Combined with the topmost setting in InitForm, the notice appears over other windows
            ' without taking keyboard focus from the one in use.
            Return True
        End Get
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try
            Dim blnClose As Boolean
            ' True only for a left-button press on the title bar.
            blnClose = (m.Msg = WM_NCLBUTTONDOWN) And (m.WParam.ToInt32() = HTCAPTION)
            If blnClose Then
                ' Dropping the message without passing it to the base class stops the default
                ' title-bar drag; the panel mouse handlers at the end of the class call the shared
                ' move helpers instead.
                Return
            Else
                MyBase.WndProc(m)
            End If
        Catch ex As Exception
            MsgBox("播放音乐过程中发生错误，错误信息： " & ex.Message, MsgBoxStyle.Exclamation, "郑重提示")
        End Try
    End Sub

    ''' <summary>
    ''' 显示今天及近期的节日提示
    ''' </summary>
    Private Sub ShowHolidayTip()
        Dim intDays As Integer = -1          '距离节日的天数
        Dim objLineEnd As Object = ""
        Dim objTipText As Object = objLineEnd & ""
        Dim arrHoliday(,) As Object
        Dim intYear As Integer
        Dim intMonth As Integer
        Dim intDay As Integer
        Dim intHour As Integer
        Dim intMinute As Integer
        Dim strDate As String
        Dim objNongli As Object
        Dim objHolidayDate As Object
        Dim intWarnDays As Integer
        Dim objHolidayName As Object
        Dim objHolidayDays As Object
        Dim objTodaySoundFile As Object
        Dim objSoundFile As Object
        Dim i As Integer

        Try
            arrHoliday = VALLERIA.GlobalVar.arrHolidayData
            intYear = Year(Now)
            intMonth = Month(Now)
            intDay = DateAndTime.Day(Now)
            intHour = Hour(Now)
            intMinute = Minute(Now)

            strDate = intYear & "" & intMonth & "" & intDay & "" & intHour
            objNongli = VALLERIA.GlobalVar.objCalendar.getNongliFromDate(strDate, intMinute, VALLERIA.GlobalVar.CalendarOption, False)
            objNongli = Mid(CStr(objNongli), 1, InStr(CStr(objNongli), "") - 1)

            ' Runs over every row of the first dimension, 0 through UBound, using i - 1 as the row
            ' index.
            For i = 1 To UBound(arrHoliday, 1) + 1
                ' Column 2 is the holiday date and column 11 its warning window in days.
                objHolidayDate = arrHoliday(i - 1, 2)
                intWarnDays = CInt(arrHoliday(i - 1, 11))
                ' Whole days from today to the holiday: 0 means today, a positive value means it
                ' is still ahead, and a negative value means it has passed, so that row matches
                ' neither branch.
                intDays = CInt(DateDiff(DateInterval.Day, Today, CDate(objHolidayDate)))

                If intDays = 0 Then
                    '今天就是节日
                    Me.Height = Me.Height + 12
                    noSetBackGroupSoundVolumnNormal = True
                    objHolidayName = ""
                    objTipText &= objHolidayName
                    ' Column 4 holds the name; names longer than 18 (or 10) characters are cut to
                    ' their first 16 (or 8), depending on the InStr test.
                    objHolidayName = arrHoliday(i - 1, 4)
                    If InStr(CStr(objHolidayName), "") > 0 Then
                        If Len(objHolidayName) > 18 Then
                            objTipText &= Mid(CStr(objHolidayName), 1, 16) & ""
                        Else
                            objTipText &= objHolidayName
                        End If
                    Else
                        If Len(objHolidayName) > 10 Then
                            objTipText &= Mid(CStr(objHolidayName), 1, 8) & ""
                        Else
                            objTipText &= objHolidayName
                        End If
                    End If

                    ' Columns 2, 6 and 7 go to the holiday helper; an empty result adds nothing to
                    ' the tip.
                    objHolidayDays = VALLERIA.GlobalVar.objHoliday.getHowMuchHoliday(arrHoliday(i - 1, 2), arrHoliday(i - 1, 6), arrHoliday(i - 1, 7))
                    If Not VALLERIA.Common.IsEmptyValue(objHolidayDays) Then
                        objTipText &= "" & objHolidayDays & ""
                    End If
                    objTipText &= ""
                    objTipText &= IIf(CBool(arrHoliday(i - 1, 10)), "", "") & objLineEnd

                    ' Only the first row, in array order, that yields an existing file sets the
                    ' sound; later rows skip this once the path is non-empty.
                    If VALLERIA.Common.IsEmptyValue(strPlayholidaySoundFilePath) Or strPlayholidaySoundFilePath = "" Then
                        objTodaySoundFile = arrHoliday(i - 1, 9)
                        If Not VALLERIA.Common.IsEmptyValue(objTodaySoundFile) Then
                            strPlayholidaySoundFilePath = CStr(objTodaySoundFile)
                            If Not File.Exists(strPlayholidaySoundFilePath) Then
                                ' Clearing a path that does not exist lets a later matching row
                                ' supply its own file.
                                strPlayholidaySoundFilePath = ""
                            End If
                        End If
                    End If

                ElseIf intDays <= intWarnDays And intDays > 0 Then
                    '节日即将到来
                    Me.Height = Me.Height + 12
                    noSetBackGroupSoundVolumnNormal = True
                    objHolidayName = "" & intDays & ""
                    objTipText &= objHolidayName
                    objHolidayName = arrHoliday(i - 1, 4)
                    If InStr(CStr(objHolidayName), "") > 0 Then
                        If Len(objHolidayName) > 18 Then
                            objTipText &= Mid(CStr(objHolidayName), 1, 16) & ""
                        Else
                            objTipText &= objHolidayName
                        End If
                    Else
                        If Len(objHolidayName) > 10 Then
                            objTipText &= Mid(CStr(objHolidayName), 1, 8) & ""
                        Else
                            objTipText &= objHolidayName
                        End If
                    End If

                    objHolidayDays = VALLERIA.GlobalVar.objHoliday.getHowMuchHoliday(arrHoliday(i - 1, 2), arrHoliday(i - 1, 6), arrHoliday(i - 1, 7))
                    If Not VALLERIA.Common.IsEmptyValue(objHolidayDays) Then
                        objTipText &= "" & objHolidayDays & ""
                    End If
                    objTipText &= ""
                    objTipText &= IIf(CBool(arrHoliday(i - 1, 10)), "", "") & objLineEnd

                    ' Uses the same first-existing-file rule as the today branch, so a holiday
                    ' today only takes priority if its row comes earlier in the array.
                    If VALLERIA.Common.IsEmptyValue(strPlayholidaySoundFilePath) Or strPlayholidaySoundFilePath = "" Then
                        objSoundFile = arrHoliday(i - 1, 9)
                        If Not VALLERIA.Common.IsEmptyValue(objSoundFile) Then
                            strPlayholidaySoundFilePath = CStr(objSoundFile)
                            If Not File.Exists(strPlayholidaySoundFilePath) Then
                                strPlayholidaySoundFilePath = ""
                            End If
                        End If
                    End If
                End If
            Next

            LabelTip.Text = CStr(objTipText)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' 保存“知道今天是节日”的选择
    ''' </summary>
    Private Sub SaveFormSetting()
        Dim strValue As String
        Dim blnChecked As Boolean
        Dim strName As String
        Dim objSystemInfo As clsSystemInfo

        Try
            strValue = ""
            blnChecked = cbIKnowTodayHoliday.Checked
            objSystemInfo = VALLERIA.GlobalVar.SystemInfo
            strName = cbIKnowTodayHoliday.Name
            ' Builds a pipe-separated record of the form name|value|, matching the
            ' Field_Name|Filed_Value|Remark column list passed to Save_Data.
            strValue = strValue & strName & "|"

            If blnChecked Then
                ' When checked, today's formatted date is stored; otherwise the text of the
                ' Boolean False is stored.
                strValue = strValue & VALLERIA.Common.FormatDateString(CStr(Today), "") & "|"
            Else
                strValue = strValue & CStr(blnChecked) & "|"
            End If

            objSystemInfo.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", strValue, strName, "", "")
            objSystemInfo = Nothing
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Public Sub InitForm()
        Try
            Dim x As Integer              '窗体开始定位的左上角X轴位置:默认在屏幕工作区最右下边
            Dim y As Integer              '窗体开始定位的左上角Y轴位置:默认在屏幕工作区最右下边

            ' Resets the base height before ShowHolidayTip adds 12 pixels per holiday, so repeated
            ' calls do not keep growing the form.
            Me.Height = 73

            ' The replay counter and chosen sound are cleared before ShowHolidayTip and PlayVoice
            ' run; PlayVoice depends on the path set by ShowHolidayTip.
            intBeginPlayTimes = 0
            noSetBackGroupSoundVolumnNormal = False
            strPlayholidaySoundFilePath = ""
            ShowHolidayTip()
            PlayVoice()

            ' Position is computed after the height is final. For example, with a 1920 by 1040
            ' working area, a 300-pixel-wide form and two holidays (73 + 24 = 97 high), x = 1580
            ' and y = 937.
            x = My.Computer.Screen.WorkingArea.Width - Me.Width - 40
            y = My.Computer.Screen.WorkingArea.Height - Me.Height - 6

            '将窗体放在屏幕工作区 最右下角
            VALLERIA.Common.SetLoc(Me, x, y)

            '将窗体设置在最上面
            VALLERIA.GlobalVar.FormApi.SetFormTopmost(Me, True)

        Catch ex As Exception
            MsgBox("放置休息提示窗体时发生错误. 错误信息为: " & ex.Message, MsgBoxStyle.Exclamation, "郑重提示")
        End Try
    End Sub

    Private Sub PlayVoice()
        Dim VoiceFilePath As String     '含文件名的路径
        Dim arrStr As Object            '字符串数据的数组
        Dim strVoiceOfBackgroup As Object
        Dim objKeyName As Object
        Dim BackgroundSoundObject As AxWMPLib.AxWindowsMediaPlayer

        Try
            ' Tries three sources in order: the holiday's own file, then the value stored in
            ' M_Sys_Info, then a file under AppPath; the first one that exists is played.
            VoiceFilePath = strPlayholidaySoundFilePath

            If Not VALLERIA.Common.IsEmptyValue(VoiceFilePath) Then
                If File.Exists(VoiceFilePath) Then
                    GoTo PlayFile
                End If
                ' A named source whose file is missing produces a warning and then falls through
                ' to the next source instead of stopping.
                MsgBox("", MsgBoxStyle.Exclamation, "")
            End If

            objKeyName = ""
            strVoiceOfBackgroup = VALLERIA.GlobalVar.SystemInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", CStr(objKeyName))
            If Not VALLERIA.Common.IsEmptyValue(strVoiceOfBackgroup) Then
                arrStr = Split(CStr(strVoiceOfBackgroup), "|")
                ' Takes the second pipe-separated field, which holds the value in the name|value|
                ' layout.
                VoiceFilePath = CStr(arrStr(1))
            End If

            If Not VALLERIA.Common.IsEmptyValue(VoiceFilePath) Then
                If File.Exists(VoiceFilePath) Then
                    GoTo PlayFile
                End If
                MsgBox("", MsgBoxStyle.Exclamation, "")
            End If

            VoiceFilePath = VALLERIA.GlobalVar.AppPath & ""
            If Not File.Exists(VoiceFilePath) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ' Returns without playing if even the fallback file is missing; exceptions in this
                ' method are swallowed, so playback failures show no message.
                Return
            End If

PlayFile:
            BackgroundSoundObject = BackgroundSound
            ' Setting the URL loads the file; play() then starts it, which later raises
            ' PlayStateChange events handled by the PlayVoice overload below.
            BackgroundSoundObject.URL = VoiceFilePath
            BackgroundSoundObject.Ctlcontrols.play()
            BackgroundSoundObject = Nothing

        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '标记窗体已打开
        isCurrFormLoadAndOpened = True

        InitForm()

        '将背景音乐音量放到合适大小
        BackgroundSound.settings.volume = 90
    End Sub


    Private Sub CloseFrom(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim blnHandle As Boolean
        ' Returns at once if the form never loaded or its close work has already run.
        blnHandle = Not isCurrFormLoadAndOpened
        If blnHandle Then
            Return
        End If

        '标识窗体已打开 为 False，表示该窗体时关闭状态
        isCurrFormLoadAndOpened = False
        ' Stops the sound before the setting is saved and before any closing animation.
        StopPlayBackgroupSound()
        SaveFormSetting()

        blnHandle = Me.Visible
        If blnHandle Then
            ' Animation runs only when the form is on screen, since the form may have been hidden
            ' after loading.
            VALLERIA.Common.AnimateForm(Me, "")
        End If
    End Sub


    ''' <summary>
    ''' 停止播放背景音乐
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StopPlayBackgroupSound()
        Try
            Dim BackgroundSoundObject As AxWMPLib.AxWindowsMediaPlayer

            BackgroundSoundObject = BackgroundSound
            ' close() releases the loaded media; any exception here is ignored.
            BackgroundSoundObject.close()

            BackgroundSoundObject = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShowVoice(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        VALLERIA.Common.AnimateForm(Me, "")
    End Sub


    ''' <summary>
    ''' 背景音乐播放状态改变
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' 1、        播放次数>3、状态为播放结束时，关闭窗体.
    ''' 2、        状态为停止时，重新播放.
    ''' </remarks>
    Private Sub PlayVoice(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles BackgroundSound.PlayStateChange
        Try
            Dim BackGroundSoundObject As AxWMPLib.AxWindowsMediaPlayer
            Dim blnEnablePalyVoice As Boolean

            BackGroundSoundObject = BackgroundSound

            ' Closes only after the counter has passed 3 and the media has just ended; the counter
            ' grows only on Stopped events, so earlier endings fall through to the replay check.
            blnEnablePalyVoice = (intBeginPlayTimes > 3) And (BackGroundSoundObject.playState = WMPLib.WMPPlayState.wmppsMediaEnded)

            If blnEnablePalyVoice Then
                ' Closing runs CloseFrom, which stops the player and saves the setting.
                Me.Close()
                Return
            End If

            blnEnablePalyVoice = (BackGroundSoundObject.playState = WMPLib.WMPPlayState.wmppsStopped)

            If blnEnablePalyVoice Then
                ' Each stop counts one more play; once the count reaches 4, the next ended state
                ' closes the form instead of reaching this replay.
                intBeginPlayTimes += 1
                BackGroundSoundObject.Ctlcontrols.play()
            End If

            BackGroundSoundObject = Nothing
        Catch ex As Exception
            MsgBox("播放音乐过程中发生错误，错误信息： " & ex.Message, MsgBoxStyle.Exclamation, "郑重提示")
        End Try
    End Sub

    Private Sub SplitContainer1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitContainer1.Panel2.MouseDown, SplitContainer1.Panel1.MouseDown
        ' Both panels send their mouse-down point to the shared helper; the matching move handler
        ' below passes the button and point to MoveThisForm, which takes the place of the
        ' title-bar drag blocked in WndProc.
        VALLERIA.Common.DragForm(e.X, e.Y)
    End Sub

    Private Sub SplitContainer1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitContainer1.Panel2.MouseMove, SplitContainer1.Panel1.MouseMove
        VALLERIA.Common.MoveThisForm(Me, e.Button, e.X, e.Y, True, False)
    End Sub


End Class
