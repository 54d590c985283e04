' Handles the toolbar and context-menu events of the fixed-asset manager form, working on a grid
' (DataView) and a rich text box (rtbDataView). Delete and export pass two gates,
' VerifyCurrentLogin and then User_Cmd_Operation_Allowed, before any work is done. The navigation
' buttons move the grid selection one row and then call ReadSetUseRowIndex, so it runs against the
' newly selected row. Loading sets up the combo boxes, the form and the enable settings, and
' closing calls DisconnectDatabase.
Partial Public Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form

    '删除记录
    Private Sub DeleteRecord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolDelete.Click
        ' The permission check runs only after this check passes. On failure a message is shown,
        ' ShowLoginForm is called and nothing is deleted.
        If Not AppModules.AppFunctions.VerifyCurrentLogin() Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(471824), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(471880))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        ' Permission is checked against the Name of DataToolDelete and this form's Name. A refused
        ' user gets a message and the record stays.
        If Not SharedState.GlobalDefinitions.UserInfo.User_Cmd_Operation_Allowed(DataToolDelete.Name, Me.Name) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(471896), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(471926))
            Exit Sub
        End If
        ' DataViewTable runs before DeleteRecord, so the deletion happens with the table view
        ' active.
        DataViewTable()
        DeleteRecord()
    End Sub

    '刷新记录
    Private Sub Refresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolRefresh.Click, CmdQuery.Click
        ' Both DataToolRefresh and CmdQuery use this handler: the view switches to the table
        ' first, then GetDataFromDb reloads the data.
        DataViewTable() '显示表格
        GetDataFromDb()
    End Sub

    '以表格方式展示
    Private Sub ViewTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DataViewTable()
    End Sub

    '以文本方式展示
    Private Sub ViewText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DataViewText()
    End Sub

    ''' <summary>
    ''' Selects every row of the grid, not the text in rtbDataView.
    ''' </summary>
    Private Sub SelectAllRecords_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DataView.SelectAll()
    End Sub

    '上移
    Private Sub MoveUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolPreview.Click
        Dim vsgrid As System.Windows.Forms.DataGridView
        Dim vCurRow As Integer
        Dim boolFlag As Boolean
        vsgrid = DataView

        ' With no selected row, SelectedRows(0) would throw, so the handler stops here.
        If vsgrid.SelectedRows.Count < 1 Then
            Exit Sub
        End If

        ' For example, selected index 3 gives boolFlag True and row 2 becomes selected. Index 0
        ' gives False and nothing changes.
        vCurRow = vsgrid.SelectedRows(0).Index
        boolFlag = (vCurRow >= 1)

        If boolFlag Then
            vsgrid.Rows(vCurRow - 1).Selected = True
            ' ReadSetUseRowIndex is called only when the selection actually moved.
            ReadSetUseRowIndex()
        End If
        vsgrid = Nothing
    End Sub

    '下移
    Private Sub MoveDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolNext.Click
        Dim vCurRow As Integer
        Dim vsgrid As System.Windows.Forms.DataGridView
        Dim boolFlag As Boolean

        vsgrid = DataView

        ' The same guard as MoveUp: no selection means no move.
        If vsgrid.SelectedRows.Count < 1 Then Exit Sub

        vCurRow = vsgrid.SelectedRows(0).Index

        ' For example, with RowCount 5, index 2 moves to row 3, but index 4 fails 4 < 4 and stays
        ' on the last row.
        boolFlag = (vCurRow < vsgrid.RowCount - 1)

        If boolFlag Then
            vsgrid.Rows(vCurRow + 1).Selected = True
            ReadSetUseRowIndex()
        End If
        vsgrid = Nothing
    End Sub

    '移到最后
    Private Sub MoveLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolLast.Click
        Dim DataGridView1 As System.Windows.Forms.DataGridView
        Dim boolFlag As Boolean

        DataGridView1 = DataView

        ' An empty grid exits here, because Rows(RowCount - 1) would be Rows(-1).
        boolFlag = DataGridView1.RowCount < 1

        If boolFlag Then Exit Sub

        ' With RowCount 5, row index 4 is selected whatever row was selected before.
        DataGridView1.Rows(DataGridView1.RowCount - 1).Selected = True

        ReadSetUseRowIndex()
        DataGridView1 = Nothing
    End Sub

    Private Sub Cut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolMagnify.Click
        ' Cut_Click enlarges the font of rtbDataView, the same action as Cut2_Click from the
        ' context menu.
        FormManagement.FormRoutines.EnlargeRichTextFont(rtbDataView)
    End Sub

    Private Sub Paste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolShrink.Click
        FormManagement.FormRoutines.ReduceRichTextFont(rtbDataView)
    End Sub

    Private Sub Font_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolRecover.Click
        ' Restores the font that the enlarge and reduce buttons changed.
        FormManagement.FormRoutines.RestoreRichTextFont(rtbDataView)
    End Sub

    '导出
    Private Sub Export_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolOutData.Click
        ' This is the same login gate as delete, with its own message texts.
        If Not AppModules.AppFunctions.VerifyCurrentLogin() Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(471942), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(471998))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        ' Export checks permission with DataToolOutData.Name, not the member that delete uses.
        If Not SharedState.GlobalDefinitions.UserInfo.User_Cmd_Operation_Allowed(DataToolOutData.Name, Me.Name) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(472014), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(472044))
            Exit Sub
        End If

        Dim ProcessBarForm As Frm_ProcessBar
        ' My.Forms returns the default instance. OutObj and vsgrid must be set on it before the
        ' same instance is passed to ShowFormAsDialog.
        ProcessBarForm = My.Forms.Frm_ProcessBar

        ' The text box and the grid are handed over to the progress bar form, which works on them
        ' during the export.
        ProcessBarForm.OutObj = rtbDataView
        ProcessBarForm.vsgrid = DataView
        FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_ProcessBar)
        ' This only clears the local reference. The default instance stays held by My.Forms.
        ProcessBarForm = Nothing
    End Sub

    '关闭
    Private Sub CloseForm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataToolCloseForm.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Help_Click does nothing but call ReadSetUseRowIndex.
    ''' </summary>
    Private Sub Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ReadSetUseRowIndex()
    End Sub

    '窗体加载
    Private Sub Frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Try

            ' The icon is taken from the default instance of Frm_Main.
            Me.Icon = Frm_Main.Icon

            ' A log entry is written with a module name derived from this form's Name.
            SharedState.GlobalDefinitions.SystemLogRecord.Insert(SharedState.GlobalDefinitions.SystemLogRecord.Get_module_name(Me.Name), StringLookup.HiddenStringTable.GetHiddenText(472060))

            ' Init_ComboBox runs before initForm, and ApplyFormEnableSetting runs after both. An
            ' exception in any step skips the steps after it.
            Init_ComboBox()

            initForm()

            AppModules.AppFunctions.ApplyFormEnableSetting(Me)

            Me.AutoScroll = True

            Dim Panel_left As SplitContainer
            Panel_left = SplitMainArea
            ' Each panel of the three split containers gets its own scrolling, so content larger
            ' than a panel can still be reached.
            Panel_left.Panel1.AutoScroll = True
            Panel_left.Panel2.AutoScroll = True
            Panel_left = Nothing

            Dim wb As SplitContainer
            wb = SplitTitle
            wb.Panel1.AutoScroll = True
            wb.Panel2.AutoScroll = True
            wb = Nothing

            Dim Panel_right As SplitContainer
            Panel_right = SplitContainer1
            Panel_right.Panel1.AutoScroll = True
            Panel_right.Panel2.AutoScroll = True
            Panel_right = Nothing

        Catch ex As Exception
            ' The message joins a looked-up text with ex.Message. The exception is not rethrown,
            ' so the form still opens.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(472068) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(472104))
        End Try
    End Sub

    Private Sub Copy2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuCopy.Click
        ' Copies the current selection of rtbDataView to the clipboard.
        rtbDataView.Copy()
    End Sub

    Private Sub SelectAll2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        ' Selects all text in rtbDataView, unlike SelectAllRecords_Click, which selects grid rows.
        rtbDataView.SelectAll()
    End Sub

    Private Sub Cut2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuMagnify.Click
        FormManagement.FormRoutines.EnlargeRichTextFont(rtbDataView)
    End Sub

    Private Sub Paste2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuShrink.Click
        FormManagement.FormRoutines.ReduceRichTextFont(rtbDataView)
    End Sub

    Private Sub Font2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuRecovery.Click
        FormManagement.FormRoutines.RestoreRichTextFont(rtbDataView)
    End Sub

    ''' <summary>
    ''' AddToFavorite_Click does nothing but call ReadSetUseRowIndex.
    ''' </summary>
    Private Sub AddToFavorite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ReadSetUseRowIndex()
    End Sub

    Private Sub AddBookmark_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' AddBookmark_Click does the same: it only calls ReadSetUseRowIndex.
        ReadSetUseRowIndex()
    End Sub

    '窗体关闭执行
    Private Sub Frm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing fires for every way the form is closed, including CloseForm_Click, so the
        ' database is disconnected on each of them.
        DisconnectDatabase()
    End Sub

    Private Sub UserLink_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkClickedEventArgs)
        ' The clicked link text is passed to Public_Main.Open_Link unchanged.
        Public_Main.Open_Link(eventArgs.LinkText)
    End Sub

End Class
