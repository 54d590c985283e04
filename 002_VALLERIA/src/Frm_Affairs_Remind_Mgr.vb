' Lists business reminders stored as rows of M_Sys_Info whose Field_Name begins with
' "MyAffairsRemindFlag《", and lets the user delete them. Show_Data reads those rows, splits each
' key and value into a nine-column array, and fills the grid from that array. DeleteRecord takes
' the full key from the grid's hidden first column, checks that the record still exists, deletes
' it, then reloads the grid. The grid can be swapped for a rich-text view built from the grid's
' contents. Add and delete are gated by registration and user permission, and opening and closing
' the form are logged.
Option Strict Off
Option Explicit On
Public Class Frm_Affairs_Remind_Mgr
#Region "本窗体函数"
    '删除记录
    Public Sub DeleteRecord()
        ' Uses only the first selected row, whose cells 0–4 come from Show_Data: the hidden full
        ' key, the abstract, the two parsed dates and the displayed type.
        Dim SendNO_Affairs, Abstract, Date_Send, Date_Remind, Type_Affairs, SqlString, MsgString, del_sql As Object
        Dim Num() As Object
        Dim Ret As Object
        Try
            Ret = ""
            With DataView
                If .SelectedRows.Count < 1 Then MsgBox("请选择要删除的提醒。", MsgBoxStyle.Exclamation, "删除业务提醒") : Exit Sub
                SendNO_Affairs = .SelectedRows(0).Cells(0).Value
                Abstract = .SelectedRows(0).Cells(1).Value
                Date_Send = .SelectedRows(0).Cells(2).Value
                Date_Remind = .SelectedRows(0).Cells(3).Value
                Type_Affairs = .SelectedRows(0).Cells(4).Value
            End With
            ' The key is looked up again before asking for confirmation, so a reminder already
            ' removed since the last load is reported instead of deleted. Only the first
            ' ";"-separated part of the lookup result decides whether the record still exists.
            del_sql = DataInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name,Filed_Value", SendNO_Affairs)
            If Not PublicFunction.IsNullOrEmptyValue(del_sql) Then
                Num = Split(del_sql, ";")
                Ret = Num(0)
            End If
            If PublicFunction.IsNullOrEmptyValue(Ret) Then
                MsgBox("该提醒记录已不存在。", MsgBoxStyle.Exclamation, "删除业务提醒")
                Exit Sub
            End If
            MsgString = "确定要删除摘要为【" & Abstract & "】"
            MsgString &= "，发送日期为【" & Date_Send & "】"
            MsgString &= "，提醒日期为【" & Date_Remind & "】"
            MsgString &= "，业务类型为【" & Type_Affairs & "】"
            MsgString &= "的提醒吗？"
            ' Answering No leaves the database untouched. The success text is built before the
            ' delete, from the same selected row's values.
            If MsgBox(MsgString, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "删除业务提醒") = MsgBoxResult.No Then Exit Sub
            MsgString = "摘要为【" & Abstract & "】"
            MsgString &= "，发送日期为【" & Date_Send & "】"
            MsgString &= "，提醒日期为【" & Date_Remind & "】"
            MsgString &= "，业务类型为【" & Type_Affairs & "】"
            MsgString &= "的提醒已删除。"
            ' Single quotes in the key are doubled so the key stays one SQL string literal. The &
            ' "" turns a null cell into text first.
            SqlString = "delete * from M_Sys_Info   where  Field_Name  = '" & Replace(SendNO_Affairs & "", "'", "''") & "'"
            DbConn.SqlExt(SqlString)
            ' After the delete, the shared reminder info is refreshed and the grid is reloaded, so
            ' the deleted row disappears from the list.
            FormFunction.RefreshRemindInfo()
            MsgBox(MsgString, MsgBoxStyle.Exclamation, "删除业务提醒")
            Show_Data()
        Catch ex As Exception
            MsgBox("数据库操作错误" & ex.Message, MsgBoxStyle.Exclamation, "错误信息")
        End Try
    End Sub
    '显示数据
    Public Sub Show_Data()
        ' Reads every reminder row into a nine-column array, then fills and formats the grid from
        ' it. DeleteRecord relies on column 0 keeping the unaltered Field_Name.
        Dim i, RCount, SqlString, Tmp_String, TmpBuf As Object
        Dim Info() As Object
        Dim Data(,) As Object
        Dim ds As clsDataGridViewSetting
        Dim st As Object = "待办"
        Dim Exp As Object = st
        Try
            ' Only keys that start with the flag followed by 《 are reminders; the % matches the
            ' rest of the key.
            Tmp_String = "M_Sys_Info where Field_Name like 'MyAffairsRemindFlag《%'"
            SqlString = "Select * From " & Tmp_String & " "
            RSdata = DbConn.QueryExt(SqlString)
            ' RCount is the last row index. The loop writes one array row per record, so
            ' RecordCount must equal the number of records the loop reads.
            RCount = RSdata.RecordCount - 1
            ' 定义数组的行数
            ReDim Data(RCount, 8)
            ' 将记录集中的数据装入数组
            i = 0
            While Not RSdata.EOF
                TmpBuf = RSdata.Fields(1).Value
                Data(i, 0) = TmpBuf
                ' Keeps the text between the first "《" and the next "_"; with no "《" the whole
                ' value is used. The value must contain an underscore after that point.
                Data(i, 1) = Strings.Right(TmpBuf, Len(TmpBuf) - InStr(TmpBuf, "《"))
                Data(i, 1) = Strings.Left(Data(i, 1), InStr(Data(i, 1), "_") - 1)
                ' The key's last 17 characters hold two eight-digit year-month-day dates with one
                ' character between them. Characters 1–8 are split 4+2+2 into DateSerial to give
                ' the first date.
                Data(i, 2) = Strings.Right(TmpBuf, 17)
                Data(i, 2) = Strings.Left(Data(i, 2), 8)
                Data(i, 2) = DateSerial(Strings.Left(Data(i, 2), 4), Mid(Data(i, 2), 5, 2), Strings.Right(Data(i, 2), 2))
                ' The last eight characters of the same 17-character tail become the second date,
                ' parsed the same way.
                Data(i, 3) = Strings.Right(TmpBuf, 17)
                Data(i, 3) = Strings.Right(Data(i, 3), 8)
                Data(i, 3) = DateSerial(Strings.Left(Data(i, 3), 4), Mid(Data(i, 3), 5, 2), Strings.Right(Data(i, 3), 2))
                ' The value column holds "@"-separated parts: a type, a detail, a day count and a
                ' time. The fourth record field goes unchanged into the last grid column.
                TmpBuf = RSdata.Fields(2).Value
                ' The value must hold at least four "@"-separated parts, or indexing Info(3)
                ' throws and the grid is not filled.
                Info = Split(TmpBuf, "@")
                Data(i, 4) = Info(0)
                Data(i, 5) = Info(1)
                Data(i, 6) = Info(2)
                Data(i, 7) = Info(3)
                Data(i, 8) = RSdata.Fields(3).Value
                i = i + 1
                RSdata.MoveNext()
            End While
            RSdata.Close()
            RSdata = Nothing
            ' The recordset is closed and the connection dropped before the grid is touched; the
            ' grid is then filled only from the array.
            DbConn.DbDisconnect()

            With DataView
                ' The row count comes from RCount + 1, so an empty result gives zero rows. The
                ' grid has eight columns, one fewer than the array.
                .RowCount = RCount + 1
                .ColumnCount = 8
                .Columns(0).HeaderCell.Value = "序号"
                .Columns(1).HeaderCell.Value = "摘要"
                .Columns(2).HeaderCell.Value = "流水号"
                .Columns(3).HeaderCell.Value = "发送日期"
                .Columns(4).HeaderCell.Value = "业务类型"
                .Columns(5).HeaderCell.Value = "发送人员"
                .Columns(6).HeaderCell.Value = "提示时间"
                .Columns(7).HeaderCell.Value = "提醒期限"

                For i = 0 To .RowCount - 1
                    .Rows(i).Cells(0).Value = Data(i, 0)
                    .Rows(i).Cells(1).Value = Data(i, 1)
                    .Rows(i).Cells(2).Value = Data(i, 2)
                    .Rows(i).Cells(3).Value = Data(i, 3)
                    ' Rows whose type is "待办" show "*" plus the second value part instead of the
                    ' type, so they stand out in the type column. Data(i,5) is shown only in this
                    ' case.
                    If Data(i, 4) = "待办" Then
                        .Rows(i).Cells(4).Value = "*" & Data(i, 5)
                    Else
                        .Rows(i).Cells(4).Value = Data(i, 4)
                    End If
                    ' The third value part is a day count. It gets the day unit appended, so the
                    ' cell holds text, not a number.
                    .Rows(i).Cells(5).Value = Data(i, 6) & "天"
                    .Rows(i).Cells(6).Value = Data(i, 7)
                    .Rows(i).Cells(7).Value = Data(i, 8)
                Next
            End With

            ' Columns 2 and 3 hold the DateSerial results and are given the yyyy-MM-dd display
            ' format.
            ds = DataGridSetting
            ds.DataGridViewFormatSetting(DataView, "CELLFORMAT", False, -1, "查询信息")
            ds.DataGridViewColFormat(DataView, "yyyy-MM-dd", 2, 3)
            ds = Nothing
            With DataView
                ' Column 0 holds the full key. It is hidden but still read by DeleteRecord.
                .Columns(0).Visible = False
                ' Freezing column 3 keeps it and every column to its left in place during
                ' horizontal scrolling.
                .Columns(3).Frozen = True
            End With
        Catch ex As Exception
            MsgBox("数据库操作错误" & ex.Message, MsgBoxStyle.Exclamation, "错误信息")
        End Try
    End Sub
    '表格
    Public Sub DataViewTable()
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub
    '文本
    Public Sub DataViewText()
        DataView.Visible = False
        rtbDataView.Visible = True
        Try
            ' The text is produced from the grid's current contents, so it shows whatever
            ' Show_Data last loaded.
            Call DataGridSetting.GetDailyDisplayTextContent(rtbDataView, DataView, -1, 0)
        Catch ex As Exception
            MsgBox("数据库操作错误" & ex.Message, MsgBoxStyle.Exclamation, "错误信息")
        End Try
    End Sub
