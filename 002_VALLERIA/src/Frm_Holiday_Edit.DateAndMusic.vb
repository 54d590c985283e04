' Keeps a holiday editor's month and day inputs consistent with the chosen calendar kind, switches
' between month/day spinners and weekday-rule combo boxes, and previews the resulting standard
' date text. It also lets the user pick a sound file, play it through an embedded media player and
' stop it. Load logs the module, loads kinds and data, then clears the change flag. Saving
' refreshes and activates the parent form only when saving succeeds and a parent is set. Both date
' methods read the same month, day and calendar-kind controls, so they depend on those controls
' already holding current values.
Imports System.IO
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared at the end of Load, after the holiday data has been put into the controls.
    ''' </summary>
    Private Is_Data_Changed As Boolean

#Region "函数主体"

    '自定义函数主体请在此区域添加

    '根据月份设置日期的最大值
    Private Sub Set_Date_Maximum()

        Try
            Dim Month_Value As Object = NUD_Holiday_Month.Value
            Dim Calendar_Kind As Object = CMB_Calendar_Kind.Text
            Dim Max_Date As Object

            If Is_Empty(Month_Value) Then
                Exit Sub
            End If

            ' Lunar ("农历") months are capped at 30 whatever the month. Gregorian months 4, 6, 9
            ' and 11 get 30, February gets 29 so that leap years are allowed, and all other months
            ' get 31. For example, Gregorian month 2 gives 29, while lunar month 2 gives 30.
            If Calendar_Kind = "农历" Then
                Max_Date = 30
            ElseIf Month_Value = 4 Or Month_Value = 6 Or Month_Value = 9 Or Month_Value = 11 Then
                Max_Date = 30
            ElseIf Month_Value = 2 Then
                Max_Date = 29
            Else
                Max_Date = 31
            End If

            ' Lowering Maximum below the current value makes the NumericUpDown pull its value
            ' down. Day 31 followed by a switch to month 4 leaves day 30.
            NUD_Holiday_Date.Maximum = Max_Date

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

    End Sub

    '选择类型时的操作，调整控件的显示和隐藏
    Private Sub Change_Control_visible()

        Try
            Dim Month_Value As Object = NUD_Holiday_Month.Value
            Dim Date_Value As Object = NUD_Holiday_Date.Value
            Dim Week_Month As Object = CMB_Week_Month.Text
            Dim Week_Number As Object = CMB_Week_Number.Text
            Dim Week_Day As Object = CMB_Week_Day.Text
            Dim Is_Leap_Month As Boolean = CHK_Leap_Month.Checked

            ' Zero in either spinner means there is no date yet. The label is cleared and the
            ' method exits before any visibility change, so controls keep their previous shown or
            ' hidden state.
            If Month_Value = 0 Or Date_Value = 0 Then
                LBL_Standard_Date.Text = ""
                Exit Sub
            End If

            Dim Holiday_Date As Object
            ' Builds text such as "4月15"; with the leap box checked the same date becomes "闰4月15".
            If Is_Leap_Month Then
                Holiday_Date = "闰" & Month_Value & "月" & Date_Value
            Else
                Holiday_Date = Month_Value & "月" & Date_Value
            End If

            Dim Calendar_Kind As Object = CMB_Calendar_Kind.Text
            Dim Standard_Date As Object

            ' For the "nth weekday of a month" kind, the preview is just the three combo texts
            ' joined together. Holiday_Helper is not used on this path.
            If Calendar_Kind = "某月第n个星期几(公历)" Then
                Standard_Date = Week_Month & Week_Number & Week_Day
                CMB_Week_Month.Visible = True
                CMB_Week_Number.Visible = True
                CMB_Week_Day.Visible = True
                NUD_Holiday_Month.Visible = False
                NUD_Holiday_Date.Visible = False
            Else
                Standard_Date = Holiday_Helper.Get_Standard_Holiday_Date_Txt(Holiday_Date, Calendar_Kind)
                CMB_Week_Month.Visible = False
                CMB_Week_Number.Visible = False
                CMB_Week_Day.Visible = False
                NUD_Holiday_Month.Visible = True
                NUD_Holiday_Date.Visible = True
            End If

            ' The leap-month checkbox and its label only make sense for the lunar calendar.
            If Calendar_Kind = "农历" Then
                CHK_Leap_Month.Visible = True
                LBL_Leap_Month.Visible = True
            Else
                CHK_Leap_Month.Visible = False
                LBL_Leap_Month.Visible = False
            End If

            LBL_Standard_Date.Text = Standard_Date

        Catch ex As Exception
            MsgBox("转换控件的显示与隐藏时发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

    End Sub

    '背景音乐选择
    Private Sub Choose_Music(ByVal Music_Textbox As TextBox)

        Try
            Dim Music_Path As Object

            '打开选择文件对话框
            With Music_Open_Dlg
                .Filter = "声音文件|*.wav;*.wma;*.mp3;*.asf;*.aac;*.amr;*.avi;*.dat;*.m4a;*.mkv;*.mp3;*.mp4;*.wv|所有文件 (*.*) |*.*"
                ' Clearing FileName stops the dialog from preselecting the previously chosen file.
                .FileName = ""
                .Title = "请选择铃声文件"

                If .ShowDialog = DialogResult.OK Then
                    Music_Path = Music_Open_Dlg.FileName

                    If Is_Empty(Music_Path) Then
                        Exit Sub
                    End If

                    Music_Textbox.Text = Music_Path
                End If
            End With

        Catch ex As Exception
            MsgBox("选择铃声时出错:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

    End Sub

    '试听
    Private Sub Play_Music(ByVal URL, ByVal Play_Button)
        ' URL and Play_Button are untyped, so their members are resolved late. The button text
        ' changes to "停止" only after play is called without an exception. Any error is swallowed,
        ' leaving the button text as it was.
        Try

            If Is_Empty(URL) Then
                MsgBox("", MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If

            ' A missing file shows an empty warning instead of handing a bad path to the player.
            If Not File.Exists(URL) Then
                MsgBox("", MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If

            With WMP_Player
                .URL = URL
                .Ctlcontrols.play()
            End With

            Play_Button.Text = "停止"

        Catch ex As Exception

        End Try
    End Sub

    '停止播放
    Private Sub Stop_Play()
        ' Errors while stopping are ignored.
        Try
            With WMP_Player
                .Ctlcontrols.stop()
            End With
        Catch ex As Exception

        End Try

    End Sub

    '根据勾选设置控件是否可用
    Private Sub Set_Control_Enabled()

        ' Each group box's Enabled state mirrors its checkbox, so the music and program settings
        ' are editable only when their option is ticked.
        If CHK_Is_Holiday_Ring_Music.Checked Then
            GRP_Holiday_Music.Enabled = True
        Else
            GRP_Holiday_Music.Enabled = False
        End If

        If CHK_Is_Holiday_Do_Program.Checked Then
            GRP_Holiday_Program.Enabled = True
        Else
            GRP_Holiday_Program.Enabled = False
        End If

    End Sub

#End Region

#Region "按钮,LABEL..."

    '保存
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveContinue.Click

        Try
            ' When Save_Data returns False, the parent refresh and refocus are skipped.
            If Not Save_Data() Then
                Exit Sub
            End If

            With My_Parent_Form
                ' The empty Then branch means nothing is refreshed when no parent form is set.
                If My_Parent_Form Is Nothing Then
                Else
                    .Show_Holiday()
                    .Activate()
                End If
            End With

            ' Focus returns to the name box so another holiday can be entered straight away.
            TXT_Holiday_Name.Focus()

        Catch ex As Exception
            MsgBox("保存节假日时出错:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try

    End Sub

    Private Sub Frm_Holiday_Edit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        TXT_Holiday_Name.Focus()
    End Sub

    Private Sub Frm_Holiday_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Operate_Log.Insert(Operate_Log.Get_module_name(Me.Name), "")

        Load_Holiday_Kind()
        Load_Holiday_Data()

        Is_Data_Changed = False

        ' The media player's volume scale is 0 to 100.
        WMP_Player.settings.volume = 90

        Me.AllowDrop = True

    End Sub

    '关闭窗体
    Private Sub Form_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    '查看帮助
    Private Sub Show_Help(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Passes the call on to the parameterless Show_Help overload.
        Show_Help()
    End Sub

#End Region
End Class
