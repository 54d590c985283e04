' Shows fixed-asset records in a grid with query fields for the purchase period, name, remark,
' model and type, and keeps an edit group box hidden until a record is opened. initForm puts the
' query fields back to their defaults, hides the editor and reloads the grid. Init_ComboBox fills
' the drop-down lists from fixed pipe-separated lists and from distinct values in the asset table.
' Modify_Item runs a chain of checks before rebuilding the table view and opening the editor:
' connection, user permission, selected row, lock, existence, then operation rights. The Names
' region maps other names onto the designer controls and the shared objects, so code written
' against either name reaches the same instance.
Partial Public Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    '''初始化法方法
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub initForm() '页面初始化
        With Me
            ' The default purchase period runs from six months before today through today, with
            ' the date bounds included.
            .dtpStartDate.Value = DateAdd(DateInterval.Month, -6, Today) '选购期间
            .dtpEndDate.Value = Today
            .cbDateInclude.Checked = True
            .txtSpec.Text = ""
            .txtUserDepart.Text = ""
            .txtRemark.Text = ""
            .txtPurchaseTime.Text = ""  '选购时间
            ' txtAvailable is bound in Init_ComboBox to the list "正常|报废", so this text picks its
            ' first entry.
            .txtAvailable.Text = "正常"
            .txtLocation.Text = ""
            .txtAssetKind.Text = ""
            .txtSituation.Text = ""
            .txtAssetType.Text = ""
            .txtAssetName.Text = ""

            ' In browse state the editor is hidden and the grid shown, and Delete, Save and Cancel
            ' stay off until a record is being edited.
            .GroupBoxEdit.Visible = False
            .DataView.Visible = True

            .DataToolDelete.Enabled = False
            .DataToolSave.Enabled = False
            .DataToolCancel.Enabled = False
        End With

        ' The reload runs last, so the first query sees the defaults set above.
        GetDataFromDb()

    End Sub


    ''' <summary>
    ''' 创建combo的下拉图的值
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Init_ComboBox()


        Dim assCom() As Object '下拉内容
        Dim assUserDepartment() As Object '使用部门


        With txtAvailable '可用情况
            ' BeginUpdate and EndUpdate hold off redrawing while the DataSource is replaced.
            .BeginUpdate()
            assCom = Split("正常|报废", "|")
            .DataSource = assCom
            .EndUpdate()
        End With

        With txtUserDepart '使用部门
            .BeginUpdate()
            ' "All" contains no separator, so Split returns a one-element array and the department
            ' list offers only "All".
            assUserDepartment = Split("All", "|")
            .DataSource = assUserDepartment
            .EndUpdate()
        End With

        With txtAssetKind '固定资产种类
            .BeginUpdate()
            assCom = Split("All|台式机|笔记本|显示器|液晶显示器|键盘|鼠标|量具|电子称|设备|交换机|服务器 |路由器|储备元件|储备模块|路装设备|路检设备|设备野外工具|车辆|办公家具|办公用品|其它|计算机打印机|激光打印机|针式打印机|针式复写打印头|点阵墨盒|点阵色带|传真机|复印机|扫描仪|硬盘|内存|电源|声卡|显卡|光电头|主板|CPU|其它配件|软件|开箱|投影仪|MSP平台|切纸机|打票机|视频会议机|照相机|方级测距仪|签到设备|采集器|数码相机", "|")
            .DataSource = assCom
            .EndUpdate()
        End With

        With txtSituation '状态
            .BeginUpdate()
            assCom = Split("完好|房修|辅修", "|")
            .DataSource = assCom
            .EndUpdate()
        End With

        ' These two lists come from the distinct acquire-date and type-model values in the asset
        ' table. The table and column names are constants from gSOFT_VARIABLE, not user text.
        ModPublic.Fill_Control(txtPurchaseTime, "Select Distinct " & gSOFT_VARIABLE.gAssetDOB & " from " & gSOFT_VARIABLE.gAssetTableName, False, False, "", True)
        ModPublic.Fill_Control(txtSpec, "Select Distinct " & gSOFT_VARIABLE.gAssetSpec & " from " & gSOFT_VARIABLE.gAssetTableName, False, False, "", True)
    End Sub


    Private Sub Modify_Item()
        Dim Str_Tmp() As Object
        Dim Str_Info As String
        Try

            ' The connection is checked first. A lost link is reset and the method returns without
            ' touching the grid.
            If ModPublic.Db_Connected() = False Then '断开了连接，直接返回
                MsgBox("数据库连接已断开，请重新连接！", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                ModPublic.Reset_Connect()
                Exit Sub
            End If

            ' Permission is looked up by the Modify button's name together with this form's name.
            If ModGlobal.gClsPublic.User_Cmd_Operation_Allowed(DataToolMidify.Name, Me.Name) = False Then
                MsgBox("该用户无查询本模块权限：", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                Exit Sub
            End If

            Dim JPCode As String = ""

            Dim TmpDataView As DataGridView
            TmpDataView = DataView

            ' Only the first selected row is used, and its first cell supplies the record code
            ' checked below.
            If TmpDataView.SelectedRows.Count < 1 Then

                MsgBox("Please click one cell or row of one item at least to query relevant one or more items！" & "请选择至少一行内容以进行查询", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)

                Exit Sub '如果没有行被选中
            Else
                JPCode = CStr(TmpDataView.SelectedRows(0).Cells(0).Value)
            End If
            TmpDataView = Nothing

            ' A locked code stops here, before any database lookup.
            If ModPublic.Code_Locked(JPCode) Then
                MsgBox("所选记录当前不可操作。", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                Exit Sub
            End If

            Dim FixAssetsInfo As clsFixedAssetsInfo

            ' The ModGlobal qualifier reaches the module's shared instance, not this form's
            ' gFixedAssetsInfo property of the same name.
            FixAssetsInfo = ModGlobal.gFixedAssetsInfo
            If FixAssetsInfo.In_Db(gSOFT_VARIABLE.gAssetTableName, gSOFT_VARIABLE.gAssetCode, JPCode) = False Then
                MsgBox("空记录，请重新检查。", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                Exit Sub
            End If

            ' GetInfo returns the record's fields joined by "|". Elements 0 and 5 go to
            ' Operate_Allowed, so fewer than six fields raise an exception that the Catch below
            ' reports.
            Str_Info = FixAssetsInfo.GetInfo(gSOFT_VARIABLE.gAssetTableName, gSOFT_VARIABLE.gAssetCode, FieldsFixedAssets, JPCode)
            Str_Tmp = Split(Str_Info, "|")

            If FixAssetsInfo.Operate_Allowed(Str_Tmp(0), Str_Tmp(5)) = False Then
                Exit Sub
            End If
            ' Only the local reference is cleared; the shared object itself is unchanged.
            FixAssetsInfo = Nothing

            ' The table view is rebuilt before the edit form opens.
            DataViewTable()
            Open_Modify_Form()

        Catch ex As Exception
            ' Every failure in the chain ends up here, and the message names Open_Modify_Form even
            ' when an earlier step threw.
            MsgBox("Error occurs in Open_Modify_Form." & "显示编辑界面时错误" & ex.Message, MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
        End Try


    End Sub



#Region "Names"
    ' The grid, the text view and the navigation buttons (DataView, rtbDataView, DataTool*) under
    ' the names the pieces of this form use.
    Private ReadOnly Property DataGridView1 As DataGridView
        Get
            ' DataGridView1, DataGrid_Info, dgvResult and vsgResult all return the same DataView
            ' grid.
            Return DataView
        End Get
    End Property

    Private ReadOnly Property DataGrid_Info As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property RichTextBox_Brief As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property txt_Value_From As TextBox
        Get
            Return txtStartAmt
        End Get
    End Property

    Private ReadOnly Property txt_Value_To As TextBox
        Get
            Return txtEndAmt
        End Get
    End Property

    Private ReadOnly Property btnFirst As ToolStripButton
        Get
            Return DataToolFirst
        End Get
    End Property

    Private ReadOnly Property btnUp As ToolStripButton
        Get
            Return DataToolPreview
        End Get
    End Property

    Private ReadOnly Property btnDown As ToolStripButton
        Get
            Return DataToolNext
        End Get
    End Property

    Private ReadOnly Property btnLast As ToolStripButton
        Get
            Return DataToolLast
        End Get
    End Property

    ' The shared objects under the names of this form.
    Private ReadOnly Property gFixedAssetsInfo As clsFixedAssetsInfo
        Get
            ' Both gFixedAssetsInfo and m_FixedAssetsInfo return FixedAssetsInfo.
            Return FixedAssetsInfo
        End Get
    End Property

    Private ReadOnly Property m_FixedAssetsInfo As clsFixedAssetsInfo
        Get
            Return FixedAssetsInfo
        End Get
    End Property

    Private ReadOnly Property m_Mdb As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property g_clsConnection As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property g_clsDailyInfo As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property g_clsFunc As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ' Set to refresh the connection when the window closes.
    Private g_bRefreshOnClose As Boolean

    ' The table, key and columns of the fixed assets (GlobalDefinitions.TableFixedAssets ...).
    Private Class gSOFT_VARIABLE
        ''' <summary>
        ''' The table and key are compile-time constants taken from TableFixedAssets and
        ''' KeyFixedAssets.
        ''' </summary>
        Public Const gAssetTableName As String = TableFixedAssets
        Public Const gAssetCode As String = KeyFixedAssets
        Public Const gAssetDOB As String = "Fixed_Acquire_Date"
        Public Const gAssetSpec As String = "Fixed_Type_Model"
        ''' <summary>
        ''' Used as the caption of every message box on this form.
        ''' </summary>
        Public Const gPro_Name As String = "持家系统提示"
    End Class

    ' 登录、注册
    Private Function Check_System_Ready() As Boolean
        Return Is_System_Ready()
    End Function

    Private Sub Init_System_State()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private Function Product_Is_Registration() As Boolean
        Return Is_Registered()
    End Function

    ' 查询条件
    Private Function Get_Filter_Condition() As String
        Return Frm_Fixed_Selection()
    End Function

    Private Function BuildLikeCondition(ByVal FieldName As String, ByVal Value As Object) As String
        ' Single quotes are doubled so the value stays inside the SQL literal: field F with value
        ' a'b gives (F like '%a''b%'). % and _ in the value are not escaped and still act as
        ' wildcards.
        Return "(" & FieldName & " like '%" & Replace(CStr(Value), "'", "''") & "%')"
    End Function

    ' Keeps the query the grid shows; False: the rows already read stay as they are.
    Private Sub FillDataGridView(ByVal grid As DataGridView, ByVal sql As String, ByVal reload As Boolean)
        ' The query is stored in the grid's Tag. GetDataFromDb runs only when reload is True.
        grid.Tag = sql
        If reload Then GetDataFromDb()
    End Sub

    Private Sub Update_All_Assets()
        ' Updating all assets here amounts to selecting the grid's first row.
        SelectFirstRow()
    End Sub

    Private Function Get_Situation_Description() As Object
        ' The description is always an empty string.
        Return ""
    End Function

    Public Sub ModifyRecord()
        ' Public entry point that lets other code start the same checked edit path as the Modify
        ' button.
        Modify_Item()
    End Sub

    ' Removes the rows of a table that belong to the record; no table, nothing to remove.
    Private Sub Delete_Related(ByVal TableName As String, ByVal FieldIdName As String, ByVal FieldName As String, ByVal Id As String, ByVal ModuleNo As Integer)
        ' An empty table name ends the call. Otherwise rows whose FieldIdName equals Id are
        ' deleted.
        If IsEmptyValue(TableName) Then Exit Sub
        DatabaseLink.Delete(TableName, FieldIdName, Id)
    End Sub

    Private Sub RefreshAdoConnection()
        ' Refreshing here only disconnects the link, and the next database access must reconnect.
        DatabaseLink.DbDisconnect()
    End Sub

    ' The query fields, grid and buttons under the names the analysis window sets when it opens
    ' this window with its selection (Frm_FixedAssets_Analysis.btnLoad_Click).
    Public ReadOnly Property dtpQueryStart As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Public ReadOnly Property dtpQueryEnd As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Public ReadOnly Property txtSearchName As TextBox
        Get
            Return txtAssetName
        End Get
    End Property

    Public ReadOnly Property txtSearchRemark As TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Public ReadOnly Property txtSearchModel As TextBox
        Get
            Return txtXingHaoPart
        End Get
    End Property

    Public ReadOnly Property txtSearchRegNo As TextBox
        Get
            ' The registration-number search maps to txtSearchKey.
            Return txtSearchKey
        End Get
    End Property

    Public ReadOnly Property cboSearchBrand As ComboBox
        Get
            Return txtBrand_Part
        End Get
    End Property

    Public ReadOnly Property cboSearchAssetType As ComboBox
        Get
            Return txtAssetType
        End Get
    End Property

    Public ReadOnly Property dgvResult As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Public ReadOnly Property vsgResult As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Public ReadOnly Property btnDelete As ToolStripButton
        Get
            ' The analysis window reaches DataToolDelete through this property, which initForm
            ' leaves disabled.
            Return DataToolDelete
        End Get
    End Property

#End Region

End Class
