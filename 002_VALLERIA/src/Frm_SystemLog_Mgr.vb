' Shows the SystemLog table in a grid, limited to roughly the newest thousand entries, with an
' alternate rich-text view, export through a progress-bar form, and copy and zoom actions on the
' text view. Loading runs Load, then Init_data, which switches to the table view and calls
' Show_Data. Show_Data queries through DbAccess into the shared recordset Rs, copies it cell by
' cell into DataView, then disconnects and formats the grid. The text view is built from the
' grid's contents, so it reflects the last Show_Data. Opening and closing the form each insert an
' operation log entry.
Imports System.Data
Imports System.Data.OleDb
Imports rtbPrint
Imports System.Drawing.Printing
Public Class Frm_SystemLog_Mgr
 
    Public Sub DataViewTable()
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub
    Public Sub DataViewText()
        DataView.Visible = False
        rtbDataView.Visible = True
        Try
            ' Text is generated from the rows already in DataView, not from the database, so an
            ' empty or stale grid gives empty or stale text.
            GridHelper.GetDailyDisplayTextContent(rtbDataView, DataView, -1, -1)
        Catch ex As Exception
            MsgBox("生成报表出错！生成报表出错！生成报表出错！" & ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try

    End Sub
    Private Sub Init_data()
        DataViewTable()
        Show_Data()
    End Sub
    Public Sub Show_Data()
        Dim strSql As Object
        Dim strQuery As Object
        Dim recCount As Object
        Dim lastValue As Object
        Dim strWhere As Object
        Try
            strSql = "select * from SystemLog"
            strQuery = ParseSql(CStr(strSql))
            Rs = DbAccess.QueryExt(CStr(strQuery))
            ' Sorting newest-first makes the 1000-row cut below keep the latest entries.
            Rs.Sort = "SystemLog_Time desc"
            recCount = Rs.RecordCount
            ' With more than 1000 rows, Move(1001) from the first record lands on the 1002nd
            ' record. The filter then keeps only times strictly later than that record's time. For
            ' example, 1500 distinct times leave 1001 rows. Rows that share the cutoff timestamp
            ' are dropped as well.
            If recCount > 1000 Then
                Rs.Move(1001)
                lastValue = Rs.Fields("SystemLog_Time").Value
                Rs.Filter = "SystemLog_Time > #" & FormatValue(CStr(lastValue), "yyyy-MM-dd HH:mm:ss") & "#"
                Rs.MoveFirst()
            End If
            ' RecordCount is read after the filter, so the grid gets the trimmed size.
            DataView.RowCount = Rs.RecordCount
            DataView.ColumnCount = Rs.Fields.Count
            With DataView
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderCell.Value = Rs.Fields(i).Name
                Next
                Dim rowi, coli As Integer
                For rowi = 0 To .RowCount - 1
                    For coli = 0 To .ColumnCount - 1
                        strWhere = Rs.Fields(coli).Value
                        ' Null database fields are shown as empty strings rather than stored as
                        ' null cells.
                        If IsNullValue(strWhere) Then
                            strWhere = ""
                        End If
                        .Rows(rowi).Cells(coli).Value = strWhere
                    Next
                    ' The loop advances exactly one record per grid row, so it depends on RowCount
                    ' matching the filtered record count.
                    Rs.MoveNext()
                Next
            End With
            ' The grid holds copied values, so the recordset and connection can be released before
            ' formatting.
            Rs.Close()
            Rs = Nothing
            DbAccess.DbDisconnect()
            GridHelper.DataGridViewFormatSetting(DataView, "", False, -1, "")
            With DataView
                ' This keeps the first three columns visible during horizontal scrolling. A table
                ' with fewer than three columns throws here, and the Catch below reports it.
                .Columns(2).Frozen = True
            End With
        Catch ex As Exception
            MsgBox("更新界面出错！更新界面出错！更新界面出错！" & ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try

    End Sub
    Private Sub Frm_SystemLogList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = Frm_Main.Icon
            OperationLog.Insert(OperationLog.Get_module_name(Me.Name), "")
            Init_data()
            Me.AutoScroll = True
            With SplitMainArea
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("加载日志管理窗口发生错误！加载日志管理窗口发生错误！加载日志管理窗口发生错误！" & ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try
   
    End Sub
    Private Sub Frm_SystemLog_Mgr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        OperationLog.Insert(OperationLog.Get_module_name(Me.Name), "")
        ' ReleaseEditState runs only when EditState is set.
        If EditState Then
            ReleaseEditState()
        End If

    End Sub

    Private Sub CmdOutFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOutFile.Click
        Dim Frm_ProcessBarObj As Frm_ProcessBar = Nothing
        ' This uses the Frm_ProcessBar default instance, giving it the export target and the grid
        ' before it is shown.
        Frm_ProcessBarObj = Frm_ProcessBar
        Frm_ProcessBarObj.OutObj = Out_Dg
        Frm_ProcessBarObj.vsgrid = DataView
        ShowProcessBar(Frm_ProcessBar)
        Frm_ProcessBarObj = Nothing
    End Sub


    Private Sub ContextMenuStrip1ItemClickedTable(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub ContextMenuStrip1ItemClickedText(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub ToolStripMenuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        IncreaseCurrentFont(rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        DecreaseCurrentFont(rtbDataView)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to the Recovery menu item. It undoes the magnify and
    ''' shrink items through ReturnDefault.
    ''' </summary>
    Private Sub TypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        ReturnDefault(rtbDataView)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        ' Refresh always returns to the table view and reloads from the database.
        Init_data()
    End Sub

    Private Sub Frm_SystemLog_Mgr_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        ' Focus moves to Refresh every time the form's visibility changes.
        CmdRefresh.Focus()
    End Sub
End Class
