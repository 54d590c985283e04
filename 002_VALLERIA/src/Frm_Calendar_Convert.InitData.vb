' Prepares the calendar conversion form when it loads. It fills the combo boxes with fixed lists,
' sets the year limits and today's date on the solar, lunar and weekday controls, and clears the
' result fields. It then sets boolTime to True, calls SETAD, sets boolInit to True, and finally
' calls SHC_Year and SHC_DispAD. Any exception is reported in a message box.
Partial Public Class Frm_Calendar_Convert
    Inherits System.Windows.Forms.Form

    Private boolTime As Boolean

    Private boolInit As Boolean

    Private Sub InitFormData() Handles MyBase.Load
        Try
            boolTime = False   '关闭时间更新
            boolInit = False

            ' This must run before the With block, because the SelectedIndex and Text values set
            ' there only select items once the lists are bound.
            Call comboAddSource()

            With Me
                .nudYearAD.Maximum = 10000
                .nudYearAD.Minimum = -3999
                .nudYearNL.Maximum = 10000
                .nudYearNL.Minimum = -3999
                .lbDisp.Text = "(" & CStr(-3999) & "-" & CStr(10000) & ")"
                .lbDisp_1.Text = "(" & CStr(-3999) & "-" & CStr(10000) & ")"
                .cbBanZiShi.Checked = False
                ' The checkbox is shown only when the work version is exactly 标准版.
                If ModPublic.gSystem.strWorkVer <> "标准版" Then
                    .cbBanZiShi.Visible = False
                Else
                    .cbBanZiShi.Visible = True
                End If
                .cbxBanZi.Text = ModPublic.gSystem.strWorkVer

                '------------------------------阳历-------------------------
                .nudYearAD.Value = Year(Today)
                .nudMonthAD.Value = Month(Today)
                .nudDayAD.Value = DateAndTime.Day(Today)

                '--------------------时间-------------------
                .nudHour.Value = 0
                .nudMinute.Value = 0

                .txtLunarDay.Text = ""
                .lbChinese.Text = ""
                .cbIsRunYue.Checked = False

                '------------------------------星期---------------------------
                .cbxWeekDay.SelectedIndex = Weekday(Today, FirstDayOfWeek.Monday) - 1

                '------------------------------阴历 -------------------------
                .nudYearNL.Value = Year(Today)
                .cbxAD.Text = "甲"
                .cbxLunar.Text = "初"
                .lbNL_1.Text = ""
                .lbNL_2.Text = ""
                .lbNL_3.Text = ""

                ' DateAdd clamps to the last day of the month. For example, 31 March gives 28 or
                ' 29 February.
                .dtpDayAD.Value = DateAdd(DateInterval.Month, -1, Today)
                .dtpDay.Value = Today
                .txtResultAD.Text = ""
                .txtResultNL.Text = ""
                .txtResultGZ.Text = ""
                .txtResultWeek.Text = ""
            End With

            ' Order matters here: boolTime becomes True before SETAD runs, while boolInit stays
            ' False until SETAD has returned.
            boolTime = True
            Call SETAD()      '设置Value
            boolInit = True
            Call SHC_Year()       '生肖12
            Call SHC_DispAD()
            Exit Sub
        Catch ex As Exception
            ' The error is only shown, so the form still opens with whatever controls were set
            ' before the failure.
            MsgBox("窗体加载失败!" + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub


    ''' <summary>
    ''' Binds four combo boxes to arrays split from comma-separated lists. The first two get the
    ''' Monday-first day names, so index 0 to 6 matches Weekday(…, Monday) - 1.
    ''' </summary>
    Private Sub comboAddSource()
        Dim strTemp As String = "一,二,三,四,五,六,日"
        Try
            Dim ssArray() As String

            With cbxBanZi '_1'_______________________
                .BeginUpdate()
                ssArray = Split(strTemp, ",")
                .DataSource = ssArray
                .EndUpdate()
            End With

            With cbxWeekDay '_2'_______________________
                .BeginUpdate()
                ' Splitting again gives this box its own array. If both boxes were bound to one
                ' array, they would share a currency manager and their selections would be linked.
                ssArray = Split(strTemp, ",")
                .DataSource = ssArray
                .EndUpdate()
            End With

            With cbxAD '_3'_______________________
                .BeginUpdate()
                ssArray = Split("甲,乙,丙,丁,戊,己,庚,辛,壬,癸", ",")
                .DataSource = ssArray
                .EndUpdate()
            End With

            With cbxLunar '_4'_______________________
                .BeginUpdate()
                ' The thirty lunar day names run from 初 to 三十.
                ssArray = Split("初,二,三,四,五,六,七,八,九,十,十一,十二,十三,十四,十五,十六,十七,十八,十九,二十,廿一,廿二,廿三,廿四,廿五,廿六,廿七,廿八,廿九,三十", ",")
                .DataSource = ssArray
                .EndUpdate()
            End With
        Catch ex As Exception
            ' The boxes after the failing one stay unbound.
            MsgBox("数组加载原子化失败!" + ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub
End Class
