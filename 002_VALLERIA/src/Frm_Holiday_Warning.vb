' Shows a small, always-on-top window that does not take focus and warns about upcoming holidays,
' built from the shared g_HolidayData rows and today's lunar text. Loading sets the opened flag
' and runs InitForm, which fills both text boxes through 加载假期内容 and then places the window near
' the right edge of the working area. Closing runs its work once per load: it saves the checkbox
' choice to M_Sys_Info and logs the exit if the window is visible. The remaining handlers select,
' copy, zoom or follow links in the holiday text box.
Imports VALLERIA.Functions
Public Class Frm_Holiday_Warning
    ''' <summary>
    ''' Records the moment InitForm last ran.
    ''' </summary>
    Public currTime As Date
    ''' <summary>
    ''' True from Load until the first FormClosing, so that closing work runs once and a second
    ''' close request neither saves nor logs again.
    ''' </summary>
    Public isCurrFormLoadAndOpened As Boolean
    ''' <summary>
    ''' 显示窗体时不激活窗体
    ''' </summary>
    ''' <returns></returns>
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 变量：左边屏幕宽度
    ''' </summary>
    ''' <remarks></remarks>
    Dim Left_ScreenWidth As Integer
    ''' <summary>
    ''' 定义：关闭窗体时的事件函数
    ''' </summary>
    ''' <param name="Sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_Holiday_Warning_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If the form was never loaded, or closing already ran, nothing is saved or logged.
        If Not isCurrFormLoadAndOpened Then Exit Sub
        isCurrFormLoadAndOpened = False
        ' Saving happens on every close path, so the checkbox state is stored even when the window
        ' is closed without the confirm button.
        Call save_Not_Autoslide()
        If Me.Visible = True Then
            ' 若用户退出，则记录用户退出时间
            Call UserRunningLog(Me, "User Exit")
        End If
    End Sub
    ''' <summary>
    ''' 定义：窗体的大小和位置发生变化时的事件
    ''' </summary>
    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Reuses the left offset computed in InitForm; the trailing string is handed to SmallOrBig
        ' unchanged.
        Call SmallOrBig(Me, Left_ScreenWidth, 4, "定义：窗体恢复按钮的事件函数 " & vbCrLf & _
                     vbCrLf & "其中，g_FormHeight=" & CStr("527"))
    End Sub

    ''' <summary>
    ''' 定义：窗体加载时的事件函数
    ''' </summary>
    ''' <param name="Sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_Holiday_Warning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before InitForm, so a close that follows a failed initialisation still saves the
        ' choice.
        isCurrFormLoadAndOpened = True
        Call InitForm()
    End Sub


    ''' <summary>
    ''' 加载假期内容 catches its own errors, so this Catch only sees failures in positioning or the
    ''' topmost call, and the steps after the failing one are skipped.
    ''' </summary>
    Public Sub InitForm()
        Try
            currTime = Now
            Call 加载假期内容()
            ' Puts the form's right side 50 pixels short of the working area's right edge; a
            ' 1920-pixel working area and a 400-pixel form give 1470.
            Left_ScreenWidth = My.Computer.Screen.WorkingArea.Width - Me.Width - 50
            Call VALLERIA.Functions.FormPosition(Me, Left_ScreenWidth)
            ' Together with ShowWithoutActivation returning True, the window stays above others
            ' without taking keyboard focus.
            Call g_FormHelper.SetFormTopmost(Me, True)
        Catch ex As Exception
            MsgBox("设置窗体时发生错误！" & vbCrLf & vbCrLf & _
                   "错误描述：" & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   "系统提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds the header for txtDisplayInfo (Gregorian date, g_TodayInfo, lunar text, optional
    ''' notice) and the listing for rtbDataView; on any failure its Catch shows a message and both
    ''' text boxes keep what they held before.
    ''' </summary>
    Private Sub 加载假期内容()
        Dim d_day As Integer '相隔天数
        Dim holidays As Object
        Dim dtHoliday As Object
        Dim sTodayText As Object
        Dim r_i As Integer
        Dim sStatePrefix As String = ""
        Dim h_kssj As Object
        Dim nextHolidays As Object
        Dim sSeparator As Object
        Dim sState As String = ""
        Dim sDayName As String = ""
        Dim holidayDays As Object
        Dim nongli As Object
        Dim sLabelText As Object
        Dim nearHolidays As Object
        Dim i_Forecast_Display_Days As Integer '预警显示的天数
        Dim iNowMinute As Integer
        Dim dtDataView As Object(,)
        Dim iNowDay As Integer
        Dim iNowHour As Integer
        Dim iNowMonth As Integer
        Dim sNowDate As String
        Dim iNowYear As Integer
        Dim sLine As Object
        Try
            sLine = vbCrLf
            nearHolidays = "近期假期提醒：" & sLine
            nextHolidays = ""
            ' Holidays starting 1 to 7 days ahead go into the next-week section.
            i_Forecast_Display_Days = 7
            sSeparator = "------------------------"
            sStatePrefix = "状态："
            iNowYear = Year(Now)
            iNowMonth = Month(Now)
            iNowDay = DateAndTime.Day(Now)
            iNowHour = Hour(Now)
            iNowMinute = Minute(Now)
            ' Month, day and hour are not zero-padded, so 9 o'clock on the 5th of March yields
            ' year-3-5 9; the minute is passed separately.
            sNowDate = iNowYear & "-" & iNowMonth & "-" & iNowDay & " " & iNowHour
            nongli = g_NongliHelper.getNongliFromDate(sNowDate, iNowMinute, OBJ_oraSQL, False)
            ' Keeps only the text before the marker 组织生活日; if the marker is missing, InStr returns
            ' 0, Mid receives length -1 and throws, and the Catch below reports it with neither
            ' text box filled.
            nongli = Mid(nongli, 1, InStr(nongli, "组织生活日") - 1)
            sTodayText = Format(Today, "yyyy年M月d日")
            sLabelText = "今天是"
            sLabelText &= "公历"
            sLabelText &= sTodayText
            sLabelText &= "，"
            sLabelText &= g_TodayInfo
            sLabelText &= sLine
            sLabelText &= "农历"
            sLabelText &= "："
            sLabelText &= nongli
            ' The notice line is added only when g_HolidayNotice holds a value.
            If Not IsNullOrEmptyValue(g_HolidayNotice) Then
                sLabelText &= sLine & "提示" & "："
                sLabelText &= g_HolidayNotice
            End If
            nextHolidays &= "下周假期："
            nextHolidays &= sLine
            dtDataView = g_HolidayData
            ' Walks every row of the zero-based first dimension; column 2 holds the start date, 1
            ' the name, 4 the arrangement, 5 the make-up note, 6 the end date and 10 the
            ' adjusted-rest flag.
            For r_i = 1 To UBound(dtDataView, 1) + 1
                h_kssj = dtDataView(r_i - 1, 2)
                ' Counts calendar days from today to the start date, so a holiday that began
                ' before today gives a negative number and appears in neither section.
                d_day = CInt(DateDiff(DateInterval.Day, Today, CDate(h_kssj)))
                sDayName = ""
                sState = ""
                ' Starts 0 to 2 days away are listed here with a today, tomorrow or day-after
                ' label; a start 1 day away is written here as (明天) and again in the next-week
                ' section below.
                If (d_day * 1 >= 0 And d_day * 1 <= 2) Then '今天起 往后2天
                    Select Case d_day
                        Case 0
                            sDayName = "（今天）"
                            sState = "假期已开始"
                        Case 1
                            sDayName = "（明天）"
                            sState = "明天开始放假"
                        Case 2
                            sDayName = "（后天）"
                            sState = "后天开始放假"
                    End Select
                    nearHolidays &= sSeparator & sLine
                    nearHolidays &= "假期名称："
                    nearHolidays &= dtDataView(r_i - 1, 1) & sDayName & sLine
                    nearHolidays &= "开始日期："
                    dtHoliday = h_kssj
                    dtHoliday = CDate(dtHoliday)
                    dtHoliday = Format(dtHoliday, "yyyy年M月d日")
                    nearHolidays &= dtHoliday & sLine
                    nearHolidays &= "假期安排："
                    nearHolidays &= dtDataView(r_i - 1, 4)
                    ' The total comes from getHowMuchHoliday with start, end and column 7, and is
                    ' appended only when it returns a value.
                    holidayDays = g_HolidayHelper.getHowMuchHoliday(dtDataView(r_i - 1, 2), dtDataView(r_i - 1, 6), dtDataView(r_i - 1, 7))
                    If Not IsNullOrEmptyValue(holidayDays) Then
                        nearHolidays &= "（共" & holidayDays & "天）"
                    End If
                    nearHolidays &= sLine
                    nearHolidays &= "调休说明："
                    nearHolidays &= dtDataView(r_i - 1, 5) & sLine
                    nearHolidays &= "结束日期："
                    nearHolidays &= dtDataView(r_i - 1, 6) & sLine
                    nearHolidays &= "是否调休："
                    ' CBool throws if column 10 cannot be read as a Boolean, which ends the whole
                    ' listing through the Catch.
                    nearHolidays &= IIf(CBool(dtDataView(r_i - 1, 10)), "是", "否") & sLine
                    nearHolidays &= sStatePrefix & sState & sLine
                End If
                ' Recomputed from the same inputs, so d_day equals the value found above.
                h_kssj = dtDataView(r_i - 1, 2)
                d_day = CInt(DateDiff(DateInterval.Day, Today, CDate(h_kssj)))
                ' Today's holiday is excluded here; a start 5 days away appears only in this
                ' section.
                If (d_day * 1 > 0 And d_day * 1 <= i_Forecast_Display_Days) Then
                    '只显示 i_Forecast_Display_Days 天内的假期
                    nextHolidays &= sSeparator & sLine
                    nextHolidays &= "假期名称："
                    ' sDayName still carries the label set above for starts 1 or 2 days away and
                    ' is empty for 3 to 7, since it is reset at the top of each row.
                    nextHolidays &= dtDataView(r_i - 1, 1) & sDayName & sLine
                    nextHolidays &= "开始日期："
                    dtHoliday = h_kssj
                    dtHoliday = CDate(dtHoliday)
                    dtHoliday = Format(dtHoliday, "yyyy年M月d日")
                    nextHolidays &= dtHoliday & sLine
                    nextHolidays &= "假期安排："
                    nextHolidays &= dtDataView(r_i - 1, 4)
                    holidayDays = g_HolidayHelper.getHowMuchHoliday(dtDataView(r_i - 1, 2), dtDataView(r_i - 1, 6), dtDataView(r_i - 1, 7))
                    If Not IsNullOrEmptyValue(holidayDays) Then
                        nextHolidays = nextHolidays & "（共" & holidayDays & "天）"
                    End If
                    nextHolidays &= sLine
                    nextHolidays &= "调休说明："
                    nextHolidays &= dtDataView(r_i - 1, 5) & sLine
                    nextHolidays &= "结束日期："
                    nextHolidays &= dtDataView(r_i - 1, 6) & sLine
                    nextHolidays &= "是否调休："
                    nextHolidays &= IIf(CBool(dtDataView(r_i - 1, 10)), "是", "否") & sLine
                End If
            Next
            holidays = nearHolidays
            ' A separator and four line breaks divide the two sections; the near section's heading
            ' is written even when no holiday falls within 2 days.
            holidays &= sSeparator & sLine & sLine & sLine & sLine
            holidays &= nextHolidays
            Me.rtbDataView.Text = holidays
            Me.txtDisplayInfo.Text = sLabelText
            Me.txtDisplayInfo.ForeColor = Color.Red
        Catch ex As Exception
            MsgBox("加载假期内容时发生错误。" & vbCrLf & vbCrLf & _
                   "错误提示：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub


    ''' <summary>
    ''' 自定义函数：保存“本周工作日已知晓假期”的选择
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub save_Not_Autoslide()
        ' Stores the checkbox choice as one pipe-separated value whose leading field is the
        ' checkbox's name.
        Try
            Dim strDate As String = ""
            Dim bInclude_today As Boolean = cbIKnowHoliday.Checked
            Dim objSystemInfo As clsSystemInfo
            Dim strClassName As String

            objSystemInfo = g_SystemInfo
            strClassName = cbIKnowHoliday.Name
            strDate = strDate & strClassName & "|"

            '将“包含今天”的选择保存下来
            If bInclude_today Then
                ' Checked stores today's date as yyyy-MM-dd, giving cbIKnowHoliday|date|, so the
                ' saved value records the day of acknowledgement.
                strDate = strDate & FormatDateText(CStr(Today), "yyyy-MM-dd") & "|"
            Else
                ' Unchecked stores the Boolean's text, giving cbIKnowHoliday|False|.
                strDate = strDate & bInclude_today & "|"
            End If
            ' The key value passed is the checkbox name, the same text that leads the saved value.
            objSystemInfo.Save_Data("M_Sys_Info", _
                                "Field_Name", _
                                "Field_Name|Filed_Value|Remark", _
                                strDate, _
                                strClassName, _
                                "默认值", _
                                "选择不显示假期日期")

            objSystemInfo = Nothing
        Catch ex As Exception
            MsgBox("执行" & ChrW(&H201C) & "指定天内是否包括今天的选择保存" & ChrW(&H201D) & "过程中发生错误！" & vbCrLf & vbCrLf & _
                   "错误描述：" & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   "系统提示")
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Closing triggers FormClosing, which saves the checkbox choice and logs the exit.
    ''' </summary>
    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Passes the text of a link detected in the holiday listing to 打开所选文件.
    ''' </summary>
    Private Sub rtbDataView_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbDataView.LinkClicked
        Call 打开所选文件(e.LinkText)
    End Sub

    ''' <summary>
    ''' These context-menu items and the three buttons below share the same helpers on rtbDataView.
    ''' </summary>
    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSelectAll.Click
        Me.rtbDataView.SelectAll()
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmCopy.Click
        Me.rtbDataView.Copy()
    End Sub

    Private Sub 放大ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmMagnify.Click
        Call RichTextBoxZoom.ZoomIn(Me.rtbDataView)
    End Sub

    Private Sub 缩小ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmShrink.Click
        Call RichTextBoxZoom.ZoomOut(Me.rtbDataView)
    End Sub

    Private Sub 恢复ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRecovery.Click
        Call RichTextBoxZoom.ZoomReset(Me.rtbDataView)
    End Sub

    ''' <summary>
    ''' Zooms rtbDataView only; txtDisplayInfo keeps its size.
    ''' </summary>
    Private Sub Cmd_Big_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Big.Click
        Call RichTextBoxZoom.ZoomIn(Me.rtbDataView)
    End Sub

    Private Sub BtnLittle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Small.Click
        Call RichTextBoxZoom.ZoomOut(Me.rtbDataView)
    End Sub

    Private Sub BtnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Recover.Click
        Call RichTextBoxZoom.ZoomReset(Me.rtbDataView)
    End Sub

End Class
