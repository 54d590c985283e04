Imports BLL
Imports VALLERIA.DialogForm

Partial Public Class Frm_Family_Member_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub 下移ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolNext.Click
        Dim I As Integer
        With dgvMembers
            ' No selected row means there is no index to step from, so the handler does nothing.
            If .SelectedRows.Count < 1 Then Exit Sub
            I = .SelectedRows(0).Index
            ' With 5 rows and index 4 selected, 4 < 4 is false, so the last row stays selected.
            ' With index 2, row 3 becomes selected.
            If I < .RowCount - 1 Then
                .Rows(I + 1).Selected = True
                Show_Selected_Record()
            End If
        End With
    End Sub

    Private Sub 末行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolLast.Click
        With dgvMembers
            ' An empty grid would make the index -1, which Rows cannot take.
            If .RowCount < 1 Then Exit Sub
            ' With RowCount 5, Rows(4), the last row, is selected.
            .Rows(.RowCount - 1).Selected = True
            Show_Selected_Record()
        End With
    End Sub

    Private Sub 剪切ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This handler and the other edit handlers below act on rtbRemark, which is rtbDataView.
        Rtb_Cut(rtbRemark)
    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Rtb_Paste(rtbRemark)
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Rtb_Delete(rtbRemark)
    End Sub

    Private Sub 导出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolOutData.Click
        ' Registration is checked before permission, so an unregistered user goes to the register
        ' form and never reaches the permission check.
        If Not Is_Registered() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Show_Register()
            Exit Sub
        End If
        ' The permission is looked up by the button's Name together with this form's Name.
        If Not UserRbac.User_Cmd_Operation_Allowed(导出ToolStripMenuItem.Name, Me.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        With My.Forms.Frm_ProcessBar
            ' Both values are set before Show_Form so the progress window has them when it opens.
            .OutObj = Export_Object
            .vsgrid = dgvMembers
            Show_Form(My.Forms.Frm_ProcessBar)
        End With
    End Sub

    Private Sub 关闭ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolCloseForm.Click
        ' Close raises FormClosing, so the database link is dropped here as well.
        Close()
    End Sub

    Private Sub dgvMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataView.Click
        Show_Selected_Record()
    End Sub

    Private Sub Frm_Family_Member_Mgr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This runs on every close, including the one from the close menu item.
        Save_Form_Settings()
    End Sub

    Private Sub 刷新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        ' Each query click runs DataViewTable before GetDataFromDb.
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub Frm_Family_Member_Mgr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If any step fails, the steps after it are skipped, a message is shown, and the form
        ' still opens.
        Try
            ' Reading My.Forms.Frm_Main creates that form's default instance if it does not exist
            ' yet.
            Me.Icon = My.Forms.Frm_Main.Icon
            SysLog.Insert(SysLog.Get_module_name(Me.Name), "")
            ' The first data load runs before Init_Controls fills the query combo boxes.
            Load_Members()
            Init_Controls()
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
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub 重新加载ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A reload runs GetDataFromDb without the DataViewTable step that the query button runs
        ' first.
        Load_Members()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        rtbRemark.Copy()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbRemark.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Rtb_Cut(rtbRemark)
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Rtb_Paste(rtbRemark)
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Rtb_Delete(rtbRemark)
    End Sub

    Private Sub 保存ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Saving runs the export path, with its registration and permission checks.
        Save_Data()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close_Edit()
    End Sub

    Private Sub ToolStripMenuItem2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
        ' The text of the clicked link is passed to Open_Link.
        Open_Link(e.LinkText)
    End Sub
End Class
