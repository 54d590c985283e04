' Event handlers for a form that edits one holiday record. Each field edit calls DataGridViewError
' and variate_Display_box. Saving runs Save_Data, refreshes the parent form and closes. The MP3
' controls preview the background sound, and dropping a file onto the form fills in the sound
' path. On close, playback stops and the module is logged through sql_task. If From_Frm_open is
' set, the user can also choose to reload this year's holidays and refresh the main and suspension
' windows.
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When False, FormClosed returns right after logging, so both the reload prompt and
    ''' frm_display_box are skipped.
    ''' </summary>
    Dim From_Frm_open As Boolean

    Private Sub Frm_Holiday_Edit_FormClosed(d As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The log call comes before the From_Frm_open check, so every close is recorded,
            ' whichever branch follows.
            Global_Variable.sql_task.Insert(Global_Variable.sql_task.Get_module_name(Me.Name), "edit")
            If Not From_Frm_open Then
                Return
            End If
            If MsgBox("", vbYesNo Or vbQuestion, "") = MsgBoxResult.Yes Then
                ' Only on Yes are the holidays reloaded, and this happens before the main window
                ' and the visible suspension window are redrawn, so both show the new list.
                Global_Variable.this_year_Holiday.getThisYearHoliday()
                module_function.Main_Window()
                With Frm_Main_SuspensionWindow
                    If .Visible Then
                        .LunLiudisplayInfo()
                    End If
                End With
                MsgBox("场合さん переименованf\[ 舞台 ]\bin\Debug", vbExclamation, "おいおいおい")
            End If
            module_function.frm_display_box(Me)
        Catch ex As Exception
            MsgBox("歌泣きだけどカンパーイ" & vbCrLf & ex.Message, vbExclamation, "ハッハッハッハあ") ' 警告
        End Try
    End Sub

    Private Sub btn_save_Click(d As Object, e As EventArgs) Handles CmdSaveClose.Click
        Try
            ' When Save_Data returns False, the form stays open and the parent is not refreshed.
            If Not Save_Data() Then
                Return
            End If
            With My_Parent_Form
                If Not My_Parent_Form Is Nothing Then
                    .getDataGridView()
                    .Refresh_Data()
                End If
            End With
            ' Close raises FormClosing, which stops playback, and then FormClosed.
            Close()
        Catch ex As Exception
            MsgBox("" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Private Sub txt_holiday_name_TextChanged(d As Object, e As EventArgs) Handles txtHolidayName.TextChanged
        Call DataGridViewError()
        Call variate_Display_box()
    End Sub

    ''' <summary>
    ''' Month and day changes only refresh the display box and skip DataGridViewError.
    ''' </summary>
    Private Sub txt_holiday_datetime_ValueChanged(d As Object, e As EventArgs) Handles NumericUpDownMonth.ValueChanged, NumericUpDownDay.ValueChanged
        Call variate_Display_box()
    End Sub

    ''' <summary>
    ''' One handler serves the type combo box and all three other-date combo boxes.
    ''' </summary>
    Private Sub txt_holiday_using_SelectedIndexChanged(d As Object, e As EventArgs) Handles txtHolidayType.SelectedIndexChanged, txtOtherMonth.SelectedIndexChanged, txtOtherNo.SelectedIndexChanged, txtOtherWeekday.SelectedIndexChanged
        Call DataGridViewError()
        Call variate_Display_box()
    End Sub

    Private Sub txt_holiday_mp3_TextChanged(d As Object, e As EventArgs) Handles txtBgSoundPath.TextChanged
        Call Mp3_Name_Display()
    End Sub

    Private Sub txt_holiday_mp3_Leave(d As Object, e As EventArgs) Handles txtBgSoundPath.Leave
        Call Mp3_Name_Display()
    End Sub

    Private Sub btn_select_mp3_Click(d As Object, e As EventArgs) Handles CmdBrowser1.Click
        Call Select_Mp3_File(txt_holiday_mp3)
    End Sub

    Private Sub btn_play_Click(d As Object, e As EventArgs) Handles CmdListen1.Click
        ' The caption is read before Stop_Mp3 because it holds the toggle state. With the caption
        ' "试听" the sound plays, while any other caption, such as "Finish", only resets it to "试听".
        ' Since Stop_Mp3 runs in both cases, a click during playback stops it.
        Dim play_text As Object = btn_play.Text
        Stop_Mp3()
        If play_text = "试听" Then
            Play_Mp3(txt_holiday_mp3.Text, btn_play)
        Else
            btn_play.Text = "试听"
        End If
    End Sub

    Private Sub txt_holiday_promulgate_TextChanged(d As Object, e As EventArgs) Handles txtHolidayCategory.TextChanged
        Call DataGridViewError()
        Call variate_Display_box()
    End Sub

    Private Sub txt_holiday_remark_TextChanged(d As Object, e As EventArgs) Handles txtRemark.TextChanged
        Call DataGridViewError()
        Call variate_Display_box()
    End Sub

    Private Sub chk_holiday_enabled_CheckedChanged(d As Object, e As EventArgs) Handles cbIsEnabled.CheckedChanged
        Call DataGridViewError()
        Call variate_Display_box()
    End Sub

    Private Sub txt_holiday_time_TextChanged(d As Object, e As EventArgs) Handles nudStartYear.ValueChanged
        Call DataGridViewError()
        Call variate_Display_box()
    End Sub

    Private Sub Frm_Holiday_Edit_FormClosing(d As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Stop_Mp3()
        ' Resetting the caption means the next click starts playback.
        btn_play.Text = "试听"
    End Sub

    Private Sub Dataedit_Instance_mp3_PlayStateChange(d As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles BackgroundSound.PlayStateChange
        Try
            With Dataedit_Instance_mp3
                ' Once the player reports Stopped, the caption becomes "Finish", so the next click
                ' resets the button instead of playing.
                If .playState = WMPLib.WMPPlayState.wmppsStopped Then
                    Stop_Mp3()
                    btn_play.Text = "Finish"
                End If
            End With
        Catch ex As Exception
            MsgBox("给我滚回家吃奶！" & vbCrLf & ex.Message, vbExclamation, "我x你妈") ' 警告
        End Try
    End Sub

    Private Sub Frm_dataGridView_DragEnter(d As Object, e As DragEventArgs) Handles Me.DragEnter
        Try
            ' Only file drops get an effect, and other data keeps the default None, so DragDrop is
            ' not raised for them.
            If e.Data.GetDataPresent(DataFormats.FileDrop, False) = True Then
                e.Effect = DragDropEffects.All
            End If
        Catch ex As Exception
            MsgBox("谁让你放屁了！" & vbCrLf & ex.Message, vbExclamation, "有梦最美") ' 警告
        End Try
    End Sub

    Private Sub Frm_dataGridView_DragDrop(d As Object, e As DragEventArgs) Handles Me.DragDrop
        Mp3Drag_DragDrop(e, txt_holiday_mp3, Dataedit_Instance_mp3_name, 0)
    End Sub

End Class
