' Backs the toolbar, menu and grid events of a bank withdrawal manager form: it moves the
' selection in DGV_data, switches between table and text views, prints the detail text, and opens
' the add, modify, delete and export actions. Modify, delete and export are gated the same way:
' first Is_Edit_Allowed, then Frm_Privilege_Manager.User_Cmd_Operation_Allowed for this form's
' type and name. Modify_Record then also needs a selected row, an unlocked record, a database
' match and an Operate_Allowed pass on the stored record before it opens the modify form. The
' form's lifecycle events log its opening, restore and style the layout on load, save settings on
' closing and can refresh the main form after closing.
Partial Public Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each guard returns before any later work, so the order matters: edit permission, user
    ''' privilege, row selection, record lock, database presence, then Operate_Allowed. Only when
    ''' every check passes does it switch to the table view and open the modify form. Any exception
    ''' in these steps is reported in a message box and is not rethrown to the caller. The toolbar
    ''' button, the menu item and the grid double-click all call this method.
    ''' </summary>
    Private Sub Modify_Record()
        Try
            If Is_Edit_Allowed() = False Then
                MsgBox(DecryptText(362956), vbExclamation, DecryptText(363012))
                Show_Edit_Denied()
                Exit Sub
            End If

            If Frm_Privilege_Manager.User_Cmd_Operation_Allowed(Me.GetType.Name, Me.Name) = False Then
                MsgBox(DecryptText(363028), vbExclamation, DecryptText(363058))
                Exit Sub
            End If

            Dim withdraw_value As String = ""
            With DGV_data
                If .SelectedRows.Count < 1 Then
                    MsgBox(DecryptText(363074), vbExclamation, DecryptText(363098))
                    Exit Sub
                End If
                ' The record key is the first cell of the first selected row. CStr of Nothing
                ' gives an empty string, but a DBNull cell raises InvalidCastException, which the
                ' outer Catch reports.
                withdraw_value = CStr(.SelectedRows(0).Cells(0).Value)
            End With

            ' The lock check runs on the key alone, before the database is read, so a locked
            ' record is refused without any lookup.
            If Is_Record_Locked(withdraw_value) Then
                MsgBox(DecryptText(363114), vbExclamation, DecryptText(363138))
                Exit Sub
            End If

            Dim ui_val As String

            With bankWithdrawInfo
                ' In_Db confirms the key exists before GetInfo reads the record. A missing record
                ' shows a message and stops.
                If .In_Db(DecryptText(363154), DecryptText(363198), withdraw_value) Then

                    ui_val = .GetInfo(DecryptText(363284), DecryptText(363328), DecryptText(363364), withdraw_value)

                    ' GetInfo returns one delimited string, and Split turns it into fields.
                    ' Indexes 1, 5 and 11 are read next, so the string needs at least 12 fields.
                    ' For example, 12 fields give Sub_ui_val(0) to Sub_ui_val(11), while fewer
                    ' raise IndexOutOfRangeException, which the Catch reports.
                    Dim Sub_ui_val() As Object = Split(ui_val, DecryptText(363854))

                    ' When Operate_Allowed returns False, this method exits without showing a
                    ' message of its own.
                    If .Operate_Allowed(Sub_ui_val(1), Sub_ui_val(5), Sub_ui_val(11)) = False Then
                        Exit Sub
                    End If
                Else
                    MsgBox(DecryptText(363234), vbExclamation, DecryptText(363268))
                    Exit Sub
                End If
            End With

            DataViewTable()
            Open_Modify_Form()

        Catch ex As Exception

            MsgBox(DecryptText(363860) + ex.Message, vbExclamation, DecryptText(363896))

        End Try
    End Sub


    ''' <summary>
    ''' The form switches to the table view before reloading, so the fresh data appears in the grid.
    ''' </summary>
    Private Sub ToolStripButton_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbtnLookStore.Click
        DataViewTable()
        GetDataFromDb()
    End Sub
    Private Sub ToolStripButton_QueryDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Query_Save_Form()
    End Sub
    Private Sub ToolStripButton_QueryString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click, btnSelTime.Click
        Query_String()
    End Sub
    Private Sub ToolStripButton_DataView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnListDeleteInThisStore.Click
        DataViewTable()
    End Sub
    Private Sub ToolStripButton_Detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbtnPrint.Click
        DataViewText()
    End Sub
    Private Sub ToolStripButton_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbtnFind.Click, btnConfirm.Click
        Open_Add_Form(Me)
    End Sub

    Private Sub ToolStripButton_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbtnEdit.Click
        Modify_Record()
    End Sub

    ''' <summary>
    ''' Runs the same two permission gates as Modify_Record, then shows the table view and calls
    ''' DeleteRecord. This handler does no selection or lock check of its own.
    ''' </summary>
    Private Sub ToolStripButton_DeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbtnDel.Click, mnu_Medicine_UpdateDate.Click
        If Is_Edit_Allowed() = False Then
            MsgBox(DecryptText(363912), vbExclamation, DecryptText(363968))
            Show_Edit_Denied()
            Exit Sub
        End If
        If Frm_Privilege_Manager.User_Cmd_Operation_Allowed(Me.GetType.Name, Me.Name) = False Then
            MsgBox(DecryptText(363984), vbExclamation, DecryptText(364014))
            Exit Sub
        End If

        DataViewTable()
        DeleteRecord()
    End Sub

    Private Sub ToolStripMenuItem_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
        GetDataFromDb()
    End Sub
    Private Sub ToolStripMenuItem_DataView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_book.Click
        DataViewTable()
    End Sub
    Private Sub ToolStripMenuItem_Detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Consumable_EditStore.Click
        DataViewText()
    End Sub
    Private Sub ToolStripButton_ColumnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Column_Setting()
    End Sub

    ''' <summary>
    ''' Moves the selection up one row and shows it. For example, if index 3 is selected, row 2
    ''' becomes selected. At index 0, or with no selection, nothing changes.
    ''' </summary>
    Private Sub ToolStripButton_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_newRecord.Click
        Dim row_index As Integer
        With DGV_data
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            row_index = .SelectedRows(0).Index
            If row_index >= 1 Then
                .Rows(row_index - 1).Selected = True
                Show_Current_Record()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the selection down one row while it is not on the last row. For example, with RowCount
    ''' 5, index 2 moves to 3, but index 4 stays where it is.
    ''' </summary>
    Private Sub ToolStripButton_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim row_index As Integer
        With DGV_data
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            row_index = .SelectedRows(0).Index
            If row_index < .RowCount - 1 Then
                .Rows(row_index + 1).Selected = True
                Show_Current_Record()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Selects the final row, at index RowCount - 1, and shows it. An empty grid returns at once.
    ''' </summary>
    Private Sub ToolStripButton_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnFindInList.Click
        With DGV_data
            If .RowCount < 1 Then
                Exit Sub
            End If
            .Rows(.RowCount - 1).Selected = True
            Show_Current_Record()
        End With
    End Sub

    Private Sub ToolStripButton_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Print_RichText(RichTextBox_Detail)
    End Sub
    Private Sub ToolStripButton_PrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintPreview_RichText(RichTextBox_Detail)
    End Sub
    Private Sub ToolStripButton_PageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PageSetup_RichText(RichTextBox_Detail)
    End Sub

    ''' <summary>
    ''' Export uses the same two permission gates. Frm_ProcessBar is given the status label and the
    ''' grid before it opens, so these must be set first.
    ''' </summary>
    Private Sub ToolStripButton_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Is_Edit_Allowed() = False Then
            MsgBox(DecryptText(364030), vbExclamation, DecryptText(364086))
            Show_Edit_Denied()
            Exit Sub
        End If
        If Frm_Privilege_Manager.User_Cmd_Operation_Allowed(Me.GetType.Name, Me.Name) = False Then
            MsgBox(DecryptText(364102), vbExclamation, DecryptText(364132))
            Exit Sub
        End If

        With Frm_ProcessBar
            .OutObj = Label_Status
            .vsgrid = DGV_data
            Open_SingleDocument(Frm_ProcessBar)
        End With
    End Sub

    Private Sub ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_copy.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Current_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Show_Current_Record()
    End Sub

    ''' <summary>
    ''' Startup order: take the main form's icon, write an operation log entry, then
    ''' Query_Save_Form, Init_Form and Set_Form_Style, and finally enable scrolling on the form and
    ''' on both panels of the three split containers. An exception shows a message and skips the
    ''' remaining steps.
    ''' </summary>
    Private Sub Frm_Bank_Withdraw_Mgr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon
            operateLog.Insert(operateLog.Get_module_name(Me.Name), DecryptText(364148))
            Query_Save_Form()
            Init_Form()
            Set_Form_Style(Me)
            '设置此窗体AutoScroll(自动滚动)属性为true，无论其子容器控件是否拉到最右下,设置自身属性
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
            MsgBox(DecryptText(364156) + ex.Message, vbExclamation, DecryptText(364192))
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Copy and Select All act on the detail text box, not on the grid.
    ''' </summary>
    Private Sub ToolStripMenuItem_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Consumable_Copy.Click
        RichTextBox_Detail.Copy()
    End Sub
    Private Sub ToolStripMenuItem_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_copyMainNo.Click
        RichTextBox_Detail.SelectAll()
    End Sub
    Private Sub ToolStripMenuItem_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Print_RichText(RichTextBox_Detail)
    End Sub
    Private Sub ToolStripMenuItem_PrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintPreview_RichText(RichTextBox_Detail)
    End Sub
    Private Sub ToolStripMenuItem_PageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PageSetup_RichText(RichTextBox_Detail)
    End Sub
    Private Sub ToolStripMenuItem_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Medicine_AddList.Click
        Modify_Record()
    End Sub
    Private Sub ToolStripMenuItem_Summary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Show_Summary()
    End Sub

    ''' <summary>
    ''' The main form is refreshed only when Refresh_On_Close is set. This runs after the form has
    ''' already closed.
    ''' </summary>
    Private Sub Frm_Bank_Withdraw_Mgr_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Refresh_On_Close Then
            Refresh_Main_Form()
        End If
    End Sub

    ''' <summary>
    ''' Settings are saved while the form is still closing, before FormClosed runs.
    ''' </summary>
    Private Sub Frm_Bank_Withdraw_Mgr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Save_Form_Settings()
    End Sub

    ''' <summary>
    ''' A double-click on dgvList follows the full Modify_Record check chain, the same as the modify
    ''' button.
    ''' </summary>
    Private Sub DGV_data_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        Modify_Record()
    End Sub
End Class
