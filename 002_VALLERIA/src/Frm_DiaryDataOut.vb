''' <summary>
''' Lets the user choose a start and end year and passes that range to the calendar diary form's
''' DiaryDataOut routine. On load, both year spinners get the range -3999 to 10000 and default to
''' the current year. Export rejects a start year later than the end year. Otherwise this form
''' closes, then the years are set on the Frm_Calendar_Diary default instance. Closing by any route
''' stores this form's settings through KeepSettings.
''' </summary>
Public Class Frm_DiaryDataOut
    '年の入力範囲と表示を初期化する
    Private Sub GetNengou()
        With Me
            .nudSYear.Maximum = 10000
            .nudSYear.Minimum = -3999
            .nudEYear.Maximum = 10000
            .nudEYear.Minimum = -3999
            .lbDisp.Text = "" & CStr(-3999) & "" & CStr(10000) & ""
            .lbDisp_1.Text = "" & CStr(-3999) & "" & CStr(10000) & ""
            .nudSYear.Value = Year(Today)
            .nudEYear.Value = Year(Today)
        End With
    End Sub
    'フォーム読み込み時の初期設定
    Private Sub Frm_DiaryDataOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetNengou()
    End Sub
    '年度としてDiaryDataを出力
    Private Sub CmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOut.Click
        Dim Buf, Buf2 As Decimal
        Dim Flg As Boolean
        Dim Frm_Cale As Frm_Calendar_Diary
        Buf2 = Me.nudSYear.Value
        Buf = Me.nudEYear.Value
        ' For example, a start of 2025 and an end of 2024 gives True: a warning shows, the start
        ' resets to 2024 and nothing is exported. Equal years pass.
        Flg = (Buf2 * 1) > (Buf * 1)
        If Flg = True Then
            MsgBox("年度が大きくなっております。", MsgBoxStyle.Exclamation, "エラー")
            Me.nudSYear.Value = Me.nudEYear.Value
            Exit Sub
        End If
        ' Both years were already copied into Buf2 and Buf, so closing first does not lose them.
        Me.Close()
        Frm_Cale = Frm_Calendar_Diary
        Frm_Cale.sYearD = Buf2
        Frm_Cale.eYearD = Buf
        Frm_Cale.DiaryDataOut()
        Frm_Cale = Nothing

    End Sub
    '終了した時に呼ばれるイベント
    Private Sub Frm_DiaryDataOut_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        KeepSettings(Me)
    End Sub
    '閉じる
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
