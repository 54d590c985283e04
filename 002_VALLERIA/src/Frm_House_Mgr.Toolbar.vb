' Handles the toolbar, navigation and context-menu events of the house management form, working on
' the record grid vsg_record and the text box txt_info. Delete and export first pass a
' registration check and then a per-user permission check before doing anything. Refresh and
' delete both call DataViewTable before their main step. Navigation buttons move the grid
' selection and then call Cancle_Fun. Loading logs the event, fills and initialises the form and
' turns on scrolling, and closing saves the form's settings.
Imports System.Data.OleDb

Partial Public Class Frm_House_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolDelete.Click
        ' The registration check comes first; if it fails, the registration screen opens and the
        ' permission check never runs.
        If Not Sys_Module.Check_Register() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Sys_Module.Show_Register()
            Exit Sub
        End If
        ' Permission is looked up by the button's Name and the form's Name, so renaming either
        ' control changes which right is checked.
        If Not Sys_Public.User_Right.User_Cmd_Operation_Allowed(DataToolDelete.Name, Me.Name) Then
            MsgBox("你没有删除记录权限！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        ' DataViewTable runs before DeleteRecord, in the same order the refresh handler uses
        ' before GetDataFromDb.
        DataViewTable()
        DeleteRecord()
    End Sub

    ''' <summary>
    ''' One handler serves both the toolbar refresh and the query button, so both reload the grid
    ''' the same way.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolRefresh.Click, CmdQuery.Click
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewText()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolCloseForm.Click
        Exit_Funtion()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolPreview.Click
        Dim rowid As Integer
        With vsg_record
            ' With no selected row there is nothing to step back from, and SelectedRows(0) would
            ' fail.
            If .SelectedRows.Count < 1 Then Exit Sub
            rowid = .SelectedRows(0).Index
            ' Moves to the row above only when one exists: from row 3 it selects row 2, and from
            ' row 0 it does nothing.
            If rowid >= 1 Then
                .Rows(rowid - 1).Selected = True
                Cancle_Fun()
            End If
        End With
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolNext.Click
        Dim rowid As Integer
        With vsg_record
            If .SelectedRows.Count < 1 Then Exit Sub
            rowid = .SelectedRows(0).Index
            ' Moves down only when a row exists below: with 5 rows, row 4 is the last one and the
            ' click does nothing.
            If rowid < .RowCount - 1 Then
                .Rows(rowid + 1).Selected = True
                Cancle_Fun()
            End If
        End With
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolLast.Click
        With vsg_record
            ' An empty grid would make RowCount - 1 equal -1, so the handler exits before
            ' indexing.
            If .RowCount < 1 Then Exit Sub
            .Rows(.RowCount - 1).Selected = True
            Cancle_Fun()
        End With
    End Sub

    Private Sub 剪切ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Edit_Module.Cut_Data(txt_info)
    End Sub

    Private Sub 粘贴ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Edit_Module.Paste_Data(txt_info)
    End Sub

    Private Sub 删除ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Edit_Module.Delete_Data(txt_info)
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolOutData.Click
        If Not Sys_Module.Check_Register() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Sys_Module.Show_Register()
            Exit Sub
        End If
        If Not Sys_Public.User_Right.User_Cmd_Operation_Allowed(DataToolOutData.Name, Me.Name) Then
            MsgBox("您没有打印工单的权限！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If
        ' OutObj and vsgrid are set on the progress form before it is shown, so it has its data
        ' source and grid when it opens.
        With Frm_ProcessBar
            .OutObj = Dap1
            .vsgrid = vsg_record
            Edit_Module.Show_Form(Frm_ProcessBar)
        End With

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub Frm_House_Mgr_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        Cancle_Fun()

    End Sub

    ''' <summary>
    ''' Settings are saved on every close that raises FormClosing, whatever started the close.
    ''' </summary>
    Private Sub Frm_House_Mgr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Save_Setting_Config()

    End Sub

    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub Frm_Wardsheet_Manage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any exception during loading stops the remaining setup steps and is shown as a message,
        ' and the form still opens.
        Try
            Sys_Public.Sys_Log.Insert(Sys_Public.Sys_Log.Get_module_name(Me.Name), "完成库存览表窗口载入")
            ' Refresh_Info runs before Init_Form and before the form style is applied.
            Refresh_Info()
            Init_Form()
            Sys_Module.Set_Form_Style(Me)
            ' Scrolling is turned on for the form and for both panels of each split container, so
            ' content that overflows can still be reached.
            Me.AutoScroll = True
            With SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitMainArea
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("出错!@错误详情：" & ex.Message, vbExclamation, "提示")
        End Try
    End Sub

    Private Sub txt_infoSan(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh_Info()
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuCopy.Click
        ' Copy and select-all call the text box directly, while cut, paste and delete go through
        ' Edit_Module.
        txt_info.Copy()
    End Sub

    Private Sub 全选ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        txt_info.SelectAll()

    End Sub

    Private Sub 剪切ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Edit_Module.Cut_Data(txt_info)

    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Edit_Module.Paste_Data(txt_info)

    End Sub

    Private Sub 删除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Edit_Module.Delete_Data(txt_info)

    End Sub

    Private Sub btninputmediaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Wardsheet_Input_Media()
    End Sub

    Private Sub btnoutputmediaToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        Wardsheet_Output_Media()
    End Sub

    Private Sub LnkWeb_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkClickedEventArgs)
        ' The clicked link's text is passed on as the address to open.
        Sys_Module.Open_Url(e.LinkText)
    End Sub
End Class
