' Speaks a clock time aloud by playing a chain of WAV clips through the form's embedded media
' player while the form stays hidden. On load, initForm checks MyCurrTime, BuildVoiceStringFromNum
' turns it into a "|"-separated list of clip paths under ConstP, and the first clip is played.
' Each media-ended event then plays the next entry of PlayList until all clips are done, and the
' form closes itself. Closing stops the player and clears isFrmSpeechClockOpened.
Imports System.IO

Partial Public Class Frm_Speech_Clock_OnTime
    ''' <summary>
    ''' Must be set before the form loads, because Load reads it at once; an empty or non-date value
    ''' closes the form.
    ''' </summary>
    Public MyCurrTime                       '用于接收传递进来的参数，是一个时间
    ''' <summary>
    ''' Index of the next clip to queue, not the one now playing: initForm leaves it at 1 after
    ''' starting clip 0.
    ''' </summary>
    Dim PlayerNumber As Integer             '定时播放的曲目下标
    ''' <summary>
    ''' Holds UBound of PlayList, so it is the last valid index, one less than the clip count.
    ''' </summary>
    Dim PlayListLen As Integer              '定时播放的曲目数量
    Dim PlayList()                          '定时播放的曲目列表
    Public isFrmSpeechClockOpened As Boolean '用于标明播放框已经打开了
    Private Sub Frm_Speech_Clock_OnTime_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        stopPlay()
    End Sub
    '这个窗体只是用来声音播放，不需要显示
    Private Sub Frm_Speech_Clock_OnTime_Closed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        isFrmSpeechClockOpened = False
    End Sub

    Private Sub Frm_Speech_Clock_OnTime_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        isFrmSpeechClockOpened = True
        initForm()
        Me.Visible = False

    End Sub
    '这个封闭类用于在播放器开始播放后，载入播放列表
    Private Sub axWindowsMediaPlayer_PlayStateChange(ByVal sender As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles BackgroundSound.PlayStateChange
        Try
            With BackgroundSound
                ' After the last clip (index PlayListLen) is queued, PlayerNumber is
                ' PlayListLen+1, so that clip's end event closes the form. With 9 clips,
                ' PlayListLen is 8, and the end of clip 8 finds PlayerNumber 9.
                If PlayerNumber > PlayListLen And .playState = WMPLib.WMPPlayState.wmppsMediaEnded Then
                    '如果播放列表里面所有曲目都播放完一轮，就关闭播放器
                    Me.Close()
                    Exit Sub
                ElseIf .playState = WMPLib.WMPPlayState.wmppsMediaEnded Then
                    '如果播放列表中还有曲目没有播放完毕，就播放下一首曲目
                    .URL = PlayList(PlayerNumber)
                    PlayerNumber = PlayerNumber + 1
                End If
                ' Reached on every state change that does not close the form, so a newly assigned
                ' URL is started right away.
                .Ctlcontrols.play()
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returning True lets the form be shown without taking focus from the window in use.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property
    '关闭播放器
    Private Sub stopPlay()
        Try
            With BackgroundSound
                .close()
            End With
        Catch ex As Exception

        End Try
    End Sub
    '这个封闭类是用于将收到的,准备闹钟时间或定时时间转换为可以显示出来的完整的有意义的句子用于播放
    '有时候直接播放数字是很费解的，就像我们播音在播放股票行情的时候，为了能让大家看懂，得播放成“现在价是多少”或者"开盘价是XXX"，"最高为XXX"，"那么依此类推
    '播放准确时间其实也需要这样
    Private Function BuildVoiceStringFromNum(ByVal d) As String
        BuildVoiceStringFromNum = ""
        Try
            ' An empty or non-date input returns "", which initForm treats as nothing to play.
            If IsEmptyValue(d) Then Exit Function
            If Not IsDate(d) Then Exit Function
            Dim H As Integer, M As Integer, s As Integer
            '如果是有效的时间格式，就分解时间为小时，分钟，秒
            H = Hour(d)
            M = Minute(d)
            s = Second(d)
            '播放的起始语音在这儿加入
            Dim strSep As String = "|"
            Dim tStartSpeech As String = ConstP & "现在是.wav" & strSep
            Dim tSixSpeech As String = ConstP & "chimes.wav" & strSep

            Dim tTimeSpeech As String
            '将时间类型转为好理解的句子开始
            If H = 6 And M = 0 Then
                tTimeSpeech = tSixSpeech
            Else
                tTimeSpeech = tStartSpeech
            End If
            tTimeSpeech = tTimeSpeech & ConstP & "notify.wav" & strSep

            ' Hours 0-5 add 凌晨, 6-11 上午, 13-17 下午 and 18-23 晚上; hour 12 adds no period clip.
            Select Case H * 1
                Case Is < 6
                    tTimeSpeech = tTimeSpeech & ConstP & "凌晨.wav" & strSep
                Case Is < 12
                    tTimeSpeech = tTimeSpeech & ConstP & "上午.wav" & strSep
                Case 12
                Case Is < 18
                    tTimeSpeech = tTimeSpeech & ConstP & "下午.wav" & strSep
                Case Else
                    tTimeSpeech = tTimeSpeech & ConstP & "晚上.wav" & strSep
            End Select

            ' Hours 0-12 use one number clip, with hour 2 spoken by 两.wav. Later hours are split
            ' into tens and units, so 15 gives Number\10 then Number\5, while 20 gives Number\20
            ' alone.
            If H * 1 < 13 Then
                If H * 1 = 2 Then
                    tTimeSpeech = tTimeSpeech & ConstP & "两.wav" & strSep
                Else
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & H & ".wav" & strSep
                End If
            Else
                If H Mod 10 = 0 Then
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & H & ".wav" & strSep
                Else
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & Strings.Left(H, 1) & "0.wav" & strSep
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & Strings.Right(H, 1) & ".wav" & strSep
                End If
            End If
            tTimeSpeech = tTimeSpeech & ConstP & "点.wav" & strSep

            ' A zero minute adds nothing after 点. Otherwise 7 gives 零 + Number\7, 30 gives
            ' Number\30, and 45 gives Number\40 + Number\5, each followed by 分.
            If M * 1 > 0 Then
                If M Mod 10 = 0 Then
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & M & ".wav" & strSep
                ElseIf M * 1 < 10 Then
                    tTimeSpeech = tTimeSpeech & ConstP & "零.wav" & strSep
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & M & ".wav" & strSep
                Else
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & Strings.Left(M, 1) & "0.wav" & strSep
                    tTimeSpeech = tTimeSpeech & ConstP & "Number\" & Strings.Right(M, 1) & ".wav" & strSep
                End If
                tTimeSpeech = tTimeSpeech & ConstP & "分.wav" & strSep
            End If
            ' Drops the trailing "|" so Split yields no empty last entry.
            BuildVoiceStringFromNum = Strings.Left(tTimeSpeech, Len(tTimeSpeech) - 1)
        Catch ex As Exception
            MsgBox("转换语音字符串出错：" + ex.Message, MsgBoxStyle.Exclamation, "readme.txt")
        End Try
    End Function

    '这个用于将数字转为可以识别的语音
    Private Sub BuildVoiceFromNum(ByVal d) '
        Try
            Dim Snd As AxWMPLib.AxWindowsMediaPlayer

            ' A missing clip file stops the whole sequence by closing the form.
            If Not File.Exists(d) Then
                MsgBox("准备播放的语音文件不存在,请确认文件是否在可读写分区。语音文件位置", MsgBoxStyle.Exclamation, "readme.txt")
                Me.Close()
                Exit Sub
            End If
            Snd = BackgroundSound
            Snd.URL = d
            Snd.Ctlcontrols.play()
            Snd = Nothing
        Catch ex As Exception
            MsgBox("播放背景音乐出错：" + ex.Message, MsgBoxStyle.Exclamation, "readme.txt")
        End Try
    End Sub
    '开始播放
    Public Sub initForm()
        Try
            '根据传入的参数，判断是否为时间
            Dim strTimeVoide As String
            If IsEmptyValue(MyCurrTime) Then
                Me.Close()
                Exit Sub
            End If
            If Not IsDate(MyCurrTime) Then
                Me.Close()
                Exit Sub
            End If
            '如果是时间，就返回时间语音字符串，用于播放
            strTimeVoide = BuildVoiceStringFromNum(MyCurrTime)
            If IsEmptyValue(strTimeVoide) Then
                Me.Close()
                Exit Sub
            End If
            ' For 15:45 the list is 现在是, notify, 下午, 10, 5, 点, 40, 5, 分: nine entries, so
            ' PlayListLen is 8.
            PlayList = Split(strTimeVoide, "|")
            PlayListLen = UBound(PlayList)
            PlayerNumber = 0
            ' Volume is set before the first clip starts, and the later clips reuse the same
            ' player.
            BackgroundSound.settings.volume = 90
            BuildVoiceFromNum(PlayList(PlayerNumber))
            PlayerNumber = PlayerNumber + 1
        Catch ex As Exception
            MsgBox("初始化语音播放窗体失败" + ex.Message, MsgBoxStyle.Exclamation, "readme.txt")
            Exit Sub
        End Try
    End Sub

End Class
