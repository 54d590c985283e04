Partial Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub Modify_Record()
        Try
            ' Modify_Record is the only path into the edit form here, and its checks run in a
            ' fixed order: connection, then permission, then reload and open. A failed check shows
            ' a message and stops before the grid is touched.
            If Not Db_Module.Db_Connected() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ' The edit is dropped after reconnecting; the user has to start it again.
                Db_Module.Db_Reconnect()
                Exit Sub
            End If
            ' Permission is looked up by the button's control name and this form's name, so
            ' renaming either changes which permission applies.
            If Not User_Module.Current_User.User_Cmd_Operation_Allowed(btn_File_Edit.Name, Me.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            ' The grid is reloaded before the edit form opens.
            DataViewTable()
            Open_Modify_Form()
        Catch ex As Exception
            ' Any failure is shown to the user and not rethrown.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub Fill_Find_Combo()
        Dim items() As Object
        With FindField_Cmb
            ' Repainting is held off while the data source is swapped.
            .BeginUpdate()
            items = Split("", "")
            ' Binding the array as DataSource makes its elements the combo box items, replacing
            ' whatever list was bound before.
            .DataSource = items
            .EndUpdate()
        End With
    End Sub

    ' 修改：打开所选分类的编辑窗口
    Private Sub btn_File_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_File_Edit.Click, btn_Modify.Click, 修改汇总分类ToolStripMenuItem.Click, dgvList.CellDoubleClick
        ' One handler serves both buttons, the menu item and a grid cell double-click, so every
        ' route to editing passes the same connection and permission checks in Modify_Record.
        Modify_Record()
    End Sub

#Region "Names"
    ' The grid and the text view of this form (dgvList, RichTextBox1) under the names its pieces use.
    Private ReadOnly Property dgv_Data As DataGridView
        Get
            Return dgvList
        End Get
    End Property

    Private ReadOnly Property dgDailyMgr As DataGridView
        Get
            Return dgvList
        End Get
    End Property

    ''' <summary>
    ''' vsgrid and OutputObject are Public, so code outside this form can reach dgvList and
    ''' RichTextBox1 through them.
    ''' </summary>
    Public ReadOnly Property vsgrid As DataGridView
        Get
            Return dgvList
        End Get
    End Property

    Private ReadOnly Property WebBrowser_DailyData As RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property

    Public ReadOnly Property OutputObject As RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property

    Private ReadOnly Property HandleObj As RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property

    ' The shared objects under the names of this form.
    Private ReadOnly Property g_UserRight As clsUserInfo
        Get
            ' Each pair of names here returns the same shared object, so a change made through one
            ' name is seen through the other.
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property User_Right As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property g_GridSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property DataTable_clresScanner As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property FixedCategoryData_tb As clsFixedCategory
        Get
            Return FixedCategory
        End Get
    End Property

    Private ReadOnly Property CurrentDB As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property User_Cmd_Out As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property OperLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class Db_Module
        Public Shared Function Db_Connected() As Boolean
            ' Db_Connected reports whatever Db_Is_Ready returns; it does not try to connect.
            Return Db_Is_Ready()
        End Function

        Public Shared Sub Db_Reconnect()
            DatabaseLink.DbDisconnect()
        End Sub
    End Class

    Private Class User_Module
        Public Shared ReadOnly Property Current_User As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property
    End Class

    Private Class Module1
        ' 窗体的位置和大小
        Public Shared Sub Rst(ByVal frm As Form)
            ' Rst works on the form passed in, not on Me, and only hands it to
            ' ApplyFormEnableSetting.
            AppModules.AppFunctions.ApplyFormEnableSetting(frm)
        End Sub
    End Class

    Private Class rT_print
        ''' <summary>
        ''' The print helpers take Object and pass it unchanged to Tools.UiHelper.
        ''' </summary>
        Public Shared Sub PrintRTBTextore(ByVal ctrl As Object)
            Tools.UiHelper.PrintText(ctrl)
        End Sub

        Public Shared Sub PrintPreviewRTBText(ByVal ctrl As Object)
            Tools.UiHelper.PrintPreviewText(ctrl)
        End Sub

        Public Shared Sub PageSetupRTBText(ByVal ctrl As Object)
            Tools.UiHelper.PageSetupText(ctrl)
        End Sub
    End Class

    ' 登录、注册
    Private Function Check_Login_Status() As Boolean
        ' Check_Login_Status, User_Login_Valid and User_Authentication all return IsUserLoggedIn,
        ' so they always agree.
        Return IsUserLoggedIn()
    End Function

    Private Function User_Login_Valid() As Boolean
        Return IsUserLoggedIn()
    End Function

    Private ReadOnly Property User_Authentication As Boolean
        Get
            Return IsUserLoggedIn()
        End Get
    End Property

    Private Sub Show_Login_Form()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private Sub User_Relogin()
        Show_Login_Form()
    End Sub

    Private Function Facility_Chk() As Boolean
        ' Facility_Chk reports registration status from Is_Registered, and ShowFacilityInfo opens
        ' Show_Register.
        Return Is_Registered()
    End Function

    Private Sub ShowFacilityInfo()
        Show_Register()
    End Sub

    ' 查询语句、条件
    Private Function ADO_Get_SQLCMD_String_From_SQLStatements(ByVal SqlName As String) As String
        Return GetSqlText(SqlName)
    End Function

    Private Function Get_Ctl_Value(ByVal ctrl As Object) As String
        Return Get_Control_Value(ctrl)
    End Function

    Private Function Get_Like_Str(ByVal FieldName As String, ByVal Value As String) As String
        ' Single quotes in Value are doubled so it cannot end the SQL literal early: FieldName
        ' "Name" and Value "a'b" give Name like '%a''b%'. The characters % and _ in Value are left
        ' as they are, so they still act as wildcards. FieldName is inserted as given.
        Return FieldName & " like '%" & Replace(Value, "'", "''") & "%'"
    End Function

    ' 数据的显示
    Public Sub RefreshData()
        ' RefreshData and LoadData both rerun GetDataFromDb, so either one reloads the whole list.
        GetDataFromDb()
    End Sub

    ' 分类编辑窗口关闭后重读
    Public Sub LoadData()
        GetDataFromDb()
    End Sub

    ' 刷新后选中第一行
    Public Sub LocateRecord()
        SetSelection()
    End Sub

    Private Sub Set_Grid_Columns_Style()
        ' The grid is reached through the dgv_Data alias, which is dgvList.
        g_GridSetting.Set_Number_Right_Display(dgv_Data, 2, 3)
    End Sub

    Private Sub AutoSC()
        ' AutoSC and LocateRecord both end in SetSelection.
        SetSelection()
    End Sub

    Private Sub AddData()
        Open_Add_Form(Me, True)
    End Sub

    Private Sub Open_Add_Form_NonModal()
        ' This makes the same call as AddData, with Me and True.
        Open_Add_Form(Me, True)
    End Sub

    Private Sub F_Form_Close()
        ' Closing goes through NilLiquidCategory_Mgr_Close.
        NilLiquidCategory_Mgr_Close()
    End Sub

    Private Sub Release_mem()
        ' Rows are cleared on dgvList directly rather than through one of its aliases.
        dgvList.Rows.Clear()
    End Sub

    ' 文本框的编辑
    Private Sub ContextMenuTextBox_Undo(ByVal ctrl As Object)
        ' These calls are late-bound on Object. A control without Undo, Cut or Paste fails only at
        ' run time, with a missing-member exception.
        ctrl.Undo()
    End Sub

    Private Sub ContextMenuTextBox_Cut(ByVal ctrl As Object)
        ctrl.Cut()
    End Sub

    Private Sub ContextMenuTextBox_Paste(ByVal ctrl As Object)
        ctrl.Paste()
    End Sub

    Private Sub SaveData()
        ' The toolbar click handler runs with the form as sender, not the button, and with
        ' EventArgs.Empty.
        TSB_Out_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub ShowSM()
        ' Reading My.Forms.Frm_Welcome creates the default instance if none exists yet.
        ShowForm(My.Forms.Frm_Welcome)
    End Sub

    Private Sub ShowHyperLink(ByVal Link As String)
        ' The link is passed to Open_Link unchanged.
        Open_Link(Link)
    End Sub
#End Region
End Class
