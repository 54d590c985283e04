' Code-behind for the system options form, covering video playback, background color choices, file
' and folder pickers and numeric input checks. Load registers the form under a label with
' ob_Access.Module_Call and fills the settings and controls, and FormClosed registers it again
' with an empty label. The color, browse and exit buttons each hand off to one small helper, while
' the video helpers drive the single embedded media player.
Imports System.IO
Imports System.Data.OleDb
Partial Public Class Frm_System_Option
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog is late-bound through Object, and the label changes only on OK, so a cancel keeps
    ''' its old color; all three color buttons share ColorDialog1, which opens on the color last
    ''' picked.
    ''' </summary>
    Private Sub ColorDialogBackColor(ByVal ColorDialogObj As Object, ByVal labelobj As Control) 'ColorDialog 樣式
        If ColorDialogObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            labelobj.BackColor = ColorDialogObj.Color
        End If
    End Sub

    Private Sub VideoStop()
        ' Errors are swallowed, so stopping a player that has no media does nothing visible.
        Try
            With Me.AxWindowsMediaPlayer_main_frm
                .Ctlcontrols.stop()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub VideoPause()
        Try
            With Me.AxWindowsMediaPlayer_main_frm
                .Ctlcontrols.pause()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Video_Play_File(ByVal target As Object, ByVal e As Object)
        Try
            ' The empty check runs before File.Exists, so a blank path gets its own message and
            ' playback is never attempted.
            If IsEmptyValue(target) Then
                MsgBox("檔案路徑不存在！", MsgBoxStyle.Exclamation, "影片播放模式無效")
                Exit Sub
            End If
            If Not System.IO.File.Exists(CStr(target)) Then
                MsgBox("影片路徑有誤，將取消播放影片！請先檢查影片路徑！", MsgBoxStyle.Exclamation, "設定影片路徑")
                Exit Sub
            End If
            With Me.AxWindowsMediaPlayer_main_frm
                .URL = CStr(target)
                .Ctlcontrols.play()
            End With
            ' The caller's text is cleared only after play starts, so on an error or early exit it
            ' stays as entered.
            e.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FileStand(ByVal mode As TextBox)
        Dim myFile As Object
        Try
            With OpenFileDialog1
                ' Word documents are the default filter, with all files as the second choice.
                .Filter = "2003-2010MicroSoft Word 檔案(*.doc)|*.doc|All files (*.*) | *.*"
                .FileName = ""
                .Title = ""
                ' On cancel, mode.Text is left unchanged.
                If .ShowDialog() = DialogResult.OK Then
                    myFile = OpenFileDialog1.FileName
                    If IsEmptyValue(myFile) Then Exit Sub
                    mode.Text = myFile
                End If
            End With
        Catch ex As Exception
            MsgBox("其它錯誤： " & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only if the text is non-empty, numeric and passes CheckNumerial_Int with bounds
    ''' 0 and 1; "abc" fails IsNumeric, is cleared and focused, and False is returned.
    ''' </summary>
    Private Function Text_Setting_Listen(target As TextBox, e As String) As Boolean
        Dim Name As String = target.Text
        Text_Setting_Listen = False
        If IsEmptyValue(Name) Then
            MsgBox(e + "設定值範圍僅為數字！且不能為空白！請重新設定！", MsgBoxStyle.Exclamation, "檢查輸入格式")
            target.Text = ""
            target.Focus()
            Exit Function
        End If
        If Not IsNumeric(Name) Then
            MsgBox(e + "設定值範圍僅為數字！請重新設定！", MsgBoxStyle.Exclamation, "檢查輸入格式")
            target.Text = ""
            target.Focus()
            Exit Function
        End If
        If Not CheckNumerial_Int(target, 0, 1) Then Exit Function
        Text_Setting_Listen = True
    End Function

    Private Sub Frm_System_Option_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ob_Access.Module_Call.Insert(ob_Access.Module_Call.Get_module_name(Me.Name), "")
        Frm_System_Option_Child_Call(Me)
    End Sub

    Private Sub BackColor_Color_Name_Click(sender As System.Object, e As System.EventArgs) Handles CmdCustomColor1.Click '問題表單1
        Call ColorDialogBackColor(ColorDialog1, Lbl_Backcolor_color)
    End Sub

    Private Sub ALL_Question_Color_Change_Click(sender As System.Object, e As System.EventArgs) Handles CmdCustomColor2.Click '問題表單2
        Call ColorDialogBackColor(ColorDialog1, Lbl_All_Backcolor_color)
    End Sub

    Private Sub ReportBackColor_Click(sender As System.Object, e As System.EventArgs) Handles CmdCustomColor3.Click '報表顏色
        Call ColorDialogBackColor(ColorDialog1, Lbl_Report_Backcolor_color)
    End Sub

    Private Sub Btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    Private Sub Btn_FilePath_Click(sender As System.Object, e As System.EventArgs) Handles CmdBrowser.Click
        Dim dir As String
        With FolderBrowserDialog1
            If .ShowDialog() = DialogResult.OK Then
                dir = .SelectedPath
                ' A trailing backslash is added so file names can be appended later; "C:\Videos"
                ' becomes "C:\Videos\", and "C:\" stays as it is.
                If Strings.Right(dir, 1) <> "\" Then dir += "\"
                Txt_FilePath.Text = dir
            End If
        End With
    End Sub

    Private Sub Setting_List_Info_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ob_Access.Module_Call.Insert(ob_Access.Module_Call.Get_module_name(Me.Name), "[系統規則設定]")
        Init_Setting_Values()
        Init_Setting_Controls()
        ' This runs after Init_Setting_Values so the folder browser opens at the path already in
        ' Txt_FilePath.
        FolderBrowserDialog1.SelectedPath = Txt_FilePath.Text
        AxWindowsMediaPlayer_main_frm.settings.volume = 90
        ' Both controls must accept drops before files can be dragged onto them.
        Video_TextBox_test.AllowDrop = True
        Video_Drop_Area.AllowDrop = True
    End Sub
End Class
