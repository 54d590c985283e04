' Keeps the calendar-conversion form's controls consistent with one another. It fills four result
' boxes with the span between two date pickers, enables or disables the step and convert buttons,
' and limits the day spinner to the length of the chosen month. Each routine reads the current
' control values directly and shares no other state. Exceptions raised inside the Try blocks are
' reported in a message box instead of being thrown.
Imports System.Drawing.Printing

Imports JRO

Partial Public Class Frm_Calendar_Convert
    Inherits Form

    Private Sub CalculateDateDifference()
        Dim d8_rq2 As Object
        Dim long10_ts As Long
        Dim s10_msg2 As String
        Dim temp31 As String
        Dim s50_tsFull As String
        Dim s30_Date As String
        Try
            Dim d1_rq1 As Object = date1_time.Value
            d8_rq2 = Date2_time.Value
            ' DateDiff counts day boundaries from the first picker to the second. The count is
            ' negative when the second date is earlier, and in that case all four boxes are
            ' cleared.
            long10_ts = DateDiff(DateInterval.Day, d1_rq1, d8_rq2)
            If long10_ts * 1 < 0 Then
                With Me
                    .ttcsx1.Text = ""
                    .ttcsx2.Text = ""
                    .ttcsx3.Text = ""
                    .ttcsx.Text = ""
                End With
                Exit Sub
            End If
            s10_msg2 = CStr(copyDatedif(d1_rq1, d8_rq2, "date")) + "超前"
            ' Int floors the quotient. The count is never negative here, so for 17 days the boxes
            ' show 2 weeks, and 2 weeks plus 17 Mod 7 = 3 days.
            temp31 = CStr(Int(long10_ts / 7)) + "周"
            s50_tsFull = CStr(Int(long10_ts / 7)) + "周" + CStr(long10_ts Mod 7) + "天"
            s30_Date = ageDatedif(d1_rq1, d8_rq2, "date")
            With Me
                .ttcsx1.Text = s10_msg2
                .ttcsx2.Text = temp31
                .ttcsx3.Text = s50_tsFull
                .ttcsx.Text = s30_Date
            End With
        Catch ex As Exception
            MsgBox("计算到下一个日期差" + ex.Message, MsgBoxStyle.Exclamation, "计算到下一个日期差错误")
        End Try
    End Sub

    ''' <summary>
    ''' Stepping stops at the supported range. Button4 is disabled at year 10000 or later on
    ''' December 31, and Button3 at year -3999 or earlier on January 1.
    ''' </summary>
    Private Sub UpdateStepButtons()
        Dim l2_m As Decimal
        Dim l2_d As Decimal
        Try
            Dim l4_y As Decimal = ysxz.Value
            l2_m = msxz.Value
            l2_d = dsxz.Value
            If IsBlank(l4_y) Or IsBlank(l2_m) Or IsBlank(l2_d) Then
                Return
            End If
            If l4_y * 1 >= 10000 And l2_m = 12 And l2_d = 31 Then
                Button4.Enabled = False
            Else
                Button4.Enabled = True
            End If
            If l4_y * 1 <= -3999 And l2_m = 1 And l2_d = 1 Then
                Button3.Enabled = False
            Else
                Button3.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("按钮控制错误" + ex.Message, MsgBoxStyle.Exclamation, "按钮控制错误")
        End Try
    End Sub

    ''' <summary>
    ''' Button6 depends on ComboBox1. Index 0 needs text in txid, index 1 needs text in outid, and
    ''' index 2 always disables it. Any other index leaves the button as it was.
    ''' </summary>
    Private Sub UpdateConvertButton()
        Dim s1_outtxt As String = txid.Text
        Dim s1_intxt As String = outid.Text
        Try
            If ComboBox1.SelectedIndex = 0 Then
                If IsBlank(s1_outtxt) Then
                    Button6.Enabled = False
                Else
                    Button6.Enabled = True
                End If
            End If

            If ComboBox1.SelectedIndex = 1 Then
                If IsBlank(s1_intxt) Then
                    Button6.Enabled = False
                Else
                    Button6.Enabled = True
                End If
            End If

            If ComboBox1.SelectedIndex = 2 Then
                Button6.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("界面控件更改联调错误" + ex.Message, MsgBoxStyle.Exclamation, "界面控件更改联调错误")
        End Try
    End Sub

    ''' <summary>
    ''' February gets 29 or 28 days depending on isRunNian. The spinner values are read before the
    ''' Try, so a failure there is not caught.
    ''' </summary>
    Private Sub UpdateDayMaximum()
        Dim l2_m As Decimal = msxz.Value
        Dim l2_y As Decimal = ysxz.Value
        Dim l2_d As Decimal = dsxz.Value
        Try
            If l2_m = 1 Or l2_m = 3 Or l2_m = 5 Or l2_m = 7 Or l2_m = 8 Or l2_m = 10 Or l2_m = 12 Then
                dsxz.Maximum = 31
            ElseIf l2_m = 2 Then
                If isRunNian(l2_y, l2_m, l2_d) Then
                    dsxz.Maximum = 29
                Else
                    dsxz.Maximum = 28
                End If
            Else
                dsxz.Maximum = 30
            End If
        Catch ex As Exception
            MsgBox("闰年天上联调错误" + ex.Message, MsgBoxStyle.Exclamation, "闰年天上联调错误")
        End Try
    End Sub

End Class
