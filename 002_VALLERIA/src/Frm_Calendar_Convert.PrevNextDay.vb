' Steps the form's year, month and day spinners one day back or forward, working out month lengths
' itself and rolling over month and year boundaries. Both step handlers do the same things in
' order. They read the three values, clear isReady and call SwitchInput. They compute the new date
' and write it back. They call SwitchInput again, set isReady and call ConvertDate once.
' February's length comes from valleriaBase.isRunNian. The other handlers send load, value-change
' and leave events to SetDayRange, ConvertDate and ShowFace, and show or hide cmd_Main by the day
' text.
Partial Public Class Frm_Calendar_Convert
  Inherits Form

  ''' <summary>
  ''' Cleared while a step handler rewrites the spinners, and set again just before its single
  ''' ConvertDate call.
  ''' </summary>
  Private isReady As Boolean

  Private Sub cmd_DateDec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrevDay.Click
    Try
      Dim myYear As Decimal = nud_Year.Value
      Dim myMonth As Decimal = nud_Month.Value
      Dim myDay As Decimal = nud_Date.Value
      isReady = False
      SwitchInput()
      ' Day 1 backs into the previous month. 1 January becomes 31 December of the year before, so
      ' 2010-01-01 gives 2009-12-31.
      If myDay = 1 Then
        If myMonth = 1 Then
          myYear -= 1
          myMonth = 12
          myDay = 31
        Else
          ' The month's length is chosen after the decrement. 1 March becomes 29 February if
          ' isRunNian returns True, otherwise 28 February. 1 May becomes 30 April.
          myMonth -= 1
          If myMonth = 1 Or _
             myMonth = 3 Or _
             myMonth = 5 Or _
             myMonth = 7 Or _
             myMonth = 8 Or _
             myMonth = 10 Or _
             myMonth = 12 Then
            myDay = 31
          ElseIf myMonth = 2 Then
            If valleria2010.valleriaBase.isRunNian(myYear, myMonth, myDay) Then
              myDay = 29
            Else
              myDay = 28
            End If
          Else
            myDay = 30
          End If
        End If
      Else
        myDay -= 1
      End If
      ' A failure here, such as a value outside a spinner's range, goes to the Catch and appears
      ' in a message box with the exception text.
      nud_Year.Value = myYear
      nud_Month.Value = myMonth
      nud_Date.Value = myDay
      SwitchInput()
      isReady = True
      ConvertDate()
    Catch ex As Exception
      MsgBox("在进行闰月测试中：" + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
    End Try
  End Sub

  Private Sub Cmd_DateInc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNextDay.Click
    Try
      Dim myYear As Decimal = nud_Year.Value
      Dim myMonth As Decimal = nud_Month.Value
      Dim myDay As Decimal = nud_Date.Value
      isReady = False
      SwitchInput()
      ' The last day of a month rolls to the 1st of the next month. 31 December also advances the
      ' year, so 2009-12-31 gives 2010-01-01.
      If myMonth = 1 Or myMonth = 3 Or myMonth = 5 Or myMonth = 7 Or myMonth = 8 Or myMonth = 10 Or myMonth = 12 Then
        If myDay = 31 Then
          If myMonth = 12 Then
            myYear += 1
            myMonth = 1
            myDay = 1
          Else
            myMonth += 1
            myDay = 1
          End If
        Else
          myDay += 1
        End If
      ElseIf myMonth = 2 Then
        ' February ends on the 29th when isRunNian returns True for these values, otherwise on the
        ' 28th. It then moves to 1 March.
        If valleria2010.valleriaBase.isRunNian(myYear, myMonth, myDay) Then
          If myDay = 29 Then
            myMonth += 1
            myDay = 1
          Else
            myDay += 1
          End If
        Else
          If myDay = 28 Then
            myMonth += 1
            myDay = 1
          Else
            myDay += 1
          End If
        End If
      Else
        ' Months 4, 6, 9 and 11 end on the 30th.
        If myDay = 30 Then
          myMonth += 1
          myDay = 1
        Else
          myDay += 1
        End If
      End If
      nud_Year.Value = myYear
      nud_Month.Value = myMonth
      nud_Date.Value = myDay
      SwitchInput()
      isReady = True
      ConvertDate()
    Catch ex As Exception
      MsgBox("在进行正常闰月测试中：" + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
    End Try
  End Sub

  Private Sub cmd_NowDay_Click(ByVal sender As Object, ByVal e As EventArgs)
    Call SetNowDay()
  End Sub

  Private Sub cmd_Face_Click(ByVal sender As Object, ByVal e As EventArgs)
    Call ShowFace()
  End Sub

  Private Sub nud_Year_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    Call SetDayRange()
  End Sub

  Private Sub nud_Month_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    Call SetDayRange()
  End Sub

  Private Sub nud_Day_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudDay.ValueChanged
    Dim myString As String
    myString = nud_Day.Text
    ' cmd_Main is shown only when the day text is exactly "30". Any other text hides it.
    If myString <> "30" Then
      cmd_Main.Visible = False
    Else
      cmd_Main.Visible = True
    End If
    Call ConvertDate()
    Call ShowFace()
  End Sub

  ''' <summary>
  ''' On load, SetDayRange runs before ShowFace.
  ''' </summary>
  Private Sub Frm_Calendar_Convert_Load_7(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    Call SetDayRange()
    Call ShowFace()
  End Sub

  ''' <summary>
  ''' Leaving the year or month spinner re-runs SetDayRange, the same call the load handler makes.
  ''' </summary>
  Private Sub nud_Year_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles nudYear.Leave
    Call SetDayRange()
  End Sub

  Private Sub nud_Month_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles nudMonth.Leave
    Call SetDayRange()
  End Sub

  Private Sub nud_Date_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    Call ConvertDate()
  End Sub

  ''' <summary>
  ''' Leaving the day spinner reconverts the date, even if its value did not change.
  ''' </summary>
  Private Sub nud_Date_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles nudDay.Leave
    Call ConvertDate()
  End Sub
End Class
