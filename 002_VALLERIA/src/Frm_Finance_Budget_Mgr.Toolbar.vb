' Handles the toolbar, menu, grid and form-lifecycle events of the budget manager form and sends
' each one to shared helpers. Commands that change or export data first call CheckConnection, then
' User_Cmd_Operation_Allowed with the command button's name, and stop at the first check that
' fails. Navigation handlers move the single highlighted row in DataGridView_datasource and then
' call Show_Record to show it. On load and on close, the module name is passed to moProc.Insert,
' and pending module edits are saved on close when module_modify is set.
Partial Public Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects row 0 only when the grid has rows, so an empty grid leaves both the selection and
    ''' the displayed record unchanged.
    ''' </summary>
    Private Sub Move_First()
        With DataGridView_datasource
            If .RowCount > 0 Then
                .Rows(0).Selected = True
                Show_Record()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the guards in order (connection, command permission, row selected, record lock, record
    ''' still in the database, per-record permission) and opens the modify form only if all of them
    ''' pass. Any exception, including one from a short info string, ends up in the Catch and is
    ''' shown as a message.
    ''' </summary>
    Private Sub Modify_Selected()
        Try
            If Not CheckConnection() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ' Tries to reconnect but still exits, so the user has to start the command again.
                ReConnect()
                Exit Sub
            End If
            If Not moUserMgr.User_Cmd_Operation_Allowed(bt_mod.Name, Me.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            Dim id As String = ""
            With DataGridView_datasource
                If .SelectedRows.Count < 1 Then
                    MsgBox("请选择要修改的行", MsgBoxStyle.Exclamation, "")
                    Exit Sub
                End If
                ' The record key is read from the first cell of the first selected row.
                id = CStr(.SelectedRows(0).Cells(0).Value)
            End With
            If Is_Record_Locked(id) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            With moBudgetInfo
                If Not .In_Db(TableBudget, KeyBudget, id) Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Exit Sub
                End If
                Dim strInfo As String = .GetInfo(TableBudget, KeyBudget, FieldsBudget, id)
                ' GetInfo returns the fields as one pipe-separated string. Index 2 is the third
                ' field and index 7 is the eighth, so a string with fewer than eight fields raises
                ' an exception that the Catch handles.
                Dim info() As Object = Split(strInfo, "|")
                If Not .Operate_Allowed(info(2), info(7)) Then Exit Sub
            End With
            ' The grid view is reset before the modify form opens, the same order used by delete.
            DataViewTable()
            Open_Modify_Form()
        Catch ex As Exception
            MsgBox("Open Form error:" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' By the time this runs, FormClosing has already called Cancel_Edit.
    ''' </summary>
    Private Sub Frm_Finance_Budget_Mgr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        moProc.Insert(moProc.Get_module_name(Me.Name), "")

        ' Module changes are saved only when the module_modify flag has been set elsewhere.
        If module_modify Then
            Save_Module_Modify()
        End If
    End Sub

    ''' <summary>
    ''' Resets the grid view first and then reloads from the database, so the new rows appear in
    ''' table view.
    ''' </summary>
    Private Sub cb_AutoFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub bt_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Load_Data()
    End Sub

    ''' <summary>
    ''' Runs a query when Button_Save_attachment is clicked.
    ''' </summary>
    Private Sub bt_Query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save_attachment.Click
        Query_Data()
    End Sub

    Private Sub cb_p_records_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()

    End Sub

    Private Sub rb_datatable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()

    End Sub

    Private Sub Bt_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Print_Report(Me, RTB1_DataSource, RTB2_Target, "")
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_adg_month.Click
        Open_Add_Form(Me)
    End Sub

    Private Sub bt_mod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_printPreview.Click, ToolStripMenuItem_edit.Click
        Modify_Selected()
    End Sub

    ''' <summary>
    ''' Uses the same connection and permission guards as modify, checked against bt_del's name.
    ''' Record selection is left to DeleteRecord.
    ''' </summary>
    Private Sub bt_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Title.Click, ToolStripMenuItem_delete.Click
        If Not CheckConnection() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ReConnect()
            Exit Sub
        End If
        If Not moUserMgr.User_Cmd_Operation_Allowed(bt_del.Name, Me.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        DataViewTable()
        DeleteRecord()
    End Sub

    ''' <summary>
    ''' Resets the grid view, then reloads rows from the database.
    ''' </summary>
    Private Sub ToolBt_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Adg_key.Click
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub rb_freezing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()

    End Sub

    Private Sub rb_text_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewText()
    End Sub

    Private Sub Bt_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Adg_num_psn.Click
        Move_First()

    End Sub

    ''' <summary>
    ''' Moves the selection up one row. For example, if index 3 is selected, row 2 becomes selected.
    ''' At index 0 nothing changes, and Show_Record is not called.
    ''' </summary>
    Private Sub Bt_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Adg_number.Click
        Dim SelectedID As Integer
        With DataGridView_datasource
            If .SelectedRows.Count < 1 Then Exit Sub
            ' This is the row index in the grid, not a record key.
            SelectedID = .SelectedRows(0).Index
            If SelectedID >= 1 Then
                .Rows(SelectedID - 1).Selected = True
                Show_Record()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Moves the selection down one row. With RowCount 5, index 4 is the last row and nothing
    ''' happens. Index 2 moves to index 3.
    ''' </summary>
    Private Sub Bt_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Adg_date.Click
        Dim SelectedID As Integer
        With DataGridView_datasource
            If .SelectedRows.Count < 1 Then Exit Sub
            SelectedID = .SelectedRows(0).Index
            If SelectedID < .RowCount - 1 Then
                .Rows(SelectedID + 1).Selected = True
                Show_Record()
            End If
        End With
    End Sub

    Private Sub Bt_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Adg_Exec_status.Click
        With DataGridView_datasource
            ' Returns early on an empty grid, because RowCount - 1 would be -1.
            If .RowCount < 1 Then Exit Sub
            .Rows(.RowCount - 1).Selected = True
            Show_Record()
        End With
    End Sub

    Private Sub Menu_Style_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_CtrlShift_Y_Add_Department_Type.Click
        ' Applies the style to whichever rich text box Current_Rtb returns.
        Rtb_Style_Table(Current_Rtb())
    End Sub

    Private Sub Menu_Style_Text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_CtrlW_Copy_Department_Type.Click
        Rtb_Style_Text(Current_Rtb())
    End Sub

    Private Sub Menu_Style_Plain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Remark5.Click
        Rtb_Style_Plain(Current_Rtb())
    End Sub

    ''' <summary>
    ''' Uses the same guards as modify and delete, but checks permission against Bt_Export's name.
    ''' </summary>
    Private Sub Bt_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Month_End.Click
        If Not CheckConnection() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ReConnect()
            Exit Sub
        End If
        If Not moUserMgr.User_Cmd_Operation_Allowed(Bt_Export.Name, Me.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        With Frm_ProcessBar
            ' OutObj and vsgrid are set before the dialog is shown, so the progress form has its
            ' output target and source grid when it starts.
            .OutObj = Get_Out_Object()
            .vsgrid = DataGridView_datasource
            Show_Dialog_Form(Frm_ProcessBar)
        End With
    End Sub

    Private Sub Bt_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Cde.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' FormClosing fires before FormClosed, so any open edit is cancelled before the close
    ''' bookkeeping runs.
    ''' </summary>
    Private Sub Frm_Finance_Budget_Mgr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Cancel_Edit()

    End Sub

    ''' <summary>
    ''' Shows the record for the current selection when DataGridView_Main is clicked.
    ''' </summary>
    Private Sub DataGridView_datasource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_Main.Click
        Show_Record()

    End Sub

    Private Sub Frm_Finance_Budget_Mgr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = Frm_Main.Icon
            ' Passes the module name to moProc.Insert with an empty second argument, the same call
            ' made in FormClosed.
            moProc.Insert(moProc.Get_module_name(Me.Name), "")
            ' Data is loaded before controls are initialised and load_form runs. A failure in any
            ' of these steps skips the AutoScroll setup that follows and shows a load error.
            Load_Data()
            Init_Controls()
            load_form(Me)
            AutoScroll = True
            ' Turns on scrolling for both panels of each of the three splitters so that content
            ' can scroll when a panel is too small.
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
            MsgBox("Load error: " & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Private Sub ToolBtn_copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Remark2.Click
        ' Copies the selection from the rich text box that Current_Rtb returns.
        Current_Rtb().Copy()
    End Sub

    Private Sub ToolBtn_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Remark1.Click
        Current_Rtb().SelectAll()
    End Sub

    ''' <summary>
    ''' Does the same as Menu_Style_Table_Click, but is attached to a different menu item.
    ''' </summary>
    Private Sub ToolBtn_Style_showTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_add.Click
        Rtb_Style_Table(Current_Rtb())
    End Sub

    ''' <summary>
    ''' Does the same as Menu_Style_Text_Click, triggered from ToolStripMenuItem_Affix.
    ''' </summary>
    Private Sub ToolBtn_Style_showText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Affix.Click
        Rtb_Style_Text(Current_Rtb())
    End Sub

End Class
