''' <summary>
''' A notification popup that fills its labels with prepared tip text plus computed uptime figures,
''' resizes itself, then places itself near the bottom-right of the screen's working area. On Load,
''' setFormLocation first records the designer height in formHeight and then calls getNotifyTipInfo.
''' That method fills every label and sets the new height from formHeight. The position is computed
''' only after that, so it uses the final height. Errors in each step are caught and shown in a
''' message box, not thrown.
''' </summary>
Public Class Frm_Notify_Date_Tip
    Private runSeconds As Long
    Private formHeight As Integer
    Public ReadOnly Property AssemblyVersion() As String
        Get
            ' Returns the four-part version of the running assembly, shown in the title bar.
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property

    ''' <summary>
    ''' Reads entries 0 to 10 of the shared notifyTipInfo array, so that array must hold at least
    ''' eleven items before this runs. Entries 0 to 9 go to labels and entry 10 is a height
    ''' adjustment. It relies on formHeight having been set by setFormLocation.
    ''' </summary>
    Public Sub getNotifyTipInfo()
        Try
            Dim dtStart As Date
            Dim tmpDay As Integer
            Dim tmpHour As Integer
            Dim tmpMinute As Integer
            Dim tmpSecond As Integer
            Dim heightOffset As Integer
            Dim tmpDate As String
            Dim tmpStart As String
            Dim tmpStr As String = continuousWorkDays

            ' A null or empty continuous-day count is shown as 0.
            If IsNullOrEmptyValue(tmpStr) Then
                tmpStr = "0"
            End If

            Me.Text = "(*^__^*) V" & AssemblyVersion
            lblDateTip.Text = "您已连续工作：" & tmpStr & "天"
            lblDateTip1.Text = notifyTipInfo(0)
            lblDateTip2.Text = notifyTipInfo(1) & Format(Now, "yyyy年M月d日 dddd") & " " & GetHourPeriod(Hour(Now))
            lblDateTip3.Text = notifyTipInfo(2)
            lblDateTip4.Text = notifyTipInfo(3)
            lblDateTip5.Text = notifyTipInfo(4)
            lblDateTip6.Text = notifyTipInfo(5)
            lblDateTip7.Text = notifyTipInfo(6)
            lblDateTip8.Text = notifyTipInfo(7)
            lblDateTip9.Text = notifyTipInfo(8) & GetWeekInfo(Now)
            lblDateTip10.Text = notifyTipInfo(9)

            '开机运行时间
            tmpSecond = CInt(DateDiff(DateInterval.Second, My.Forms.Frm_Main.computerStartTime, Now))
            ' Breaks total seconds into days, hours, minutes and seconds. For example, 90061
            ' seconds gives 1501 minutes, 25 hours and 1 day. The subtractions below then leave 1
            ' second, 1 minute and 1 hour, giving 1 day 1 hour 1 minute 1 second.
            tmpMinute = CInt(Int(tmpSecond / 60))
            tmpHour = CInt(Int(tmpMinute / 60))
            tmpDay = CInt(Int(tmpHour / 24))
            tmpSecond = tmpSecond - tmpMinute * 60
            tmpMinute = tmpMinute - tmpHour * 60
            tmpHour = tmpHour - tmpDay * 24

            tmpDate = "开机已运行："
            tmpStart = "开机时间："
            tmpStart &= Format(My.Forms.Frm_Main.computerStartTime, "yyyy-MM-dd HH:mm:ss")

            ' Starts the text at the largest non-zero unit and always prints the smaller units
            ' after it, even when they are zero. So 3600 seconds reads as 1 hour 0 minutes 0
            ' seconds.
            If tmpDay > 0 Then
                tmpDate = tmpDate & tmpDay & "天" & tmpHour & "小时" & tmpMinute & "分钟" & tmpSecond & "秒"
            ElseIf tmpHour > 0 Then
                tmpDate = tmpDate & tmpHour & "小时" & tmpMinute & "分钟" & tmpSecond & "秒"
            ElseIf tmpMinute > 0 Then
                tmpDate = tmpDate & tmpMinute & "分钟" & tmpSecond & "秒"
            Else
                tmpDate = tmpDate & tmpSecond & "秒"
            End If
            lblDateTip11.Text = tmpDate
            lblDateTip12.Text = tmpStart

            '软件运行时间
            dtStart = My.Forms.Frm_Main.currAppRunTimeOnStart
            ' Same breakdown as above, measured from the application's start time instead of the
            ' computer's.
            tmpSecond = CInt(DateDiff(DateInterval.Second, dtStart, Now))
            tmpMinute = CInt(Int(tmpSecond / 60))
            tmpHour = CInt(Int(tmpMinute / 60))
            tmpDay = CInt(Int(tmpHour / 24))
            tmpSecond = tmpSecond - tmpMinute * 60
            tmpMinute = tmpMinute - tmpHour * 60
            tmpHour = tmpHour - tmpDay * 24

            tmpDate = "软件已运行："
            tmpStart = "软件启动时间："
            tmpStart &= Format(dtStart, "yyyy-MM-dd HH:mm:ss")

            If tmpDay > 0 Then
                tmpDate = tmpDate & tmpDay & "天" & tmpHour & "小时" & tmpMinute & "分钟" & tmpSecond & "秒"
            ElseIf tmpHour > 0 Then
                tmpDate = tmpDate & tmpHour & "小时" & tmpMinute & "分钟" & tmpSecond & "秒"
            ElseIf tmpMinute > 0 Then
                tmpDate = tmpDate & tmpMinute & "分钟" & tmpSecond & "秒"
            Else
                tmpDate = tmpDate & tmpSecond & "秒"
            End If
            lblDateTip14.Text = tmpDate
            lblDateTip13.Text = tmpStart

            heightOffset = 36
            ' Mid is 1-based, so this tests the first five characters of entry 7. When they match
            ' that prefix, the form is trimmed by 24 pixels instead of 36.
            If Mid(notifyTipInfo(7), 1, 5) = "本周已工作" Then
                heightOffset = 24
            End If
            ' Adds to the stored designer height rather than the current height, so repeated calls
            ' from the same start do not grow the form. Entry 10 is converted to a number
            ' implicitly, and a non-numeric value lands in the Catch.
            Me.Height = formHeight + notifyTipInfo(10) - heightOffset
        Catch ex As Exception
            MsgBox("无法获取桌面提醒信息。 ( #4002 )" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "哎呀 (;´д｀)")
        End Try
    End Sub

    ''' <summary>
    ''' Splits the text on the full-width comma and reads indexes 0 to 12, so it needs at least 13
    ''' parts. Fewer parts raise an index error, which is caught.
    ''' </summary>
    Private Sub getBirhthday()
        Try
            Dim strBirthday As Object
            Dim birthdayDate() As Object
            Dim tmpDate1 As Object
            Dim tmpDate2 As Object
            Dim tmpDate3 As Object

            strBirthday = lunarCalendar.getBirthdayBaZi(Now)

            If Not IsNullOrEmptyValue(strBirthday) Then
                birthdayDate = Split(strBirthday, "，")
                tmpDate1 = birthdayDate(0) & "，" & birthdayDate(12) & "，" & birthdayDate(1) & "，" & birthdayDate(2) & "，" & birthdayDate(3) & "，"
                tmpDate2 = birthdayDate(4) & "，" & birthdayDate(5) & "，" & birthdayDate(6) & "，" & birthdayDate(7)
                tmpDate3 = birthdayDate(8) & "，" & birthdayDate(9) & "，" & birthdayDate(10) & "，" & birthdayDate(11)
            End If
        Catch ex As Exception
            MsgBox("获取出生八字信息发生错误。( #2086 )" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "哎呀 (;´д｀)")
        End Try
    End Sub

#Region "设置窗体位置"
    Private Sub setFormLocation()
        Try
            ' Must be captured before getNotifyTipInfo changes Me.Height.
            formHeight = Me.Height
            getNotifyTipInfo()
            Dim dWidth As Integer
            Dim dHeight As Integer
            'WorkingArea.Bottom是去除状态栏的宽，所以使用WorkingArea.Height
            dWidth = My.Computer.Screen.WorkingArea.Width - Me.Width - 60
            dHeight = My.Computer.Screen.WorkingArea.Height - Me.Height - 3

            OriginScreen(Me, dWidth, dHeight)
        Catch ex As Exception
            MsgBox("设置窗体位置出现错误。 ( #3482 )" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "哎呀 (;´д｀)")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Loading the form runs the whole fill, resize and position sequence.
    ''' </summary>
    Private Sub Frm_Notify_Date_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        setFormLocation()
    End Sub

End Class