#End Region

#Region "窗体事件"
    '窗体加载
    Private Sub Frm_Affairs_Remind_Mgr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Show_Data reports its own database errors, so this handler mainly catches failures
            ' in logging and layout setup.
            Call OperationLog.Insert(OperationLog.Get_module_name(Me.Name), "打开")
            Call DataViewTable()
            Call Show_Data()
            Me.AutoScroll = True
            With Me.SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("数据库操作错误" & ex.Message, MsgBoxStyle.Exclamation, "错误信息")
        End Try
    End Sub
    '窗体关闭
    Private Sub Frm_Affairs_Remind_Mgr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call OperationLog.Insert(OperationLog.Get_module_name(Me.Name), "关闭")
    End Sub
    '关闭
    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    '添加提醒
    Private Sub CmdAffairsAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAffairsAdd.Click
        ' Registration is checked before permission. An unregistered copy opens the register form
        ' and stops.
        If Not PublicFunction.IsRegistered() Then
            MsgBox("软件尚未注册，该功能暂不可用，请先注册软件。", MsgBoxStyle.Exclamation, "添加提醒")
            PublicFunction.ShowRegisterForm()
            Exit Sub
        End If
        ' Permission here is checked against the add form's name, not against this form's button.
        If UserPower.User_Operation_Allowed(Frm_Affairs_Remind_Add.Name) = False Then
            MsgBox("该账户不允许使用该功能，请重新选择账户。", MsgBoxStyle.Exclamation, "添加提醒")
            Exit Sub
        End If
        FormFunction.ShowChildForm(Frm_Affairs_Remind_Add)
    End Sub
    '删除记录
    Private Sub CmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If Not PublicFunction.IsRegistered() Then
            MsgBox("软件尚未注册，该功能暂不可用，请先注册软件。", MsgBoxStyle.Exclamation, "删除记录")
            PublicFunction.ShowRegisterForm()
            Exit Sub
        End If
        ' Delete permission is checked for this button within this form.
        If UserPower.User_Cmd_Operation_Allowed(CmdDelete.Name, Me.Name) = False Then
            MsgBox("该账户不允许使用该功能，请重新选择账户。", MsgBoxStyle.Exclamation, "删除记录")
            Exit Sub
        End If
        ' Switches to the table view first because DeleteRecord reads the selection from the grid.
        Call DataViewTable()
        Call DeleteRecord()
    End Sub
    '刷新
    Private Sub CmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        ' Refresh also returns to the table view before reloading, so the grid is visible.
        Call DataViewTable()
        Call Show_Data()
    End Sub
    '右键菜单选择视图
    Private Sub ContextTableView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        Call DataViewTable()
    End Sub

    Private Sub ContextTextView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        Call DataViewText()
    End Sub
    '文本菜单复制
    Private Sub ToolStripMenuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        ' The copy, select-all and zoom menu items act only on the text view.
        rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        Call FormFunction.FontZoomIn(rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        Call FormFunction.FontZoomOut(rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        Call FormFunction.FontZoomRestore(rtbDataView)
    End Sub

#End Region
End Class
