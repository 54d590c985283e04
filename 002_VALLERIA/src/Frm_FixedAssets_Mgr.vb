Partial Public Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    '''初始化法方法
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub initForm() '页面初始化
        With Me
            ' DateAdd cuts the day to the end of a shorter month, so the window is six calendar
            ' months, not a fixed number of days.
            .DateS_Start.Value = DateAdd(DateInterval.Month, -6, Today) '选购期间
            .DateS_End.Value = Today
            .ChkSelect.Checked = True
            .txtSpec.Text = ""
            .txtUserDepart.Text = ""
            .txtRemark.Text = ""
            .txtPurchaseTime.Text = ""  '选购时间
            ' Must match an entry of the list filled in Init_ComboBox, which starts with this
            ' value.
            .txtAvailable.Text = "正常"
            .txtLocation.Text = ""
            .txtAssetKind.Text = ""
            .txtSituation.Text = ""
            .txtAssetType.Text = ""
            .txtAssetName.Text = ""

            .GroupBoxEdit.Visible = False
            .DataView.Visible = True

            .DataToolDelete.Enabled = False
            .DataToolSave.Enabled = False
            .DataToolCancel.Enabled = False
        End With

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
            ' BeginUpdate stops redrawing while the data source is replaced.
            .BeginUpdate()
            assCom = Split("正常|报废", "|")
            .DataSource = assCom
            .EndUpdate()
        End With

        With txtUserDepart '使用部门
            .BeginUpdate()
            ' A string with no separator splits into one item, so this list holds only "All".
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

        ' Each list is filled with the distinct values already stored in the asset table.
        ModPublic.Fill_Control(txtPurchaseTime, "Select Distinct " & gSOFT_VARIABLE.gAssetDOB & " from " & gSOFT_VARIABLE.gAssetTableName, False, False, "", True)
        ModPublic.Fill_Control(txtSpec, "Select Distinct " & gSOFT_VARIABLE.gAssetSpec & " from " & gSOFT_VARIABLE.gAssetTableName, False, False, "", True)
    End Sub


    Private Sub Modify_Item()
        Dim Str_Tmp() As Object
        Dim Str_Info As String
        Try

            ' The connection is checked before the rights, lock and record checks; on a lost
            ' connection it resets and stops without opening the editor.
            If ModPublic.Db_Connected() = False Then '断开了连接，直接返回
                MsgBox("数据库连接已断开，请重新连接！", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                ModPublic.Reset_Connect()
                Exit Sub
            End If

            If ModGlobal.gClsPublic.User_Cmd_Operation_Allowed(DataToolModify.Name, Me.Name) = False Then
                MsgBox("该用户无查询本模块权限：", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                Exit Sub
            End If

            Dim JPCode As String = ""

            Dim TmpDataView As DataGridView
            TmpDataView = DataView

            If TmpDataView.SelectedRows.Count < 1 Then

                MsgBox("Please click one cell or row of one item at least to query relevant one or more items！" & "请选择至少一行内容以进行查询", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)

                Exit Sub '如果没有行被选中
            Else
                ' The record code is taken from the first cell of the first selected row, so only
                ' one record is edited even when several rows are selected.
                JPCode = CStr(TmpDataView.SelectedRows(0).Cells(0).Value)
            End If
            TmpDataView = Nothing

            If ModPublic.Code_Locked(JPCode) Then
                MsgBox("所选记录当前不可操作。", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                Exit Sub
            End If

            Dim FixAssetsInfo As clsFixedAssetsInfo

            FixAssetsInfo = ModGlobal.gFixedAssetsInfo
            If FixAssetsInfo.In_Db(gSOFT_VARIABLE.gAssetTableName, gSOFT_VARIABLE.gAssetCode, JPCode) = False Then
                MsgBox("空记录，请重新检查。", MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
                Exit Sub
            End If

            Str_Info = FixAssetsInfo.GetInfo(gSOFT_VARIABLE.gAssetTableName, gSOFT_VARIABLE.gAssetCode, "", JPCode)
            Str_Tmp = Split(Str_Info, "|")

            ' Needs at least six pipe-separated fields from GetInfo; with fewer, the index raises
            ' an error that the Catch below reports, and the editor does not open.
            If FixAssetsInfo.Operate_Allowed(Str_Tmp(0), Str_Tmp(5)) = False Then
                ' A refusal here ends the method without showing a message of its own.
                Exit Sub
            End If
            FixAssetsInfo = Nothing

            DataViewTable()
            Open_Modify_Form()

        Catch ex As Exception
            MsgBox("Error occurs in Open_Modify_Form." & "显示编辑界面时错误" & ex.Message, MsgBoxStyle.Exclamation, gSOFT_VARIABLE.gPro_Name)
        End Try


    End Sub



End Class
