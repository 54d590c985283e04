' Drives a date-range statistics form: choosing a period preset fills the begin and end date
' pickers and then calls Show_Data, and the query button calls Show_Data directly. For the
' all-records preset, updateTypeSelected first reads the earliest and latest dates in the M_Payout
' and M_Income tables over the shared PublicDb connection and PublicRs recordset. The load handler
' prepares the form and logs entry, and closing logs exit and may shut down the whole application.
' The copy, select-all, save and print menu items work on the RichTextBox_Result text.
Imports System.Management
Imports System.Windows.Forms.DataVisualization.Charting
Imports AppCommon
Imports AppShutdown


Partial Public Class Frm_PI_Day_Stat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the date pickers from the preset in ComboBox_Type.Text and then calls Show_Data, so
    ''' Show_Data always runs after the pickers hold the new range. A text that matches no case
    ''' leaves the pickers as they were.
    ''' </summary>
    Public Sub updateTypeSelected()
        Dim quarterMonth As Object
        Dim dtEnd As Date
        Dim valEnd2 As Object
        Dim sqlEnd2 As String
        Dim valBegin2 As Object
        Dim sqlBegin2 As String
        Dim valEnd1 As Object
        Dim sqlEnd1 As String
        Dim valBegin1 As Object
        Dim sqlBegin1 As String
        Dim dtBegin As Date
        Dim periodStart As Object
        Dim selType As Object
        Dim dayDiffBegin As Long
        Dim dayDiffEnd As Long
        Dim curMonth As Integer

        ' Today is the fallback for both ends when a table has no dates, or when the aggregate
        ' returns no date value.
        dtBegin = Today
        dtEnd = Today

        sqlBegin1 = "select Min(Payout_Date) from M_Payout"
        sqlEnd1 = "select Max(Payout_Date) from M_Payout"
        sqlBegin2 = "select Min(Income_Date) from M_Income"
        sqlEnd2 = "select Max(Income_Date) from M_Income"

        ' All four aggregates are run every time, even for presets that never use them. The one
        ' shared PublicRs is closed before each reassignment.
        Try
            PublicRs = PublicDb.QueryExt(sqlBegin1)
            valBegin1 = PublicRs.Fields(0).Value
            PublicRs.Close()
            PublicRs = PublicDb.QueryExt(sqlEnd1)
            valEnd1 = PublicRs.Fields(0).Value
            PublicRs.Close()
            PublicRs = PublicDb.QueryExt(sqlBegin2)
            valBegin2 = PublicRs.Fields(0).Value
            PublicRs.Close()
            PublicRs = PublicDb.QueryExt(sqlEnd2)
            valEnd2 = PublicRs.Fields(0).Value
            PublicRs.Close()
        Finally
            PublicRs = Nothing
            PublicDb.DbDisconnect()
        End Try

        If IsDate(valBegin1) Then
            dtBegin = CDate(valBegin1)
        End If

        ' DateDiff counts days from the income minimum to the current begin, so a positive result
        ' means income data starts earlier and wins. Example: payouts from 2020-03-01 and income
        ' from 2020-01-15 give 46, so the begin becomes 2020-01-15.
        If IsDate(valBegin2) Then
            dayDiffBegin = DateDiff(DateInterval.Day, CDate(valBegin2), dtBegin)
            If dayDiffBegin > 0 Then
                dtBegin = CDate(valBegin2)
            End If
        End If

        If IsDate(valEnd1) Then
            dtEnd = CDate(valEnd1)
        End If

        ' A negative day difference means income data ends later than payouts, so the later date
        ' becomes the end.
        If IsDate(valEnd2) Then
            dayDiffEnd = DateDiff(DateInterval.Day, CDate(valEnd2), dtEnd)
            If dayDiffEnd < 0 Then
                dtEnd = CDate(valEnd2)
            End If
        End If

        selType = ComboBox_Type.Text

        ' Maps the current month to the first month of its quarter. For example, month 5 gives 4
        ' and month 11 gives 10.
        curMonth = Month(Today)
        If curMonth < 4 Then
            quarterMonth = 1
        ElseIf curMonth < 7 Then
            quarterMonth = 4
        ElseIf curMonth < 10 Then
            quarterMonth = 7
        Else
            quarterMonth = 10
        End If

        Select Case selType
            Case "本月"
                periodStart = DateSerial(Year(Today), Month(Today), 1)
                DateTimePicker_Begin.Value = CDate(periodStart)
                periodStart = DateAdd(DateInterval.Month, 1, CDate(periodStart))
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, CDate(periodStart))
            Case "本季度"
                ' In May this begins on April 1. Adding one quarter gives July 1, and the day
                ' before that gives an end of June 30.
                periodStart = DateSerial(Year(Today), CInt(quarterMonth), 1)
                DateTimePicker_Begin.Value = CDate(periodStart)
                periodStart = DateAdd(DateInterval.Quarter, 1, CDate(periodStart))
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, CDate(periodStart))
            Case "本年度"
                periodStart = DateSerial(Year(Today), 1, 1)
                DateTimePicker_Begin.Value = CDate(periodStart)
                periodStart = DateAdd(DateInterval.Year, 1, CDate(periodStart))
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, CDate(periodStart))
            Case "上月"
                ' The end is the day before the first of this month, and the begin is one month
                ' earlier. In January this gives December 1 to December 31 of the prior year.
                periodStart = DateSerial(Year(Today), Month(Today), 1)
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, CDate(periodStart))
                periodStart = DateAdd(DateInterval.Month, -1, CDate(periodStart))
                DateTimePicker_Begin.Value = CDate(periodStart)
            Case "上季度"
                ' The previous quarter ends the day before the current quarter starts. In May that
                ' is March 31, with a begin of January 1.
                periodStart = DateSerial(Year(Today), CInt(quarterMonth), 1)
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, CDate(periodStart))
                periodStart = DateAdd(DateInterval.Quarter, -1, CDate(periodStart))
                DateTimePicker_Begin.Value = CDate(periodStart)
            Case "上年度"
                periodStart = DateSerial(Year(Today), 1, 1)
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, CDate(periodStart))
                periodStart = DateAdd(DateInterval.Year, -1, CDate(periodStart))
                DateTimePicker_Begin.Value = CDate(periodStart)
            Case "近半年"
                ' The end is yesterday, but the begin counts back six months from today, not from
                ' yesterday.
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, Today)
                periodStart = DateAdd(DateInterval.Month, -6, Today)
                DateTimePicker_Begin.Value = CDate(periodStart)
            Case "近一年"
                DateTimePicker_End.Value = DateAdd(DateInterval.Day, -1, Today)
                periodStart = DateAdd(DateInterval.Year, -1, Today)
                DateTimePicker_Begin.Value = CDate(periodStart)
            Case "今天"
                DateTimePicker_Begin.Value = Today
                DateTimePicker_End.Value = Today
            Case "全部"
                DateTimePicker_Begin.Value = dtBegin
                DateTimePicker_End.Value = dtEnd
        End Select

        Show_Data()

    End Sub

    ''' <summary>
    ''' Handles Load despite its name. Errors in setup are shown in a message box rather than
    ''' closing the form.
    ''' </summary>
    Private Sub Event_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            Icon = Frm_Main.Icon

            AppLog.Insert(AppLog.Get_module_name(Me.Name), "查询医院日调度")

            initForm()

            AutoScroll = True
            With SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch ex As Exception
            MsgBox("发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "错误")

        End Try


    End Sub

    Private Sub Form_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        AppLog.Insert(AppLog.Get_module_name(Me.Name), "查询医院日调度模块关闭")

        ' IsAppExit decides whether closing this form also ends the application.
        If IsAppExit Then
            ExitApplication()
        End If


    End Sub

    Private Sub CMD_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub CMD_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        Show_Data()
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        RichTextBox_Result.Copy()
    End Sub

    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        RichTextBox_Result.SelectAll()
    End Sub

    Private Sub ComboBox_Type_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateSelected.SelectedValueChanged
        updateTypeSelected()
    End Sub

    ''' <summary>
    ''' Handles the Menu_PatientList item but saves the result text as RTF through rtbPrint_dll.
    ''' </summary>
    Private Sub CMD_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_PatientList.Click
        rtbPrint_dll.rtbPrint.SaveRtf(RichTextBox_Result)
    End Sub

    Private Sub CMD_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Print.Click
        rtbPrint_dll.rtbPrint.PrintRtf(RichTextBox_Result)
    End Sub

End Class
