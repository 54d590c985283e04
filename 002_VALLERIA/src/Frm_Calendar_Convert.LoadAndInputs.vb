' Handles the load, close and input events of a calendar conversion form, and passes the entered
' date on to a detail form. Changes to the year, month, hour and minute controls call
' ngj_HaveChanged. A month change calls Update_DayRange first. Lunar month and day selections call
' NL_HaveChanged. The today button writes every date control with tj_GL_goriqi cleared, then makes
' one recompute call. UseRY_goDetail gathers either the solar or the lunar values, copies them
' into fields of Frm_Calendar_More_Detail and shows that form through Common.ShowChildForm.
Imports System.Runtime.InteropServices
Partial Public Class Frm_Calendar_Convert
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Btn_Day_Again_Now_Click sets this to False while it writes the date controls and back to True
  ''' just before its own ngj_HaveChanged call.
  ''' </summary>
  Private tj_GL_goriqi As Boolean

#Region " 事件函数集 "
  ''' <summary>
  ''' 刷新
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub SuperTooltip1_BeforeTooltipDisplay(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The log entry is written before the refresh, so it is recorded even if Refresh_module_site
    ' throws.
    file_module.file_log.Insert(file_module.file_log.Get_module_name(Me.Name), "开始刷新")
    Call Refresh_module_site()
  End Sub
  ''' <summary>
  ''' 窗体加载
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub Frm_Calendar_Convert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' If the registration check returns False, a message is shown and the form closes during its
    ' own Load.
    If Not file_module.file_dongle.Product_Is_Registration() Then
      Call MsgBox("窗体加载发生异常.", MsgBoxStyle.Exclamation, "")
      Me.Close()
    End If
  End Sub
  ''' <summary>
  ''' 窗体关闭
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub Frm_Calendar_Convert_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    file_module.file_log.Insert(file_module.file_log.Get_module_name(Me.Name), "开始窗体关闭")
    ' The close is logged first, then the shared FormClose routine is given this form.
    Call moudleSource.Common.FormClose(Me)
  End Sub
  Private Sub ngj_y_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudYear.ValueChanged
    Call ngj_HaveChanged()
  End Sub
  Private Sub ngj_m_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMonth.ValueChanged
    ' Update_DayRange runs before ngj_HaveChanged, so the recompute sees the day control after the
    ' month's adjustment.
    Call Update_DayRange()
    Call ngj_HaveChanged()
  End Sub
  Private Sub ngj_r_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Call ngj_HaveChanged()
  End Sub
  ''' <summary>
  ''' One handler serves both the hour and the minute control.
  ''' </summary>
  Private Sub ngj_hever_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudHour.ValueChanged, nudMinute.ValueChanged
    Call ngj_HaveChanged()
  End Sub
  Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
    Me.Close()
  End Sub
  Private Sub cmb_NL_Month_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonth_1.SelectedIndexChanged
    Call NL_HaveChanged()
  End Sub
  Private Sub cmb_NL_Day_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDay_1.SelectedIndexChanged
    Call NL_HaveChanged()
  End Sub
  ''' <summary>
  ''' 公历年月日重算现在
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub Btn_Day_Again_Now_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdToday.Click
    Try
      ' The flag stays False for all five assignments below, each of which can raise a
      ' ValueChanged event.
      tj_GL_goriqi = False
      With Me
        .ngj_y.Value = Year(Today)
        .ngj_m.Value = Month(Today)
        .ngj_r.Value = DateAndTime.Day(Today)
        ' The time is reset to 00:00 along with the date.
        .ngj_hever.Value = 0
        .ngj_minuter.Value = 0
      End With
      tj_GL_goriqi = True
      ' After all fields hold today's values, one explicit recompute runs with the flag restored.
      Call ngj_HaveChanged()
    Catch ex As Exception
      MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
    End Try
  End Sub
#End Region

#Region " 窗体的私有部分函数集 "
  ''' <summary>
  ''' 打开详细窗体
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub UseRY_goDetail() Handles CmdLiNian.Click
    ' The solar values are read first; the lunar branch overwrites only some of them.
    Dim cY As Decimal = Me.ngj_y.Value
    Dim cM As Decimal = Me.ngj_m.Value
    Dim cD As Decimal = Me.ngj_r.Value
    Dim cH As Decimal = Me.ngj_hever.Value
    Dim cMin As Decimal = Me.ngj_minuter.Value
    Dim sGL_GZ As String = Me.lbl_GL_GZ.Text
    Dim sNL_GZ As String = Me.lbl_NL_GZ.Text
    Dim stype As String = "公历"
    Dim sGZT As String = ""
    Dim isRY As Boolean = Me.chk_RunYue.Checked
    Dim bBanZiShi As Boolean = Me.chk_BanZiShi.Checked

    ' Answering No returns without opening the detail form.
    If MsgBox("警告，不推荐用然年，因为起始的生肖可以时时局或然局不同而产生错误的判断结果" + vbCrLf + _
              "您应该使用然时，因为然年中生肖，可以由多种排盘方法来得到，不唯一的. " + vbCrLf + _
              "还要继续推算么", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "您是否继续推算?") = MsgBoxResult.No Then
      Exit Sub
    End If

    Try
      ' Index 0 uses solar input and index 1 uses lunar input; any other index, including -1 when
      ' nothing is selected, exits silently.
      If Me.ldranghzy.SelectedIndex = 0 Then
        sGZT = sGL_GZ
      ElseIf Me.ldranghzy.SelectedIndex = 1 Then
        Dim sNM As String = Me.cmb_NL_Month.Text
        Dim sNR As String = Me.cmb_NL_Day.Text
        Dim nrstring(30) As String
        Dim nmstring(12) As String
        nrstring(0) = ""
        nrstring(1) = ""
        nrstring(2) = ""
        nrstring(3) = ""
        nrstring(4) = ""
        nrstring(5) = ""
        nrstring(6) = ""
        nrstring(7) = ""
        nrstring(8) = ""
        nrstring(9) = ""
        nrstring(10) = ""
        nrstring(11) = ""
        nrstring(12) = ""
        nrstring(13) = ""
        nrstring(14) = ""
        nrstring(15) = ""
        nrstring(16) = ""
        nrstring(17) = ""
        nrstring(18) = ""
        nrstring(19) = ""
        nrstring(20) = ""
        nrstring(21) = ""
        nrstring(22) = ""
        nrstring(23) = ""
        nrstring(24) = ""
        nrstring(25) = ""
        nrstring(26) = ""
        nrstring(27) = ""
        nrstring(28) = ""
        nrstring(29) = ""
        nrstring(30) = ""
        nmstring(0) = ""
        nmstring(1) = ""
        nmstring(2) = ""
        nmstring(3) = ""
        nmstring(4) = ""
        nmstring(5) = ""
        nmstring(6) = ""
        nmstring(7) = ""
        nmstring(8) = ""
        nmstring(9) = ""
        nmstring(10) = ""
        nmstring(11) = ""
        nmstring(12) = ""

        Dim nmindex As Integer
        ' Only the first character of the month text is compared, and the loop starts at 1, so
        ' element 0 is never checked. The first match sets cM. With no match, cM keeps the solar
        ' month.
        For nmindex = 1 To UBound(nmstring)
          If Mid(sNM, 1, 1) = nmstring(nmindex) Then
            cM = nmindex
            Exit For
          End If
        Next

        Dim nrindex As Integer
        ' The whole day text is compared; with no match, cD keeps the solar day.
        For nrindex = 1 To UBound(nrstring)
          If sNR = nrstring(nrindex) Then
            cD = nrindex
            Exit For
          End If
        Next

        ' The year comes from the lunar year control and the hour is forced to 0, but cMin still
        ' holds the solar minute.
        cY = Me.ngj_NL_y.Value
        cH = 0
        sGZT = sNL_GZ
        stype = "农历"
      Else
        Exit Sub
      End If

      ' Half-hour handling is kept only when no ganzhi text is present; any non-empty text clears
      ' it.
      If sGZT <> "" Then
        bBanZiShi = False
      End If

      With My.Forms.Frm_Calendar_More_Detail
        .currCstype = stype
        ' CStr on a Boolean passes the text "True" or "False".
        .currRY = CStr(isRY)
        .currGZT = sGZT
        .currD = cD
        .currM = cM
        .currY = cY
        .currH = cH
        .cunrMin = cMin
        .banZiShi = bBanZiShi
        ' The window is restored to normal before it is shown, in case it was minimized or
        ' maximized earlier.
        .WindowState = FormWindowState.Normal
        Call moudleSource.Common.ShowChildForm(My.Forms.Frm_Calendar_More_Detail)
      End With
    Catch ex As Exception
      MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
    End Try
  End Sub
#End Region
End Class
