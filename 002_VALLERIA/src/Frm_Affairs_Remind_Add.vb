''' <summary>
''' Collects one reminder (name, description, repeat frequency, advance days, date range and an
''' optional sound file), checks it and stores it as a single delimited record. On load the
''' frequency list is filled and every input is reset. Choosing a frequency re-derives the end date
''' and shows or hides the custom-day box. Both save buttons call the same check-and-save function
''' and act on its Boolean result. The listen button uses its own caption as on/off state for a
''' sound preview, and closing the form stops playback before the task list is refreshed.
''' </summary>
Public Class Frm_Affairs_Remind_Add

    Private Sub Frm_Affairs_Remind_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' TypeFrequency runs before ResetInput, so the list already holds "每周" when ResetInput
        ' assigns that text.
        ReN.Insert(ReN.Get_module_name(Me.Name), "加载")
        Call TypeFrequency()
        Call ResetInput()
        ' Volume is on the player's 0–100 scale; AllowDrop is needed for the DragEnter and
        ' DragDrop handlers below to fire.
        Me.BackgroundSound.settings.volume = 90 '声音大小
        Me.AllowDrop = True
    End Sub

    Private Sub Frm_Affairs_Remind_Add_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReN.Insert(ReN.Get_module_name(Me.Name), "卸载")
        TPria.Refresh_Task()
        TPria.CloseTaskID(Me)
    End Sub

    Private Sub TypeFrequency()
        Dim temps() As String
        With Me.txtOccurFreq
            .BeginUpdate()
            ' Each of these 18 strings is matched by exact text in both Select Case blocks below,
            ' so renaming one here means renaming it there too.
            temps = Split("每天,每周,每两周,每月,每两月,每季度,每半年,每年,每两年,每三年,每四年,每五年,每八年,每十年,工作日,周末,一次性,自定义天数", ",")
            .DataSource = temps
            .EndUpdate()
        End With
    End Sub

    Private Sub ResetInput()
        '清除内容
        With Me
            .txtAffairsName.Text = ""
            .txtAffairsDiscription.Text = ""
            ' Setting the text selects the weekly item, and the call at the end applies that
            ' frequency's rules.
            .txtOccurFreq.Text = "每周"
            .nudAdvanceDay.Value = 0
            .nudCustomDay.Value = 3
            .dtpStartDate.Value = Today
            ' This end date is replaced straight away by
            ' DoubtfulEvent_ResetControlOfDoubtfulEvent, which gives the same one-year span
            ' counted from the start date.
            .dtpEndDate.Value = DateAdd(DateInterval.Year, 1, Today)
            .txtBgSoundPath.Text = ""
        End With
        Call DoubtfulEvent_ResetControlOfDoubtfulEvent()
    End Sub

    Sub DoubtfulEvent_ResetControlOfDoubtfulEvent()
        Dim strTypeOfOccurFreq As String
        Dim YearsOfEnd As Integer
        Try
            strTypeOfOccurFreq = txtOccurFreq.Text
            ' Default span is one year; only the multi-year frequencies stretch it, e.g. "每五年"
            ' with a start of 1 March gives an end of 1 March five years later.
            YearsOfEnd = 1
            '根据重复周期决定结束日期的年数
            Select Case strTypeOfOccurFreq
                Case "每两年"
                    YearsOfEnd = 2
                Case "每三年"
                    YearsOfEnd = 3
                Case "每四年"
                    YearsOfEnd = 4
                Case "每五年"
                    YearsOfEnd = 5
                Case "每八年"
                    YearsOfEnd = 8
                Case "每十年"
                    YearsOfEnd = 10
            End Select
            ' Re-enabled on every pass because the one-time branch disables it; without this,
            ' leaving "一次性" would keep the end date locked.
            Me.dtpEndDate.Enabled = True
            Me.dtpEndDate.Value = DateAdd(DateInterval.Year, YearsOfEnd, Me.dtpStartDate.Value)
            If strTypeOfOccurFreq = "自定义天数" Then
                With Me
                    .nudCustomDay.Visible = True
                    ' The custom day count goes back to 3 each time this frequency is chosen.
                    .nudCustomDay.Value = 3
                    .lbDay.Visible = True
                End With
            ElseIf strTypeOfOccurFreq = "一次性" Then
                With Me
                    .nudCustomDay.Visible = False
                    .lbDay.Visible = False
                    ' For one-time reminders the end date equals the start and is locked;
                    ' dtpStartDate_ValueChanged keeps the two equal afterwards.
                    .dtpEndDate.Value = .dtpStartDate.Value
                    .dtpEndDate.Enabled = False
                End With
            Else
                With Me
                    .nudCustomDay.Visible = False
                    .lbDay.Visible = False
                End With
            End If
        Catch ex As Exception
            MsgBox("发生错误，请重试。" & ex.Message, MsgBoxStyle.Exclamation, "未知错误")
        End Try
    End Sub

    Private Sub CmdReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReset.Click
        Call ResetInput()
    End Sub

    ''' <summary>
    ''' Reads the inputs, maps the frequency to a cycle code, validates, builds the key and record,
    ''' rejects duplicates, asks for confirmation, saves and refreshes the manager form; it returns
    ''' True only when the save completes, and every early return or exception yields False.
    ''' </summary>
    Private Function DoubtfulEvent_AppControlOfDoubtfulEvent() As Boolean
        Dim ApplyResult As Boolean
        Dim DayString As Object, EndDate As Object, SaveString As Object '定义变量
        Dim BgSoundPath As String
        Dim MonthString As Object, StrAdvanceDay As Object, CustomDays As Object, FreqCode As Object, StartDate As Object
        Dim KeyString As Object, StartDateString As Object, EndDateString As Object, ContentString As Object
        Dim AffairsName As Object, AffairsDiscription As Object, SearchStr As Object, YearString As Object

        BgSoundPath = ""
        With Me
            ' Forces the one-time rule again before reading the dates, so the saved range is a
            ' single day.
            If .txtOccurFreq.Text = "一次性" Then
                .dtpEndDate.Value = .dtpStartDate.Value
            End If
            AffairsName = CommonFun.GetSafeText(.txtAffairsName)
            AffairsDiscription = CommonFun.GetSafeText(.txtAffairsDiscription)
            SearchStr = .txtOccurFreq.Text '设定搜索内容
            StrAdvanceDay = .nudAdvanceDay.Value
            CustomDays = .nudCustomDay.Value
            StartDate = .dtpStartDate.Value
            EndDate = .dtpEndDate.Value
            BgSoundPath = .txtBgSoundPath.Text
        End With
        ApplyResult = False '定义按钮默认结果为False
        Try
            ' Day cycles end in "D" and month cycles in "月"; "一次性" shares "1D" with daily and is
            ' told apart by the frequency text stored first in the record; a custom value of 10
            ' gives "10D"; unmatched text gives "N".
            Select Case SearchStr    '根据搜索字符串的不同改变返回结果
                Case "每天"
                    FreqCode = "1D"
                Case "每周"
                    FreqCode = "7D"
                Case "每两周"
                    FreqCode = "14D"
                Case "每月"
                    FreqCode = "1月"
                Case "每两月"
                    FreqCode = "2月"
                Case "每季度"
                    FreqCode = "3月"
                Case "每半年"
                    FreqCode = "6月"
                Case "每年"
                    FreqCode = "12月"
                Case "每两年"
                    FreqCode = "24月"
                Case "每三年"
                    FreqCode = "36月"
                Case "每四年"
                    FreqCode = "48月"
                Case "每五年"
                    FreqCode = "60月"
                Case "每八年"
                    FreqCode = "96月"
                Case "每十年"
                    FreqCode = "120月"
                Case "工作日"
                    FreqCode = "WD"
                Case "周末"
                    FreqCode = "WE"
                Case "一次性"
                    FreqCode = "1D"
                Case "自定义天数"
                    FreqCode = CustomDays & "D"
                Case Else
                    FreqCode = "N"
            End Select

            ' The order of checks sets which message the user sees first: end before start, end
            ' already past, then a span over 7300 days (20 × 365, so exactly 20 calendar years,
            ' which include leap days, is rejected).
            If DateDiff(DateInterval.Day, CDate(StartDate), CDate(EndDate)) < 0 Then
                MsgBox("结束日期不能早于开始日期！", MsgBoxStyle.Exclamation, "日期错误")
                dtpEndDate.Focus()
                Return ApplyResult
            End If
            If DateDiff(DateInterval.Day, Today, CDate(EndDate)) < 0 Then
                MsgBox("结束日期已经过期了！", MsgBoxStyle.Exclamation, "日期错误")
                dtpEndDate.Focus()
                Return ApplyResult
            End If
            If DateDiff(DateInterval.Day, CDate(StartDate), CDate(EndDate)) > 7300 Then
                MsgBox("起止日期间隔不能超过20年，请重新设定结束日期！", MsgBoxStyle.Exclamation, "日期错误")
                dtpEndDate.Focus()
                Return ApplyResult
            End If
            ' The name is checked only after all the date checks pass.
            If CommonFun.IsNothingOrEmpty(AffairsName) Then
                MsgBox("事务名称不能为空！", MsgBoxStyle.Exclamation, "输入错误")
                txtAffairsName.Focus()
                Return ApplyResult
            End If
            ' An over-long name is cleared rather than trimmed.
            If Len(AffairsName) > 50 Then
                MsgBox("事务名称不能超过50个字符！", MsgBoxStyle.Exclamation, "输入错误")
                txtAffairsName.Text = ""
                txtAffairsName.Focus()
                Return ApplyResult
            End If

            YearString = Year(CDate(StartDate))
            MonthString = Month(CDate(StartDate))
            MonthString = Format(MonthString, "00")
            DayString = DateAndTime.Day(CDate(StartDate))
            DayString = Format(DayString, "00")
            StartDateString = YearString & MonthString & DayString
            YearString = Year(CDate(EndDate))
            MonthString = Month(CDate(EndDate))
            MonthString = Format(MonthString, "00")
            DayString = DateAndTime.Day(CDate(EndDate))
            DayString = Format(DayString, "00")
            EndDateString = YearString & MonthString & DayString
            ' The key is "MyAffairsRemindFlag《", the name and both dates as yyyyMMdd joined by "_".
            ' Month 3 and day 5 become "0305" through the "00" format, so keys sort and compare by date.
            KeyString = "MyAffairsRemindFlag《" & AffairsName & "_" & StartDateString & "_" & EndDateString
            ' Example: weekly with 2 advance days gives "每周@7D@2@" followed by the description.
            ContentString = SearchStr & "@" & FreqCode & "@" & StrAdvanceDay & "@" & AffairsDiscription

            ' The duplicate test uses the whole key, so the same name with a different date range
            ' counts as a new reminder.
            If mm.In_Db("M_Sys_Info", "Field_Name", KeyString) Then
                MsgBox("该事务提醒已经存在！", MsgBoxStyle.Exclamation, "重复事务")
                txtAffairsName.Text = ""
                txtAffairsName.Focus()
                Return ApplyResult
            End If
            ' Answering No returns False with all inputs left as they are.
            If MsgBox("确定要保存该事务提醒吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "保存确认") = MsgBoxResult.No Then
                Return ApplyResult
            End If

            '保 存 数 据
            SaveString = KeyString & "|"
            ' The stored record is key|frequency text@cycle@advance days@description|sound path.
            ' The path is last and may be empty.
            SaveString = SaveString & (ContentString & "|")
            SaveString = SaveString & BgSoundPath
            mm.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", SaveString, KeyString, "Remind", "Add") '将内容添加到数据库
            MsgBox("保存成功！", MsgBoxStyle.Exclamation, "保存结果")
            ApplyResult = True
            ' The default instance of the manager form reloads its table and view so the new
            ' record shows there.
            With My.Forms.Frm_Affairs_Remind_Mgr
                .DataViewTable()
                .Show_Data()
            End With
        Catch ex As Exception
            MsgBox("保存事务提醒时发生错误：" & ex.Message & "！", MsgBoxStyle.Exclamation, "保存错误")
        End Try
        Return ApplyResult
    End Function

    Sub CloseAddNew(ByVal Sender As Object, ByVal e As EventArgs) Handles CmdClose.Click '关闭
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the chosen path into the given text box; a cancelled dialog or empty name leaves the
    ''' box unchanged.
    ''' </summary>
    Private Sub SelectSoundFile(ByVal txtPath As TextBox)
        Dim FileName As Object
        Try
            With Me.ofdBackup
                .Filter = "Wav(*.wav)|*.wav|MP3(*.mp3)|*.mp3|midi(*.mid)|*.mid"
                .FileName = ""
                .Title = "选择账号备份的文件" ' Set the title.
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then ' Show the dialog.
                    FileName = Me.ofdBackup.FileName
                    If CommonFun.IsNothingOrEmpty(FileName) Then Exit Sub
                    txtPath.Text = FileName
                End If
            End With
        Catch ex As Exception
            MsgBox("无法选择本地如下提醒所需音乐文件。" & ex.Message, MsgBoxStyle.Exclamation, "选择文件")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Needs a non-empty path to an existing file; the caption becomes "停止" only after playback
    ''' starts, and an exception leaves the caption as it was.
    ''' </summary>
    Private Sub PlaySound(ByVal filepath As Object, ByVal thisButton As Object)
        Try
            Dim temp As AxWMPLib.AxWindowsMediaPlayer
            If CommonFun.IsNothingOrEmpty(filepath) Then
                MsgBox("请先选择提醒音乐文件！", MsgBoxStyle.Exclamation, "试听")
                Exit Sub
            End If
            If Not System.IO.File.Exists(filepath) Then
                MsgBox("文件处理错误!", MsgBoxStyle.Exclamation, "处理错误")
                Exit Sub
            End If
            temp = Me.BackgroundSound
            With temp
                .URL = filepath
                .Ctlcontrols.play()
            End With
            temp = Nothing
            thisButton.Text = "停止"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Errors are swallowed so callers can stop playback even when nothing is playing.
    ''' </summary>
    Private Sub StopSound()
        Dim temp As AxWMPLib.AxWindowsMediaPlayer
        Try
            temp = Me.BackgroundSound
            temp.Ctlcontrols.stop()
            temp = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub txtOccurFreq_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOccurFreq.SelectedValueChanged
        Call DoubtfulEvent_ResetControlOfDoubtfulEvent()
    End Sub

    Private Sub CmdSaveContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveContinue.Click
        Dim ReturnResults As Boolean
        ' ReturnResults is True when the save failed, so the form keeps its inputs; on success
        ' only the name is cleared, letting the other fields be reused for the next reminder.
        ReturnResults = Not DoubtfulEvent_AppControlOfDoubtfulEvent() 'True等于返回要强制执行，False反之
        If ReturnResults Then
            Exit Sub
        End If
        Me.txtAffairsName.Text = ""
        Me.txtAffairsName.Focus()
    End Sub

    Private Sub CmdSaveClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveClose.Click
        Dim ReturnResults As Boolean
        ' On a failed save the form stays open; on success it closes.
        ReturnResults = Not DoubtfulEvent_AppControlOfDoubtfulEvent() 'True等于返回要强制执行，False反之
        If ReturnResults Then
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Dim Rs As Boolean
        ' Only the one-time frequency ties the end date to the start date here; other frequencies
        ' keep their end date until the frequency is reselected.
        Rs = txtOccurFreq.Text = "一次性"
        If Rs Then
            Me.dtpEndDate.Value = Me.dtpStartDate.Value
        End If
    End Sub

    Private Sub CmdBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBrowser.Click
        Call SelectSoundFile(txtBgSoundPath)
    End Sub

    Private Sub CmdListen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdListen.Click
        Dim ListenText As Object
        ' The caption is read before StopSound, because every click first stops any current
        ' playback; "试听" starts a preview, any other caption just resets the button.
        ListenText = CmdListen.Text
        Call StopSound()
        If ListenText = "试听" Then
            Call PlaySound(txtBgSoundPath.Text, CmdListen)
            Exit Sub
        End If
        CmdListen.Text = "试听"
    End Sub

    Private Sub Frm_Affairs_Remind_Add_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops playback before the form goes away and restores the caption.
        Call StopSound()
        CmdListen.Text = "试听"
    End Sub

    Private Sub Frm_Affairs_Remind_Add_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        Try
            ' Only file drops get a drop effect; other data gets no effect, so DragDrop does not
            ' fire for it.
            If e.Data.GetDataPresent(DataFormats.FileDrop, False) = True Then e.Effect = DragDropEffects.All
        Catch ex As Exception
            MsgBox("拖动文件错误" & ex.Message, MsgBoxStyle.Exclamation, "文件错误!")
        End Try
    End Sub

    Private Sub Frm_Affairs_Remind_Add_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' The dropped file path is handed to the shared helper together with the sound path box.
        CommonFun.DropFileToTextBox(e, Me.txtBgSoundPath, Nothing, 0)
    End Sub
End Class
