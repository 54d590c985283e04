Partial Public Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: read every cell, look up permission, confirm, remove references, delete
    ''' the record, report, then reload. Up to the confirmation nothing is changed. An exception at
    ''' any step goes to the single Catch, which shows the message and skips the later steps,
    ''' including the grid reload.
    ''' </summary>
    Public Sub DeleteRecord()
        Try
            Dim dgview As DataGridView = DataGridView1
            Dim ci As clsMeterInfo
            Dim strsplit() As Object
            Dim strMeter_ID As Object
            Dim strTophapen_Name As Object
            Dim strFrBGDD_JC As Object
            Dim strMeterSort As Object
            Dim Table_Sever_Id As Object
            Dim strIndex As Object
            Dim strCell7 As Object
            Dim strCell12 As Object
            Dim strInfo As Object
            Dim strsql As Object
            Dim strMsg As Object
            Dim Is_Operator As Boolean

            ' Is_Operator is reused as a scratch flag throughout. Here it means no row is
            ' selected.
            Is_Operator = dgview.SelectedRows.Count < 1
            If Is_Operator Then
                MsgBox("", vbExclamation, "")
                Exit Sub
            End If

            ' Every field is read now because GetDataFromDb, after the delete, reloads the grid
            ' and this row is gone. The row needs at least 14 cells; fewer throws into the Catch.
            strMeter_ID = dgview.SelectedRows(0).Cells(0).Value
            strTophapen_Name = dgview.SelectedRows(0).Cells(2).Value
            strFrBGDD_JC = dgview.SelectedRows(0).Cells(3).Value
            strMeterSort = dgview.SelectedRows(0).Cells(13).Value
            ' Pads the code from cell 13 to four characters through PadCode, so a value of 7 shows
            ' as 0007 in both the confirmation and the report messages.
            strMeterSort = PadCode(strMeterSort, 4)
            Table_Sever_Id = dgview.SelectedRows(0).Cells(5).Value
            strIndex = dgview.SelectedRows(0).Cells(6).Value
            strCell7 = dgview.SelectedRows(0).Cells(7).Value
            strCell12 = dgview.SelectedRows(0).Cells(12).Value

            '查询操作权限
            ci = gclsMeterInfo
            ' The same shared record object is used for the lookup, the permission check and the
            ' delete below, and the row's id from cell 0 is the key for all three.
            strInfo = ci.GetInfo("", "", "", CStr(strMeter_ID))
            Is_Operator = Not IsBlank(strInfo)
            If Is_Operator Then
                ' Field 7 of the info record feeds the permission check. A record with fewer than
                ' eight fields throws into the Catch.
                strsplit = Split(CStr(strInfo), "")
                strInfo = strsplit(7)
            End If
            ' A blank info string reaches Operate_Allowed unchanged. A denial exits here without
            ' any message.
            Is_Operator = Not ci.Operate_Allowed(strInfo)
            If Is_Operator Then Exit Sub

            ' The confirmation text is built only from the values captured above, so it describes
            ' the row as it was selected, even if the grid changes later.
            strsql = "" & strMeter_ID & "" & strTophapen_Name & ""
            strsql &= "" & strFrBGDD_JC & "" & Table_Sever_Id & "" & strIndex & "" & strCell7 & ""
            strsql &= "" & strCell12 & "" & strMeterSort & ""
            strsql &= ""
            strsql &= ""
            ' Only an explicit No cancels. Nothing has been deleted at this point, so cancelling
            ' changes no data.
            Is_Operator = MsgBox(strsql, vbYesNo + vbQuestion, "删除确认") = vbNo

            If (Is_Operator = True) Then Exit Sub

            ' Runs before ci.Delete, so if it throws, the Catch skips the delete and the record
            ' stays.
            DeleteReferences("", "", "", CStr(strMeter_ID), 13)
            ' The record is removed only after DeleteReferences returns normally. Its id is the
            ' same string that was passed to the permission lookup.
            ci.Delete("", "", CStr(strMeter_ID))

            ' The report reuses the captured values, because the row no longer exists in the data
            ' once ci.Delete has run.
            strMsg = "" & strMeter_ID & "" & strTophapen_Name & ""
            strMsg &= "" & strFrBGDD_JC & "" & Table_Sever_Id & "" & strIndex & "" & strCell7 & ""
            strMsg &= "" & strCell12 & "" & strMeterSort & ""
            strMsg &= ""
            MsgBox(strMsg, vbExclamation, "")
            ' The reload runs only after the report box is closed, so the deleted row stays
            ' visible in the grid while the message is shown.
            GetDataFromDb()
            ci = Nothing
            dgview = Nothing

        Catch ex As Exception
            MsgBox("检查设置是否存在错误！" + ex.Message, vbExclamation, "源码异常")

        End Try
    End Sub

    ''' <summary>
    ''' Close_Db_Conn and DoCleanUpWork both end up here, so every disconnect from this window goes
    ''' through the shared link's DbDisconnect.
    ''' </summary>
    Private Sub CloseDbConnection()
        gDbConn.DbDisconnect()

    End Sub


    ''' <summary>
    ''' Turns on all four navigation buttons whatever the selected row is. UpdateNavigationButtons
    ''' narrows them again once a row is synced.
    ''' </summary>
    Public Sub DataViewTable()
        DataGridView1.Visible = True
        DataViewInfo.Visible = False
        ' Print, save and find are enabled only in text view. DataViewText reverses every setting
        ' made here.
        tsbPrint.Enabled = False
        tsbSave.Enabled = False
        tsbFind.Enabled = False
        tsbFirst.Enabled = True
        tsbPrevious.Enabled = True
        tsbLast.Enabled = True
        tsbNext.Enabled = True


    End Sub
    Public Sub DataViewText()
        DataGridView1.Visible = False
        DataViewInfo.Visible = True
        tsbPrint.Enabled = True
        tsbSave.Enabled = True
        tsbFind.Enabled = True
        ' The navigation buttons stay off while the grid is hidden and the text box is shown in
        ' its place.
        tsbFirst.Enabled = False
        tsbPrevious.Enabled = False
        tsbLast.Enabled = False
        tsbNext.Enabled = False
        Try
            ' The text view is built from the grid, so it shows whatever the grid last loaded.
            ' Errors are reported, not rethrown.
            gDisplay.GetDailyDisplayTextContent(DataViewInfo, DataGridView1, 1, -1)
        Catch ex As Exception
            MsgBox("检查设置是否存在错误！" + ex.Message, vbExclamation, "源码异常")
        End Try

    End Sub




    ''' <summary>
    ''' Worked cases with 5 rows: at index 0, First and Previous are off and Next and Last are on;
    ''' at index 4, Next and Last are off; at index 2, all four are on. With a single row at index
    ''' 0, all four are off, because RowCount &gt; 1 is false.
    ''' </summary>
    Private Sub UpdateNavigationButtons()

        ' This local hides the property of the same name but is set to the same grid, so the
        ' method reads the same rows either way.
        Dim DataGridView1 As DataGridView
        Dim currentrow As Integer

        Dim is_lastrow As Boolean

        DataGridView1 = Me.DataGridView1
        ' With no selection, the buttons keep their previous state.
        is_lastrow = DataGridView1.SelectedRows.Count < 1
        If is_lastrow Then
            Exit Sub
        Else
            currentrow = DataGridView1.SelectedRows(0).Index
        End If

        ' The flag is reused here to mean the first row. The first-row branch is tested before the
        ' last-row one, so a lone row is handled as first.
        is_lastrow = currentrow = 0
        If is_lastrow Then

            tsbFirst.Enabled = False
            tsbPrevious.Enabled = False
            tsbNext.Enabled = DataGridView1.RowCount > 1
            tsbLast.Enabled = DataGridView1.RowCount > 1
        Else
            ' The last row's index is RowCount - 1, so in a 5-row grid index 4 is last.
            is_lastrow = currentrow = DataGridView1.RowCount - 1
            If is_lastrow Then

                tsbFirst.Enabled = True
                tsbPrevious.Enabled = True
                tsbNext.Enabled = False
                tsbLast.Enabled = False
            Else

                tsbFirst.Enabled = True
                tsbPrevious.Enabled = True
                tsbNext.Enabled = True
                tsbLast.Enabled = True
            End If
        End If
        DataGridView1 = Nothing
    End Sub

    ''' <summary>
    ''' Both this method and UpdateNavigationButtons exit early when nothing is selected, so an
    ''' empty selection leaves the current cell and the buttons as they were.
    ''' </summary>
    Private Sub SyncCurrentRow()
        Dim currentrow As Integer
        Dim DataGridView1 As DataGridView
        Dim is_lastrow As Boolean
        DataGridView1 = Me.DataGridView1
        is_lastrow = DataGridView1.SelectedRows.Count < 1
        If is_lastrow Then
            Exit Sub
        Else
            currentrow = DataGridView1.SelectedRows(0).Index
        End If
        ' Makes the current row follow the selected row before the buttons are recalculated from
        ' it.
        DataGridView1.CurrentCell = DataGridView1.Rows(currentrow).Cells(0)
        UpdateNavigationButtons()
        DataGridView1 = Nothing
    End Sub
    ''' <summary>
    ''' The first row is selected before SyncCurrentRow runs, because that method takes its row
    ''' index from the selection.
    ''' </summary>
    Private Sub SelectFirstRow()
        Dim DataGridView1 As DataGridView
        Dim is_firstrow As Boolean
        DataGridView1 = Me.DataGridView1
        ' An empty grid selects nothing and leaves the navigation buttons untouched.
        is_firstrow = DataGridView1.RowCount > 0
        If is_firstrow Then
            DataGridView1.Rows(0).Selected = True
            SyncCurrentRow()
        End If

        DataGridView1 = Nothing

    End Sub


    Private Sub Frm_Meter_Record_Mgr_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim is_return As Boolean
        ' Logged on every close, before deciding whether to return to the main form.
        gOperateLog.Insert(gOperateLog.Get_module_name(Me.Name), "退出查询窗体 （窗体类）")
        ' gReturnToMain is the only thing that decides this. When it is False the window closes
        ' without activating the main window.
        is_return = gReturnToMain
        If Not is_return Then Exit Sub
        ReturnToMainForm()
    End Sub


    Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        ' Switches to table view first so the reloaded grid is visible and navigation is enabled.
        DataViewTable()
        GetDataFromDb()
    End Sub

    ''' <summary>
    ''' The toolbar button, the command button and a double-click on a grid cell all run the same
    ''' edit path.
    ''' </summary>
    Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEdit.Click, CmdEdit.Click, dgvRecords.CellDoubleClick
        EditRecord()

    End Sub

    ''' <summary>
    ''' The toolbar query and the accept button share one handler and both reload into table view.
    ''' </summary>
    Private Sub tsbQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbQuery.Click, btnAccept.Click
        QueryRecord()
    End Sub

    Private Sub tsbTableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbList.Click
        DataViewTable()
    End Sub

    Private Sub tsbTextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbView.Click
        DataViewText()
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click
        Open_Add_Form(Me)

    End Sub



    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        ' The export goes through the progress window with both the text view and the grid handed
        ' to it.
        ExportRecord()
    End Sub
