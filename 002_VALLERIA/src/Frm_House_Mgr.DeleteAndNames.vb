Partial Public Class Frm_House_Mgr
    Inherits Form

    ''' <summary>
    ''' Needs a selected grid row. It puts the house id and this form on the shared default instance
    ''' of Frm_House_Edit before showing it, so the edit window opens in modify mode for that id.
    ''' Modify_House calls it only after the rights check passes.
    ''' </summary>
    Public Sub Open_Modify_Form()
        Try
            Dim DataGridView1 As DataGridView
            DataGridView1 = Me.DataGridView1
            If DataGridView1.SelectedRows.Count < 1 Then
                MsgBox("请选择希望查询的行.", vbExclamation, "警告")
                Exit Sub
            End If
            ' Only the first selected row is used, and its first cell is taken as the house id.
            Frm_House_Edit.HouseId = DataGridView1.SelectedRows(0).Cells(0).Value
            Frm_House_Edit.MyParentForm = Me
            Open_Subform(Frm_House_Edit)
            DataGridView1 = Nothing
        Catch ex As Exception
            MsgBox("发生未预料的错误: " + ex.Message, vbExclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: system readiness, then the user's right for the add button on this
    ''' form. The edit form is configured only after both pass. Other forms pass themselves as
    ''' tmpParentForm with isOpenedFromMe False, so this form's view is left alone.
    ''' </summary>
    Public Sub Open_Add_Form(ByVal tmpParentForm As Form, Optional ByVal isOpenedFromMe As Boolean = True)
        'isOpenedFromMe 表明该窗体是从本窗体的菜单打开, 还是从别的窗体打开
        Try
            Dim tmpFrmAddHouse As Frm_House_Edit
            ' When the system is not ready, the message is shown and then the login form is
            ' opened, and nothing else happens.
            If Not Is_System_Ready() Then
                MsgBox("系统当前不可用.", vbExclamation, "警告")
                Show_System_Not_Ready()
                Exit Sub
            End If
            If Not TheUser.User_Cmd_Operation_Allowed(Me.csbAdd.Name, Me.Name) Then
                MsgBox("您没有执行此操作的权限.", vbExclamation, "警告")
                Exit Sub
            End If
            ' This is the form's default instance, not a new window. Setting the local to Nothing
            ' further down only drops this reference, and Open_Subform then shows the same
            ' instance with HouseId and the flags already set.
            tmpFrmAddHouse = Frm_House_Edit
            ' The add path passes an empty HouseId, while Open_Modify_Form passes the id from the
            ' grid.
            tmpFrmAddHouse.HouseId = ""
            tmpFrmAddHouse.MyParentForm = tmpParentForm
            ' The grid view is switched on only when the add form is opened from this form's own
            ' menu.
            If (isOpenedFromMe) Then
                DataViewTable()
                tmpFrmAddHouse.isOpenedFromMainMgr = True
            Else
                tmpFrmAddHouse.isOpenedFromMainMgr = False
            End If
            tmpFrmAddHouse = Nothing
            Open_Subform(Frm_House_Edit)
        Catch ex As Exception
            MsgBox("发生未预料的错误: " + ex.Message, vbExclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' Flow: take the id from the selected row, look up its stored address value, check the
    ''' operation right and related data, ask for confirmation, log, delete, then reload the grid.
    ''' Any exception along the way ends in the one catch message.
    ''' </summary>
    Public Sub DeleteRecord()
        Try
            Dim DataGridView1 As DataGridView
            DataGridView1 = Me.DataGridView1
            Dim IP_Address As Object, arrSplit() As Object, houseType As String, tmpHouseId As String
            Dim objHouse As clsHouseInfo
            If DataGridView1.SelectedRows.Count < 1 Then
                MsgBox("请选择希望删除的行.", vbExclamation, "警告")
                Exit Sub
            End If
            ' The grid's first column must hold the house key, because its value is used as the id
            ' for the lookup, the delete and the log.
            tmpHouseId = DataGridView1.SelectedRows(0).Cells(0).Value
            objHouse = TheHouse
            ' A stored value that is not a plain IP address is treated as a comma-separated list,
            ' and its sixth field is used. A list with fewer than six fields makes the index
            ' throw, which ends in the catch message below.
            IP_Address = objHouse.GetInfo(TableHouse, KeyHouse, KeyHouse, tmpHouseId)
            ' Example: a stored value "a,b,c,d,e,f" contains commas, so it is split and "f" (index
            ' 5) is passed to Operate_Allowed.
            If Not Is_IP_Address(IP_Address) Then
                arrSplit = Split(IP_Address, ",")
                IP_Address = arrSplit(5)
            End If
            ' Both guard checks leave without a message of their own here. The confirmation prompt
            ' comes only after they pass.
            If (Not objHouse.Operate_Allowed(IP_Address)) Then
                Exit Sub
            End If
            If (objHouse.Have_Data_In_Relate_Table(tmpHouseId)) Then
                Exit Sub
            End If
            houseType = objHouse.Get_House_Name(tmpHouseId)
            ' Choosing No leaves without writing a log entry or deleting anything.
            If MsgBox("确定要删除编号为 " & tmpHouseId & " 的单元 [" & houseType & "] 吗?", vbYesNo + vbExclamation, "警告") = vbNo Then
                Exit Sub
            End If
            ' The log entry is written before the delete runs. If Delete throws, the entry stays
            ' and only the catch message is shown.
            Write_Operate_Log(TableHouse, "删除", KeyHouse, tmpHouseId, 23)
            ' Deletes the row whose KeyHouse field equals the id from the grid's first cell.
            objHouse.Delete(TableHouse, KeyHouse, tmpHouseId)
            MsgBox("编号为 " & tmpHouseId & " 的单元 [" & houseType & "] 已删除.", vbExclamation, "提示")
            ' The data is reloaded so the grid no longer lists the deleted unit.
            GetDataFromDb()
            objHouse = Nothing
            DataGridView1 = Nothing
        Catch ex As Exception
            MsgBox("遇到未预料到的错误, 请检查输入信息是否正确. " + ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' Called from Save_Setting_Config when the form is closing, so the shared link is dropped
    ''' whenever this window closes.
    ''' </summary>
    Private Sub DisconnectDb()
        TheDatabase.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Grid mode shows the grid and hides the text box. It disables the two view-switch items and
    ''' the output button (csbClose is DataToolOutData) and enables the four navigation buttons, the
    ''' reverse of DataViewText.
    ''' </summary>
    Public Sub DataViewTable()
        Me.DataGridView1.Visible = True
        Me.TextBox1.Visible = False
        Me.csbQuery.Enabled = False
        Me.csbQueryView.Enabled = False
        Me.csbClose.Enabled = False
        Me.csbFirst.Enabled = True
        Me.csbPrevious.Enabled = True
        Me.csbLast.Enabled = True
        Me.csbNext.Enabled = True
    End Sub

    ''' <summary>
    ''' Text mode shows the rich text box and enables the view switches and output button. The text
    ''' box is then filled from the grid's current contents, so it reflects whatever GetDataFromDb
    ''' last loaded.
    ''' </summary>
    Public Sub DataViewText()
        Me.DataGridView1.Visible = False
        Me.TextBox1.Visible = True
        Me.csbQuery.Enabled = True
        Me.csbQueryView.Enabled = True
        Me.csbClose.Enabled = True
        ' Row navigation applies only to the grid, so it is disabled while the text report is
        ' shown.
        Me.csbFirst.Enabled = False
        Me.csbPrevious.Enabled = False
        Me.csbLast.Enabled = False
        Me.csbNext.Enabled = False
        Try
            ' The two -1 arguments are passed unchanged to the report builder along with both
            ' controls.
            TheTextReport.GetDailyDisplayTextContent(Me.TextBox1, Me.DataGridView1, -1, -1)
        Catch ex As Exception
            MsgBox("发生未预料的错误: " + ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the four navigation buttons from the selected row's position. Example with 5 rows:
    ''' index 4 disables Next and Last, and index 2 enables all four.
    ''' </summary>
    Private Sub RefreshNavigateButtons()
        Dim tmpDataGrid As DataGridView
        Dim tmpRowId As Integer
        tmpDataGrid = Me.DataGridView1
        ' With no selection, the buttons keep whatever state they had before.
        If (tmpDataGrid.SelectedRows.Count < 1) Then
            Exit Sub
        End If
        tmpRowId = tmpDataGrid.SelectedRows(0).Index
        ' The first-row test runs first, so a grid with one row (index 0) takes this branch and
        ' enables Next and Last only when further rows exist.
        If (tmpRowId = 0) Then
            Me.csbFirst.Enabled = False
            Me.csbPrevious.Enabled = False
            Me.csbNext.Enabled = (tmpDataGrid.RowCount > 1)
            Me.csbLast.Enabled = (tmpDataGrid.RowCount > 1)
        ElseIf (tmpRowId = tmpDataGrid.RowCount - 1) Then
            Me.csbFirst.Enabled = True
            Me.csbPrevious.Enabled = True
            Me.csbNext.Enabled = False
            Me.csbLast.Enabled = False
        Else
            Me.csbFirst.Enabled = True
            Me.csbPrevious.Enabled = True
            Me.csbNext.Enabled = True
            Me.csbLast.Enabled = True
        End If
        tmpDataGrid = Nothing
    End Sub

    ''' <summary>
    ''' Makes the selected row current and then updates the navigation buttons. The previous, next
    ''' and last handlers use it through Cancle_Fun after changing the selection.
    ''' </summary>
    Private Sub GoToSelectedRow()
        Dim selectedRowIndex As Integer
        Dim tmpDataGridView As DataGridView
        tmpDataGridView = Me.DataGridView1
        If (tmpDataGridView.SelectedRows.Count < 1) Then Exit Sub
        selectedRowIndex = tmpDataGridView.SelectedRows(0).Index
        ' Setting CurrentCell to the selected row's first cell scrolls that row into view.
        tmpDataGridView.CurrentCell = tmpDataGridView.Rows(selectedRowIndex).Cells(0)
        RefreshNavigateButtons()
        tmpDataGridView = Nothing
    End Sub

    ''' <summary>
    ''' Selects row 0 and scrolls to it. An empty grid is left as it is, with the buttons unchanged.
    ''' </summary>
    Private Sub GoOrigin()
        Dim tmpDataGridView As DataGridView
        tmpDataGridView = Me.DataGridView1
        If (tmpDataGridView.RowCount > 0) Then
            tmpDataGridView.Rows(0).Selected = True
            GoToSelectedRow()
        End If
        tmpDataGridView = Nothing
    End Sub

    ''' <summary>
    ''' A click on the grid syncs the current cell and the button states with whatever row the click
    ''' selected.
    ''' </summary>
    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        ShowRowContent()
    End Sub

    ''' <summary>
    ''' Logs the close under this form's module name. The debug write runs only when includeModDebug
    ''' is True.
    ''' </summary>
    Private Sub Frm_House_Mgr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TheLog.Insert(TheLog.Get_module_name(Me.Name), "Frm_House_Mgr_FormClosing")
        If (includeModDebug) Then
            Write_Debug_Info()
        End If
    End Sub

    ''' <summary>
    ''' Both the table-view menu item and its context-menu twin switch to grid mode.
    ''' </summary>
    Private Sub csbQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Table.Click, ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub csbQueryView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Text.Click, ContextTextView.Click
        DataViewText()
    End Sub

    ''' <summary>
    ''' Passes this form as the parent, and isOpenedFromMe defaults to True, so the grid view is
    ''' switched on first.
    ''' </summary>
    Private Sub csbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolAdd_Add.Click
        Open_Add_Form(Me)
    End Sub

    Private Sub csbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseForm()
    End Sub


    ' 修改：打开所选房屋的编辑窗口
    Private Sub DataToolMidify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolMidify.Click, DataGridView1.CellDoubleClick
        ' Clicking the modify button and double-clicking a grid cell lead to the same connection
        ' and rights checks in Modify_House.
        Modify_House()
    End Sub

#Region "Names"
    ' The grid, the text view and the buttons of this window (DataGridView1, rtbDataView,
    ' DataTool*) and the shared objects under the names its pieces use.
    Private ReadOnly Property dgv_List As DataGridView
        Get
            ' dgv_List and vsg_record both return the same grid control, DataGridView1.
            Return DataGridView1
        End Get
    End Property

    Private ReadOnly Property vsg_record As DataGridView
        Get
            Return DataGridView1
        End Get
    End Property

    Private ReadOnly Property TextBox1 As RichTextBox
        Get
            ' TextBox1, txt_info and Dap1 all return the one rich text box, rtbDataView, so text
            ' shown by DataViewText is what the copy, cut, paste and output handlers work on.
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property txt_info As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property Dap1 As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property csbAdd As ToolStripButton
        Get
            ' The rights checks use this property's Name, which is the name of DataToolAdd_Add
            ' itself.
            Return DataToolAdd_Add
        End Get
    End Property

    Private ReadOnly Property csbQuery As ToolStripMenuItem
        Get
            Return DataToolViewWay_Table
        End Get
    End Property

    Private ReadOnly Property csbQueryView As ToolStripMenuItem
        Get
            Return DataToolViewWay_Text
        End Get
    End Property

    Private ReadOnly Property csbClose As ToolStripButton
        Get
            ' csbClose is the output button, disabled in grid mode and enabled in text mode.
            Return DataToolOutData
        End Get
    End Property

    Private ReadOnly Property csbFirst As ToolStripButton
        Get
            Return DataToolFirst
        End Get
    End Property

    Private ReadOnly Property csbPrevious As ToolStripButton
        Get
            Return DataToolPreview
        End Get
    End Property

    Private ReadOnly Property csbNext As ToolStripButton
        Get
            Return DataToolNext
        End Get
    End Property

    Private ReadOnly Property csbLast As ToolStripButton
        Get
            Return DataToolLast
        End Get
    End Property

    Private ReadOnly Property DataToolAdd_Modify As ToolStripButton
        Get
            Return DataToolMidify
        End Get
    End Property

    Private ReadOnly Property DataToolAdd_Delete As ToolStripButton
        Get
            Return DataToolDelete
        End Get
    End Property

    Private ReadOnly Property TheHouse As clsHouseInfo
        Get
            ' TheHouse, TheUser, TheLog, TheTextReport, DgvSetting and TheDatabase return the
            ' shared objects, so every form using them sees the same state. TheTextReport and
            ' DgvSetting are the same object.
            Return HouseInfo
        End Get
    End Property

    Private ReadOnly Property TheUser As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property TheLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property TheTextReport As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property DgvSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property TheDatabase As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' Holds the recordset while GetDataFromDb copies it into the grid. It is set to Nothing once
    ''' closed, which tells the catch block whether cleanup is still needed.
    ''' </summary>
    Private CurData As Object
    ''' <summary>
    ''' Defaults to False, so Write_Debug_Info is skipped on close unless it is set to True.
    ''' </summary>
    Private includeModDebug As Boolean

    ''' <summary>
    ''' DB_easy_access_connected reports Db_Is_Ready. DB_Reconnect closes the shared link through
    ''' DbDisconnect.
    ''' </summary>
    Private Class DbCtrl
        Public Shared Function DB_easy_access_connected() As Boolean
            Return Db_Is_Ready()
        End Function

        Public Shared Sub DB_Reconnect()
            DatabaseLink.DbDisconnect()
        End Sub
    End Class

    Private Class Sys_Module
        Public Shared Function Check_Register() As Boolean
            Return Is_Registered()
        End Function

        Public Shared Sub Show_Register()
            Public_Main.Show_Register()
        End Sub

        Public Shared Sub Set_Form_Style(ByVal frm As Object)
            Public_Main.Set_Form_Style(frm)
        End Sub

        Public Shared Sub Open_Url(ByVal Link As String)
            Open_Link(Link)
        End Sub
    End Class

    Private Class Sys_Public
        Public Shared ReadOnly Property User_Right As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property

        Public Shared ReadOnly Property Sys_Log As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Calls are late-bound on Object, so any control with Cut, Paste or SelectedText works. A
    ''' control without them throws MissingMemberException at run time.
    ''' </summary>
    Private Class Edit_Module
        Public Shared Sub Cut_Data(ByVal ctrl As Object)
            ctrl.Cut()
        End Sub

        Public Shared Sub Paste_Data(ByVal ctrl As Object)
            ctrl.Paste()
        End Sub

        Public Shared Sub Delete_Data(ByVal ctrl As Object)
            ctrl.SelectedText = ""
        End Sub

        Public Shared Sub Show_Form(ByVal frm As Object)
            Public_Main.ShowForm(frm)
        End Sub
    End Class

    Private Function GetResString(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    ''' <summary>
    ''' Form_Clear ends by calling GetDataFromDb, so initialising the form also reloads the grid.
    ''' </summary>
    Private Sub Init_Form()
        Form_Clear()
    End Sub

    ''' <summary>
    ''' Refresh_Info and RefreshStatus both go to the first row. Cancle_Fun and ShowRowContent both
    ''' re-sync the selected row.
    ''' </summary>
    Private Sub Refresh_Info()
        GoOrigin()
    End Sub

    Private Sub RefreshStatus()
        GoOrigin()
    End Sub

    Private Sub Cancle_Fun()
        GoToSelectedRow()
    End Sub

    Private Sub ShowRowContent()
        GoToSelectedRow()
    End Sub

    Private Sub Open_Subform(ByVal frm As Object)
        ShowForm(frm)
    End Sub

    ''' <summary>
    ''' The login form is shown when Open_Add_Form finds the system not ready.
    ''' </summary>
    Private Sub Show_System_Not_Ready()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private Sub Exit_Funtion()
        Me.Close()
    End Sub

    Private Sub CloseForm()
        Me.Close()
    End Sub

    Private Sub Save_Setting_Config()
        DisconnectDb()
    End Sub

    Private Sub Write_Debug_Info()
    End Sub

    Private Sub Wardsheet_Input_Media()
    End Sub

    Private Sub Wardsheet_Output_Media()
    End Sub

    ' A single value, not a comma-separated list.
    Private Function Is_IP_Address(ByVal Value As Object) As Boolean
        ' Appending "" turns Nothing into an empty string, so a missing value counts as an
        ' address. Example: "1,2" gives InStr 2, so the result is False.
        Return InStr(CStr(Value & ""), ",") = 0
    End Function

    Private Sub Write_Operate_Log(ByVal TableName As String, ByVal Operation As String, ByVal FieldIdName As String, ByVal Id As String, ByVal ModuleNo As Integer)
        ' The entry text is the operation and the id joined by a space. For example, "删除" with id
        ' H01 gives "删除 H01", recorded under this form's module name.
        SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), Operation & " " & Id)
    End Sub

    ' Keeps the query the grid shows; False: the rows already read stay as they are.
    Private Sub BindGridSql(ByVal grid As DataGridView, ByVal sql As String, ByVal reload As Boolean)
        ' The SQL is kept in the grid's Tag. GetDataFromDb passes reload False, because True would
        ' call GetDataFromDb again from inside itself.
        grid.Tag = sql
        If reload Then GetDataFromDb()
    End Sub
#End Region

End Class
