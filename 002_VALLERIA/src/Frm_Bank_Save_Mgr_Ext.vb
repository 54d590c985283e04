' Handles the user actions of a bank-save record manager form. Toolbar, grid and context-menu
' events are routed to shared helpers such as DataViewTable, GetDataFromDb, Show_Selected_Record
' and Modify_Record. The modify, delete and export paths first require Db_Is_Ready and a
' per-button permission from g_User, and they stop with a message box when either check fails. The
' navigation handlers move the grid selection and then refresh the detail view. On Shown the form
' is initialised before its saved layout and font are applied, and on close the layout is saved
' before the close is logged.
Imports System.Windows.Forms


Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs its checks in a fixed order: database ready, permission granted, a row selected, a
    ''' non-empty key, the record still present, then the record's own operate flag. The edit form
    ''' opens only if every check passes.
    ''' </summary>
    Private Sub Modify_Record()
        Dim ary_Bank() As Object
        Dim ResualtText As String
        Dim StrMainFieldValue_Selected As String

        Try
            If Not Db_Is_Ready() Then
                MsgBox("失败：银行名录表为空。", vbOKOnly + vbExclamation, "错误")
                ' The connection is re-established here, but the current action is still
                ' abandoned, so the user has to start it again.
                Db_Reconnect()
                Exit Sub
            End If

            If Not g_User.User_Cmd_Operation_Allowed(btn_Modify.Name, Me.Name) Then
                MsgBox("", vbOKOnly + vbExclamation, "")
                Exit Sub
            End If

            StrMainFieldValue_Selected = ""

            With dgv_Bank_Save
                ' Only the first selected row is used, and its column 0 supplies the key value.
                If .SelectedRows.Count < 1 Then
                    MsgBox("没有选择一行，请选择以后再操作。", vbOKOnly + vbExclamation, "错误")
                    Exit Sub
                End If

                ''-----------------获取当前选择行的主字段值
                StrMainFieldValue_Selected = .SelectedRows(0).Cells(0).Value
            End With

            If Is_Empty_Value(StrMainFieldValue_Selected) Then
                MsgBox("", vbOKOnly + vbExclamation, "")
                Exit Sub
            End If

            With g_BankSaveInfo
                ' Re-checks the key against the table, because the row may be stale if the record
                ' was removed since the grid was loaded.
                If Not .In_Db(TableBankSave, KeyBankSave, StrMainFieldValue_Selected) Then
                    MsgBox("", vbOKOnly + vbExclamation, "")
                    Exit Sub
                End If

                ' GetInfo returns the FieldsBankSave values joined by "|". For example, "A|B|C|D"
                ' splits into four elements and ary_Bank(3) is "D". With fewer than four fields,
                ' the index throws and the Catch below handles it.
                ResualtText = .GetInfo(TableBankSave, KeyBankSave, FieldsBankSave, StrMainFieldValue_Selected)

                ary_Bank = Split(ResualtText, "|")

                ' When Operate_Allowed refuses, the method exits without showing any message of
                ' its own.
                If Not .Operate_Allowed(ary_Bank(3)) Then
                    Exit Sub
                End If
            End With

            ' The grid is put back into table view before the edit form opens.
            DataViewTable()
            Open_Modify_Form()

        Catch ex As Exception
            ' Catches failures from any of the steps above, including the lookup, a short split
            ' result or a null cell value.
            MsgBox("异常：拾取数据。" & ex.Message, vbOKOnly + vbExclamation, "提示")
        End Try

    End Sub

    Private Sub Frm_Bank_Save_Mgr_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        g_Log.Insert(g_Log.Get_module_name(Me.Name), "")
        ' The database is closed only when the global flag is set; otherwise the connection stays
        ' open after this form is gone.
        If g_Close_Db_On_Exit Then
            Db_Close()
        End If
    End Sub

    ''' <summary>
    ''' Serves both the Query button and the Refresh tool, and switches to table view before
    ''' reloading rows from the database.
    ''' </summary>
    Private Sub btn_Query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click, DataToolRefresh.Click
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub btn_Init_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        initForm()
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click

        ClearContentSelected()
    End Sub

    Private Sub btn_View_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Table.Click

        DataViewTable()

    End Sub

    Private Sub btn_View_Text_Click(sender As System.Object, e As System.EventArgs) Handles DataToolViewWay_Text.Click

        DataViewText()
    End Sub


    Private Sub btn_Add_Click(sender As System.Object, e As System.EventArgs) Handles DataToolAdd_Add.Click
        Open_Add_Form(Me, True)
    End Sub

    ''' <summary>
    ''' A toolbar press and a grid double-click both go through the same Modify_Record checks.
    ''' </summary>
    Private Sub btn_Modify_Click(sender As System.Object, e As System.EventArgs) Handles DataToolMidify.Click, DataView.CellDoubleClick
        Modify_Record()
    End Sub


    Private Sub btn_Delete_Click(sender As System.Object, e As System.EventArgs) Handles DataToolDelete.Click
        If Not Db_Is_Ready() Then
            MsgBox("", vbOKOnly + vbExclamation, "")
            Db_Reconnect()
            Exit Sub
        End If

        If Not g_User.User_Cmd_Operation_Allowed(btn_Delete.Name, Me.Name) Then
            MsgBox("", vbOKOnly + vbExclamation, "")
            Exit Sub
        End If

        ' Table view is restored before DeleteRecord runs, matching the modify path.
        DataViewTable()
        DeleteRecord()
    End Sub

    Private Sub mnu_Query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub mnu_View_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub mnu_View_Text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub btn_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Run_Command()
    End Sub

    Private Sub btn_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolPreview.Click
        Dim RowIndex As Integer

        With dgv_Bank_Save
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If

            RowIndex = .SelectedRows(0).Index

            ' Row 0 has no predecessor, so pressing Previous on the first row does nothing. For
            ' example, with index 3 selected, row 2 becomes selected.
            If RowIndex >= 1 Then
                .Rows(RowIndex - 1).Selected = True
                Show_Selected_Record()
            End If
        End With
    End Sub

    Private Sub btn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolNext.Click
        Dim RowIndex As Integer

        Try
            With dgv_Bank_Save
                If .SelectedRows.Count < 1 Then
                    Exit Sub
                End If

                RowIndex = .SelectedRows(0).Index

                ' The last index is RowCount - 1. With 5 rows, Next moves from index 3 to 4 but
                ' does nothing when index 4 is already selected.
                If RowIndex < .RowCount - 1 Then
                    .Rows(RowIndex + 1).Selected = True
                    Show_Selected_Record()
                End If
            End With
        Catch ex As Exception
            MsgBox("" & ex.Message, vbOKOnly + vbExclamation, "")
        End Try
    End Sub

    Private Sub btn_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolLast.Click
        With dgv_Bank_Save
            If .RowCount < 1 Then
                Exit Sub
            End If

            ' Selects the final row whatever the current selection is; an empty grid is left
            ' untouched by the guard above.
            .Rows(.RowCount - 1).Selected = True
            Show_Selected_Record()
        End With
    End Sub

    Private Sub btn_Cut_Click(sender As Object, e As EventArgs)
        Ctl_Cut(GetObjFocus())
    End Sub

    Private Sub btn_Paste_Click(sender As Object, e As EventArgs)
        Ctl_Paste(GetObjFocus())
    End Sub

    Private Sub btn_Delete_Text_Click(sender As Object, e As EventArgs)
        Ctl_Delete(GetObjFocus())
    End Sub

    Private Sub btn_Output_Click(sender As Object, e As EventArgs) Handles DataToolOutData.Click
        If Not Db_Is_Ready() Then
            MsgBox("", vbOKOnly + vbExclamation, "")
            Db_Reconnect()
            Exit Sub
        End If

        If Not g_User.User_Cmd_Operation_Allowed(btn_Output.Name, Me.Name) Then
            MsgBox("", vbOKOnly + vbExclamation, "")
            Exit Sub
        End If

        ' The output box and grid are assigned to Frm_ProcessBar before Show_Form, so the export
        ' form has its targets when it appears.
        With Frm_ProcessBar
            .OutObj = txt_Output
            .vsgrid = dgv_Bank_Save
            Show_Form(Frm_ProcessBar)
        End With
    End Sub

    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles DataToolCloseForm.Click
        Close()
    End Sub

    Private Sub Frm_Bank_Save_Mgr_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Layout is saved during FormClosing, which fires before FormClosed logs the close.
        Save_Form_Layout()
    End Sub

    Private Sub dgv_Bank_Save_Click(sender As Object, e As System.EventArgs) Handles DataView.Click
        Show_Selected_Record()
    End Sub

    Private Sub Frm_Bank_Save_Mgr_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown


        Try
            Me.Icon = Frm_Main.Icon

            g_Log.Insert(g_Log.Get_module_name(Me.Name), "")

            ' Initialisation runs first, then the saved layout is applied over it, and the font is
            ' set last.
            initForm()
            Load_Form_Layout()
            Set_Form_Font(Me)

            ' Turns on scrolling for the form and for both panels of each split container, so
            ' content stays reachable when a panel is shrunk.
            AutoScroll = True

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
            MsgBox("异常：加载问题。" & ex.Message, vbOKOnly + vbExclamation, "提示")
        End Try




    End Sub
    Private Sub GetSelectedContent_Click(sender As Object, e As EventArgs) Handles ToolStripMenuCopy.Click

        ' Acts on whichever control GetObjFocus reports, not on a fixed text box.
        GetObjFocus().Copy()

    End Sub

    Private Sub ChooseAll_Click(sender As Object, e As EventArgs) Handles ToolStripMenuSelectAll.Click
        GetObjFocus().SelectAll()
    End Sub

    Private Sub mnu_Cut_Click(sender As Object, e As EventArgs)
        Ctl_Cut(GetObjFocus())
    End Sub


    Private Sub mnuItm_Paste(sender As Object, e As EventArgs)
        Ctl_Paste(GetObjFocus())

    End Sub


    Private Sub menuPopUp_Delete_Clicked(sender As Object, e As EventArgs)
        Ctl_Delete(GetObjFocus())

    End Sub

    Private Sub mnu_Modify_Click(sender As Object, e As EventArgs)
        ' The menu route gives the same checks as the toolbar and double-click routes.
        Modify_Record()
    End Sub




End Class
