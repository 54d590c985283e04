' Manages a grid of fixed-asset categories, covering deletion, row-by-row navigation, a switch
' between a grid view and a text view, and printing of the text view. To delete, Cmd_Del_Click
' checks the login and the command right, switches to the grid with DataViewTable, and then calls
' DeleteRecord, which deletes one row and reloads the grid through GetDataFromDb. The move buttons
' select a new row and then call grSelectedRowsProcess_afterUpdate, which moves the current cell
' to that row and has ctl_binding_permit enable or disable the four move buttons by the row's
' position. DataViewTable and DataViewText set the same controls to opposite states: the grid view
' enables the move buttons and disables printing, and the text view does the reverse.
Partial Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the category in the first selected grid row after a confirmation, shows a completion
    ''' message and reloads the grid; it stops early with nothing deleted if no row is selected,
    ''' related data exists or the user answers No.
    ''' </summary>
    Public Sub DeleteRecord()
        Try
            '保险起见，使用grid的“选定行”的“删除按钮”
            '其它的控件进行删除时，要保证删除的表记录与grid的列“第一列”字段一致。

            Dim dg As DataGridView = dgDailyMgr

            '保存主键的值
            Dim PrimaryKey As String

            Dim preValueCondition As String
            Dim s_warning() As String
            Dim tb As clsFixedCategory

            If dg.SelectedRows.Count < 1 Then
                MsgBox("没有选中任何记录，请至少选中一行记录！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If

Step_1:
            ' The key is the value in cell 0 of SelectedRows(0), so one call deletes only one
            ' category even when several rows are selected.
            PrimaryKey = dg.SelectedRows(0).Cells(0).Value  '选中的行，'第一个cells[0]的值，作为主键的值;
            tb = FixedCategoryData_tb

            '有关联数据时不删除
            If tb.Have_Data_In_Relate_Table(PrimaryKey) Then
                Exit Sub
            End If
Step_2:
            '获取主键对应的分类名称
            preValueCondition = tb.Get_Category_Name(PrimaryKey)
Step_3:

            ' ReDim(4) gives five slots, 0 to 4, which String.Concat joins into one message with
            ' the key and the name in slots 1 and 3.
            ReDim s_warning(4)
            s_warning(0) = "请确认是否删除" & vbCrLf & "固定资产分类名称是  "
            s_warning(1) = PrimaryKey
            s_warning(2) = vbCrLf & "分类下的名称是  "
            s_warning(3) = preValueCondition
            s_warning(4) = vbCrLf & vbCrLf & "请注意，将删除 关联的所有明细内容！" & _
                            vbCrLf & "删除后将不可恢复，是否确认删除？"

Step_4:
            Dim No_Select = MsgBox(String.Concat(s_warning), _
                                  MsgBoxStyle.Critical + MsgBoxStyle.YesNo, _
                                  "警告：关联数据将被删除。是否继续")

Step_5:
            '检查用户的选择
            If No_Select = vbNo Then
                Exit Sub
            End If

Step_6:
            ' The delete matches the key column against the first-cell value, so the grid's first
            ' column must hold the category key.
            tb.Delete(TableFixedCategory, KeyFixedCategory, PrimaryKey)
Step_7:
            ReDim s_warning(4)
            s_warning(0) = "固定资产分类名称是  "
            s_warning(1) = PrimaryKey
            s_warning(2) = vbCrLf & "分类下的名称是  "
            s_warning(3) = preValueCondition
            s_warning(4) = vbCrLf & vbCrLf & "已删除。"
            MsgBox(String.Concat(s_warning), MsgBoxStyle.Exclamation, "删除完成")

Step_8:
            '删除后刷新
            Me.GetDataFromDb()

            tb = Nothing
            dg = Nothing

            Exit Sub
        Catch ex As Exception
            MsgBox("批量删除行时发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "明细删除")
        End Try
    End Sub

    Private Sub NilLiquidCategory_Mgr_Close()

        CurrentDB.DbDisconnect()

    End Sub

    ''' <summary>
    ''' The exit is always logged first; Release_mem runs only when User_Authentication is True.
    ''' </summary>
    Private Sub NilLiquidCategory_Mgr_Close_2(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim auth_name As Boolean

Step_1:
        User_Cmd_Out.Insert(User_Cmd_Out.Get_module_name(Me.Name), "退出")

Step_2:
        auth_name = User_Authentication

Step_3:
        If auth_name = False Then
            Exit Sub
        End If

        Call Release_mem()

    End Sub

    '模态窗体打开新建窗体
    Private Sub Cmd_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_File_New.Click, 新增工序分类ToolStripMenuItem.Click
        Open_Add_Form(Me, True)
    End Sub

    '非模态窗体打开新建窗体
    Private Sub Cmd_New_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Open_Add_Form_NonModal()
    End Sub

    ''' <summary>
    ''' Both delete buttons share this path: login check, then right check, then grid view, then
    ''' delete.
    ''' </summary>
    Private Sub Cmd_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_File_Delete.Click, btn_Del.Click
        Dim auth_name As Boolean

Step_1:
        '身份认证
        auth_name = User_Login_Valid()

        If auth_name = False Then
            MsgBox("用户身份验证失败，请重新登录！", MsgBoxStyle.Exclamation, "身份认证")
            ' After a failed login the user is sent to log in again and the delete is not retried;
            ' they must click again.
            User_Relogin()
            Exit Sub
        End If

Step_2:
        ' The right is looked up by btn_File_Delete's name even when btn_Del raised the event, so
        ' one permission covers both buttons.
        auth_name = User_Right.User_Cmd_Operation_Allowed(btn_File_Delete.Name, Me.Name)

        If auth_name = False Then
            MsgBox("当前用户没有此操作的权限！", MsgBoxStyle.Exclamation, "权限")
            Exit Sub
        End If

Step_3:
        ' The grid view is forced first because DeleteRecord reads its key from the grid's
        ' selection.
        Call DataViewTable()

        Call DeleteRecord()
    End Sub

    Private Sub Cmd_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_Refresh.Click, CmdQuery.Click
        ' The grid view is shown before the reload, so a refresh from the text view returns to the
        ' grid.
        Call DataViewTable()

        GetDataFromDb()
    End Sub

    Private Sub cmdDataViewGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call DataViewTable()
    End Sub

    Private Sub cmdDataViewText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call DataViewText()
    End Sub

    Public Sub DataViewTable()
Step_1:
        dgDailyMgr.Visible = True

Step_2:
        WebBrowser_DailyData.Visible = False
Step_3:
        btn_File_Print.Enabled = False
        cmdPrintPreview.Enabled = False
        cmdPageSetup.Enabled = False
Step_4:
        cmdFirstRow.Enabled = True
        cmdUpper.Enabled = True
        cmdLower.Enabled = True
        cmdLastRow.Enabled = True

End Sub

    Public Sub DataViewText()

Step_1:
        dgDailyMgr.Visible = False

Step_2:
        WebBrowser_DailyData.Visible = True

Step_3:
        btn_File_Print.Enabled = True
        cmdPrintPreview.Enabled = True
        cmdPageSetup.Enabled = True

Step_4:
        cmdFirstRow.Enabled = False
        cmdUpper.Enabled = False
        cmdLower.Enabled = False
        cmdLastRow.Enabled = False

Step_11:
        Try
            ' If building the text content fails, the error is shown and the text view stays
            ' visible with print enabled.
            Call DataTable_clresScanner.GetDailyDisplayTextContent(WebBrowser_DailyData, dgDailyMgr, -1, -1)

        Catch ex As Exception
            MsgBox("Hint查询时出错：" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

Step_11_out:
    End Sub

    '**********************************************************************
    '当数据源发生变化时，令控件状态发生变化函数
    '**********************************************************************
    Private Sub ctl_binding_permit()

        ' Sets the move buttons from the selected row's index; with no selection it leaves them as
        ' they are.
        Dim gr As DataGridView

        Dim CurrentSelected As Integer

Step_1:
        gr = dgDailyMgr

Step_2:
        If gr.SelectedRows.Count < 1 Then
            Exit Sub
        End If

Step_3:
        CurrentSelected = gr.SelectedRows(0).Index '确定点击的是grid中的第几行

Step_4:
        ' With 5 rows, index 0 disables First and Up, index 4 disables Last and Down, and index 2
        ' enables all four; with one row, index 0 takes the first branch, so Last and Down stay
        ' enabled.
        If CurrentSelected = 0 Then
            cmdFirstRow.Enabled = False
            cmdUpper.Enabled = False
            cmdLastRow.Enabled = True
            cmdLower.Enabled = True
        ElseIf CurrentSelected = gr.RowCount - 1 Then
            cmdFirstRow.Enabled = True
            cmdUpper.Enabled = True
            cmdLastRow.Enabled = False
            cmdLower.Enabled = False
        Else
            cmdFirstRow.Enabled = True
            cmdUpper.Enabled = True
            cmdLastRow.Enabled = True
            cmdLower.Enabled = True
        End If

Step_5:
        gr = Nothing
    End Sub

    ''' <summary>
    ''' Used by the First button: selects row 0 and updates the current cell and the buttons; an
    ''' empty grid is left unchanged.
    ''' </summary>
    Private Sub SetSelection()
        Dim gr As DataGridView

        gr = dgDailyMgr
Step_4:
        If gr.RowCount > 0 Then
            gr.Rows(0).Selected = True

            grSelectedRowsProcess_afterUpdate()
        End If

Step_7:
        gr = Nothing
    End Sub


    Private Sub grSelectedRowsProcess_afterUpdate()
        Dim gr As DataGridView

        Dim CurrentSelected As Integer

        gr = dgDailyMgr
Step_1:
        If gr.SelectedRows.Count < 1 Then
            Exit Sub
        End If

        CurrentSelected = gr.SelectedRows(0).Index
        ' Moving CurrentCell keeps the grid's focus cell on the newly selected row, so the focus
        ' cell and the button states follow the selection.
        gr.CurrentCell = gr.Rows(CurrentSelected).Cells(0)

        ctl_binding_permit()

Step_5:
        gr = Nothing
    End Sub

    Private Sub cmdUpper_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpper.Click
        Dim gr As DataGridView

        Dim CurrentSelected As Integer

        gr = dgDailyMgr

Step_1:
        If gr.SelectedRows.Count < 1 Then
            Exit Sub
        End If

Step_2:
        CurrentSelected = gr.SelectedRows(0).Index '第0行

        ' Row 0 has no row above it, so Up does nothing there.
        If CurrentSelected >= 1 Then
Step_3:
            gr.Rows(CurrentSelected - 1).Selected = True

            grSelectedRowsProcess_afterUpdate()
        End If

Step_5:
        gr = Nothing
    End Sub

    Private Sub cmdlower_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLower.Click
        Dim gr As DataGridView

        Dim CurrentSelected As Integer

Step_1:
        gr = dgDailyMgr

Step_2:
        If gr.SelectedRows.Count < 1 Then
            Exit Sub
        End If

Step_3_1:
        CurrentSelected = gr.SelectedRows(0).Index '确定点击的是grid中的第几行

Step_4:
        ' With 5 rows the last index is 4, so Down moves only from indexes 0 to 3.
        If CurrentSelected < gr.RowCount - 1 Then
Step_5:
            gr.Rows(CurrentSelected + 1).Selected = True

Step_6:
            grSelectedRowsProcess_afterUpdate()
        End If

Step_8:
        gr = Nothing
    End Sub

    Private Sub cmdFirstRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstRow.Click
        Call SetSelection()
    End Sub

    Private Sub cmdLastRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLastRow.Click
        Dim gr As DataGridView

        gr = dgDailyMgr

Step_2:
        ' An empty grid has no last row to select.
        If gr.RowCount < 1 Then
            Exit Sub
        End If

Step_4:
        gr.Rows(gr.RowCount - 1).Selected = True

Step_5:
        grSelectedRowsProcess_afterUpdate()

Step_8:
        gr = Nothing
    End Sub

    Private Sub cmd_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_File_Print.Click
        ' The print commands act on the text view, which is why only DataViewText enables them.
        rT_print.PrintRTBTextore(Me.WebBrowser_DailyData)
    End Sub

    Private Sub cmd_printPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        rT_print.PrintPreviewRTBText(Me.WebBrowser_DailyData)
    End Sub

    Private Sub cmd_pageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetup.Click
        rT_print.PageSetupRTBText(Me.WebBrowser_DailyData)
    End Sub

End Class