#Region "Names"
    ' The grid, the text view, the query fields and the buttons of this window (dgvRecords,
    ' rtbInfo, dtpStart ...) and the shared objects under the names its pieces use.
    Private ReadOnly Property dgvData As DataGridView
        Get
            Return dgvRecords
        End Get
    End Property

    ''' <summary>
    ''' Most methods here use this name for the records grid. Every grid alias in this region
    ''' returns dgvRecords, so all of them refer to one control.
    ''' </summary>
    Private ReadOnly Property DataGridView1 As DataGridView
        Get
            Return dgvRecords
        End Get
    End Property

    Private ReadOnly Property Result_DGV As DataGridView
        Get
            Return dgvRecords
        End Get
    End Property

    Private ReadOnly Property Dgv_Result As DataGridView
        Get
            Return dgvRecords
        End Get
    End Property

    ''' <summary>
    ''' DataViewText fills this box from the grid, and both aliases for the text view lead to
    ''' rtbInfo.
    ''' </summary>
    Private ReadOnly Property DataViewInfo As RichTextBox
        Get
            Return rtbInfo
        End Get
    End Property

    Private ReadOnly Property TtvBus As RichTextBox
        Get
            Return rtbInfo
        End Get
    End Property

    Private ReadOnly Property txtSummary As Label
        Get
            Return lblStatus
        End Get
    End Property

    Private ReadOnly Property dtpBeginDate As DateTimePicker
        Get
            ' dtpBeginDate, udpFromDate_MDT and Dtp_Bill_Period_S all return dtpStart, so setting
            ' the date through any of them changes the same picker.
            Return dtpStart
        End Get
    End Property

    Private ReadOnly Property udpFromDate_MDT As DateTimePicker
        Get
            Return dtpStart
        End Get
    End Property

    Private ReadOnly Property Dtp_Bill_Period_S As DateTimePicker
        Get
            Return dtpStart
        End Get
    End Property

    Private ReadOnly Property udpToDate_MDT As DateTimePicker
        Get
            Return dtpEnd
        End Get
    End Property

    Private ReadOnly Property Dtp_Bill_Period_E As DateTimePicker
        Get
            Return dtpEnd
        End Get
    End Property

    Private ReadOnly Property cbxMeter_CMX As ComboBox
        Get
            Return cboMeterType
        End Get
    End Property

    Private ReadOnly Property Cmb_Type As ComboBox
        Get
            Return cboMeterType
        End Get
    End Property

    Private ReadOnly Property txtCondition1 As TextBox
        Get
            Return txtFilter1
        End Get
    End Property

    Private ReadOnly Property txtCondition2 As TextBox
        Get
            Return txtFilter2
        End Get
    End Property

    Private ReadOnly Property Txt_Address As TextBox
        Get
            Return txtAddress
        End Get
    End Property

    Private ReadOnly Property Add_BTN As ToolStripButton
        Get
            Return tsbAdd
        End Get
    End Property

    Private ReadOnly Property CmdExport As ToolStripButton
        Get
            Return tsbExport
        End Get
    End Property

    Private ReadOnly Property CmdPrint As ToolStripButton
        Get
            Return tsbPrint
        End Get
    End Property

    Private ReadOnly Property SplitContainer2 As SplitContainer
        Get
            Return scTop
        End Get
    End Property

    Private ReadOnly Property SplitContainer3 As SplitContainer
        Get
            Return scBottom
        End Get
    End Property

    Private ReadOnly Property gclsMeterInfo As clsMeterInfo
        Get
            ' DeleteRecord reaches the shared record object through this alias. gMeterInfo returns
            ' the same object.
            Return MeterInfo
        End Get
    End Property

    Private ReadOnly Property gMeterInfo As clsMeterInfo
        Get
            Return MeterInfo
        End Get
    End Property

    Private ReadOnly Property gUser As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property Current_User As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property user_operation As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property gDbConn As clsDatabaseLink
        Get
            ' CloseDbConnection disconnects through this alias, which returns the shared
            ' DatabaseLink.
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property gDisplay As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property gOperateLog As clsSystemLogRecord
        Get
            ' The close handler writes its log entry through this alias. log_operation returns the
            ' same logger.
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property log_operation As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ' Set when closing this window should bring the main window forward.
    Private gReturnToMain As Boolean

    Private Function tabSelVpp() As DataGridView
        Return dgvRecords
    End Function

    Private Function Get_Current_DispHeader() As RichTextBox
        Return rtbInfo
    End Function

    Private Function GetOutputDataGridViewHandle() As RichTextBox
        Return rtbInfo
    End Function

    ''' <summary>
    ''' None of these members builds a spreadsheet. PrevYewExcel and PrinView both pass the control
    ''' to the print-preview helper, ExprtExcel passes it to the print helper, and CreateNewForms
    ''' shows the given form.
    ''' </summary>
    Private Class ExcelExport
        Public Shared Sub PrevYewExcel(ByVal ctrl As Object)
            Tools.UiHelper.PrintPreviewText(ctrl)
        End Sub

        Public Shared Sub ExprtExcel(ByVal ctrl As Object)
            Tools.UiHelper.PrintText(ctrl)
        End Sub

        Public Shared Sub PrinView(ByVal ctrl As Object)
            Tools.UiHelper.PrintPreviewText(ctrl)
        End Sub

        Public Shared Sub CreateNewForms(ByVal frm As Object)
            ShowForm(frm)
        End Sub
    End Class

    Private Function GetQueryCondition() As String
        Return GetInitSql()
    End Function

    Private Function GetSqlValue(ByVal FieldName As String, ByVal Value As String) As String
        Return BuildCondition(FieldName, Value)
    End Function

    Private Function IsSystemReady() As Boolean
        Return Is_System_Ready()
    End Function

    Private Function Db_Connected() As Boolean
        Return Db_Is_Ready()
    End Function

    Private Sub ResetSystemState()
        ' Shows the login form directly; ShowWrongPwdDlg does the same.
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private Sub Close_Db_Conn()
        CloseDbConnection()
    End Sub

    Private Function Record_Locked(ByVal Id As String) As Boolean
        Return ModPublic.Code_Locked(Id)
    End Function

    ' 操作前确认当前用户 (登录是否有效)
    Private Function ShowInputPasswordBox() As Boolean
        ' No password box is shown here; the result is exactly what IsUserLoggedIn returns.
        Return IsUserLoggedIn()
    End Function

    Private Sub ShowWrongPwdDlg()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    ''' <summary>
    ''' Prefixes Length zeros and keeps the rightmost Length characters. With Length 4, 7 becomes
    ''' 00007 and then 0007; 12345 becomes 000012345 and then 2345, so longer values lose their
    ''' leading digits.
    ''' </summary>
    Private Function PadCode(ByVal Value As Object, ByVal Length As Integer) As String
        Return Strings.Right(New String("0"c, Length) & CStr(Value & ""), Length)
    End Function

    ''' <summary>
    ''' Rows are deleted through DatabaseLink by TableName, FieldIdName and Id. The method returns
    ''' without deleting when IsEmptyValue accepts TableName.
    ''' </summary>
    Private Sub DeleteReferences(ByVal TableName As String, ByVal FieldIdName As String, ByVal FieldName As String, ByVal Id As String, ByVal ModuleNo As Integer)
        If IsEmptyValue(TableName) Then Exit Sub
        DatabaseLink.Delete(TableName, FieldIdName, Id)
    End Sub

    Private Sub ReadFromDb()
        GetDataFromDb()
    End Sub

    Private Sub QueryRecord()
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub EditRecord()
        Edit_Record()
    End Sub

    Private Sub ExportRecord()
        ' The text box and the grid are assigned before the window is shown, so the progress
        ' window already has both when it opens.
        With Frm_ProcessBar
            .OutObj = rtbInfo
            .vsgrid = dgvRecords
        End With
        ShowForm(Frm_ProcessBar)
    End Sub

    Private Sub LocateLastPage()
        ' Selects the last row only when the grid has rows. With an empty grid nothing is
        ' selected, and SyncCurrentRow then exits without changing anything.
        If dgvRecords.RowCount > 0 Then dgvRecords.Rows(dgvRecords.RowCount - 1).Selected = True
        ShowSelectedRecord()
    End Sub

    Private Sub ShowSelectedRecord()
        ' Moves the current cell onto the selected row and recalculates the navigation buttons
        ' from it.
        SyncCurrentRow()
    End Sub

    Private Sub RefreshGridState()
        ' Selects row 0 and syncs it; an empty grid is left unchanged.
        SelectFirstRow()
    End Sub

    Private Sub ReturnToMainForm()
        ' Brings the main window forward through its My.Forms default instance.
        My.Forms.Frm_Main.Activate()
    End Sub

    Private Sub DoCleanUpWork()
        CloseDbConnection()
    End Sub

    Private Sub Dock_btn_control_panel()
    End Sub

    Private Sub Setup_Form_Style(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    Private Sub DoMenuCmdA()
        ' Runs the same steps as the query button: table view, then a reload.
        QueryRecord()
    End Sub

    Private Sub DoMenuCmdB()
    End Sub

    Private Sub GprsCommProcessBar(ByVal Link As String)
        Open_Link(Link)
    End Sub
    ' The query fields under the names the analysis window sets when it opens this window with its
    ' selection (Frm_Meter_Record_Analysis).
    Public ReadOnly Property dtp_StartDate As DateTimePicker
        Get
            Return dtpStart
        End Get
    End Property

    Public ReadOnly Property dtp_EndDate As DateTimePicker
        Get
            Return dtpEnd
        End Get
    End Property

    Public ReadOnly Property chk_Date As CheckBox
        Get
            Return chxIS_READ_COMPLETED_CHK
        End Get
    End Property

    Public ReadOnly Property txt_describe As TextBox
        Get
            Return txtFilter3
        End Get
    End Property

    Public ReadOnly Property txt_belongto As TextBox
        Get
            Return txtFilter4
        End Get
    End Property

    ''' <summary>
    ''' Returns cboMeterType, the same control as cbxMeter_CMX and Cmb_Type, so a type set through
    ''' this name is the one the query fields use.
    ''' </summary>
    Public ReadOnly Property mt_changepoint_txt2 As ComboBox
        Get
            Return cboMeterType
        End Get
    End Property
#End Region

End Class
