Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_Income_Mgr
    Inherits Form

    Private Sub btnNext_Click(ByVal d As Object, ByVal e As EventArgs)

        Dim curRow As Integer

        With DataGridView1
            ' With nothing selected, SelectedRows(0) would throw, so the click does nothing.
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            curRow = .SelectedRows(0).Index
            ' Stops at the last row instead of wrapping round. With 5 rows (indexes 0 to 4), a
            ' selected row at index 4 leaves the selection and the displayed record unchanged.
            If curRow < .RowCount - 1 Then
                .Rows(curRow + 1).Selected = True
                DisplayCurrentRecord()
            End If
        End With

    End Sub

    Private Sub btnLast_Click(ByVal d As Object, ByVal e As EventArgs)

        With DataGridView1
            ' On an empty grid, RowCount - 1 is -1 and Rows(-1) would throw, so the click does
            ' nothing.
            If .RowCount < 1 Then
                Exit Sub
            End If
            .Rows(.RowCount - 1).Selected = True
            DisplayCurrentRecord()
        End With

    End Sub

    Private Sub 剪切ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Cut_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 复制ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Copy_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Paste_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 导出ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        ' The lock check comes before the permission check. A locked table shows its lock details
        ' and never reaches the permission check.
        If Not Is_Data_Available() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Show_Data_Lock_Info()
            Exit Sub
        End If

        If Not glUserRight.User_Cmd_Operation_Allowed(导出ToolStripMenuItem.Name, Me.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' The output box and grid are handed to the progress window before it is shown, so it has
        ' them as soon as it opens.
        With glFrmData.Frm_ProcessBar
            .OutObj = rtbInfo
            .vsgrid = DataGridView1
            Form_Display(glFrmData.Frm_ProcessBar)
        End With

    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        Close()

    End Sub

    ''' <summary>
    ''' Runs on every close, including the exit menu item, which goes through Close().
    ''' </summary>
    Private Sub Frm_Income_Mgr_FormClosing(ByVal d As Object, ByVal e As FormClosingEventArgs)

        SaveFormSettings()

    End Sub

    Private Sub DataGridView1_Click(ByVal d As Object, ByVal e As EventArgs)

        DisplayCurrentRecord()

    End Sub

    ''' <summary>
    ''' If any step throws, the remaining steps are skipped, including the scroll setup below, and
    ''' only the message is shown.
    ''' </summary>
    Private Sub Frm_Income_Mgr_Load(ByVal d As Object, ByVal e As EventArgs)

        Try

            Me.Icon = glFrmData.Frm_Main.Icon
            glOperLog.Insert(glOperLog.Get_module_name(Me.Name), "")

            initForm()
            LoadFormSettings()
            Set_Form_Style(Me)

            Me.AutoScroll = True

            With SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

            With SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

            With SplitContainer3
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch ex As Exception

            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub

    Private Sub 复制DToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        CurrentDataGridView.Copy()

    End Sub

    Private Sub 全选AToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        CurrentDataGridView.SelectAll()

    End Sub

    Private Sub 剪切XToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Cut_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 复制CToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Copy_TextBox(CurrentDataGridView)

    End Sub
    Private Sub ToolStripMenuItem19_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Paste_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 拷贝数据框ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        Try

            If Not Is_Data_Available() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Show_Data_Lock_Info()
                Exit Sub
            End If

            If Not glUserRight.User_Cmd_Operation_Allowed(拷贝数据框ToolStripMenuItem.Name, Me.Name) Then
                MsgBox("当前用户不允许拷贝数据框！", MsgBoxStyle.Exclamation, "权限管制")
                Exit Sub
            End If

            ' The parent form and table are set before the copy window is shown.
            glFrmData.Frm_Data_Copy.MyParentForm = Me
            glFrmData.Frm_Data_Copy.TableObject = tsGRID_List

            Form_Display(glFrmData.Frm_Data_Copy)

        Catch ex As Exception

            MsgBox("Form Frm_Income_Mgr Copy_Data Error: " & ex.Message, MsgBoxStyle.Exclamation, "Title")

        End Try


        Exit Sub
    End Sub

    Private Sub mnuFind_Click(ByVal d As Object, ByVal e As EventArgs)


        Try

            ' This is a fixed string, so it does not follow a rename of this form.
            glFrmData.Frm_Data_Tip.Open_Tip_Parent_From_Name = "Frm_Income_Mgr"
            Form_Display(glFrmData.Frm_Data_Tip)

            Exit Sub
        Catch ex As Exception
            MsgBox("Open_Tip_Parent_From_Name:" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Private Sub grdSab_Client_DoubleClick(ByVal d As Object, ByVal e As EventArgs)

        ShowInfoDetailForm()

    End Sub

    Private Sub cmdEdit_Click(ByVal d As Object, ByVal e As EventArgs)

        EditPrepare()

    End Sub
    Private Sub 修改ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        ShowInfoDetailForm()

    End Sub

    Private Sub cmdDelete_Click(ByVal d As Object, ByVal e As EventArgs)

        Dim block As Boolean

        block = Not Is_Data_Available()
        If block Then
            MsgBox("当前表已锁！", MsgBoxStyle.Exclamation, "data lock")
            Show_Data_Lock_Info()
            Exit Sub
        End If

        block = Not glUserRight.User_Cmd_Operation_Allowed(cmdDelete.Name, Me.Name)
        If block Then
            MsgBox("当前用户不允许删除！", MsgBoxStyle.Exclamation, "权限管制")
            Exit Sub
        End If

        ' Runs only when the table is unlocked and the user may delete. DataViewTable always runs
        ' before DeleteRecord.
        Me.DataViewTable()
        Me.DeleteRecord()

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal d As Object, ByVal e As LinkClickedEventArgs)

        CreateRptFactor(e.LinkText)

    End Sub
End Class
