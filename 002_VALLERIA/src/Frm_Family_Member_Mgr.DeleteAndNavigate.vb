' Deletes the family-member record selected in the master grid and switches the form between a
' grid view and a rich-text detail view. It also moves the grid selection to the first or previous
' row and keeps the First/Previous/Next/Last buttons in step with the selected index. The toolbar
' and context-menu handlers check login and permission before calling these methods. The update
' and delete paths switch to the grid view before they act. When the form closes, it saves module
' language data and can restore the user session's normal state.
Imports System.Data.OleDb
Imports System.Math
Imports System.Array
Partial Public Class Frm_Family_Member_Mgr
    Inherits System.Windows.Forms.Form

#Region "删除记录"



    ''' <summary>
    ''' 删除记录
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteRecord()
        ' Any exception from the steps below, including the delete itself, lands in the single
        ' Catch and is shown to the user. Execution does not continue after it.
        Try

            Dim mydatagrid = Me.DataGridViewMaster
            Dim 删除记录名 As String
            ' True means nothing is selected. The variable is reused later for the reference check
            ' and the confirmation answer.
            Dim YesOrNo As Boolean = mydatagrid.SelectedRows.Count < 1

            '如果表中一条记录都没有则提示且删除操作都不可用
            If YesOrNo = True Then
                MsgBox("请先选择要删除的记录!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "提醒")
                Exit Sub
            End If

            删除记录名 = mydatagrid.SelectedRows(0).Cells(0).Value
            Dim 删除记录名用于模糊匹配 As String

            Dim member As clsFamilyMember = g_existing_select_info.FamilyMember

            '检查是否被其他表引用
            YesOrNo = member.Have_Data_In_Relate_Table(删除记录名)
            If YesOrNo = True Then
                Exit Sub
            End If

            删除记录名用于模糊匹配 = member.Get_Member_Name(删除记录名)
            ' The five parts are concatenated into the prompt. For key K and name N it reads
            ' 确定删除“K”吗？N, then two blank lines and the warning.
            Dim info() As String = New String(4) {}
            info(0) = "确定删除" & ChrW(&H201C)
            info(1) = 删除记录名
            info(2) = ChrW(&H201D) & "吗？"
            info(3) = 删除记录名用于模糊匹配
            info(4) = vbCrLf & vbCrLf & "注意:此操作覆盖撤消!"

            ' YesOrNo now means the user answered No, so True cancels and False goes on to delete.
            YesOrNo = MsgBox(String.Concat(info), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "删除审核") = MsgBoxResult.No

            If True = YesOrNo Then
                Exit Sub

            Else
                ' The log entry is written before Delete runs, so an attempt is logged even if
                ' Delete then throws.
                g_UserSession.WriteLog("家庭成员管理", "删除", "删除记录", 删除记录名, 14)
                member.Delete(TableFamily, KeyFamily, 删除记录名)
                info = New String(4) {}
                info(0) = ChrW(&H201C)
                info(1) = 删除记录名
                info(2) = "（"
                info(3) = 删除记录名用于模糊匹配
                info(4) = "）已删除！"
                MsgBox(String.Concat(info), MsgBoxStyle.Exclamation, "提醒")
                ' The grid is reloaded from the database so the deleted row disappears from the
                ' view.
                GetDataFromDb()
            End If

        Catch ex As Exception
            MsgBox("删除数据时出错：" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "提醒")
        End Try
    End Sub
#End Region
#Region "断开数据库连接"


    ''' <summary>
    ''' 断开数据库连接
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DbDisconnect()
        ' Delegates to the shared database object held in g_existing_select_info.
        g_existing_select_info.Db.DbDisconnect()
    End Sub
    ''' <summary>
    ''' 打开修改窗体
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateForm()
        Try
            ' Despite its name, hasPopedom is True when the user is NOT logged in. The user is
            ' sent to the login dialog and the update is abandoned.
            Dim hasPopedom As Boolean = Not g_UserSession.IsLoggedIn()
            '没有登录
            If hasPopedom = True Then
                MsgBox("请先登录系统后再进行此操作！", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "提醒")
                g_UserSession.ShowLogin()
                Exit Sub
            End If
            ' Permission is looked up by the update button's name together with this form's name.
            ' The variable is reused with the same inverted meaning.
            hasPopedom = Not g_existing_select_info.User.User_Cmd_Operation_Allowed(Me.tsbUpDate.Name, Me.Name)
            '没有修改权限
            If hasPopedom = True Then
                MsgBox("对不起，你没有指令权限！", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "访问受控")
                Exit Sub
            End If
            ' The view switches back to the grid before the modify form opens.
            DataViewTable()
            Open_Modify_Form()
        Catch ex As Exception
            MsgBox("对不起,更新数据出错：" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "转到更新")
        End Try
    End Sub
#End Region
#Region "设置按钮和datagrid是否可用"
    ''' <summary>
    ''' 设置按钮和datagrid是否可用
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataViewTable()

        ' Grid mode hides the detail text. Printing applies only to the text view, so the print
        ' buttons are disabled here.
        DataGridViewMaster.Visible = True
        rtbDetail.Visible = False

        tsbPrint.Enabled = False
        tsbPrintPreview.Enabled = False
        tsbPageSetup.Enabled = False

        ' All four navigation buttons are enabled unconditionally. SetButtonEnable narrows them
        ' after the next row move.
        tsbFirst.Enabled = True
        tsbPrevious.Enabled = True
        tsbLast.Enabled = True
        tsbNext.Enabled = True

    End Sub
#End Region
#Region "设置文本是否可用"
    ''' <summary>
    ''' 设置文本是否可用
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataViewText()
        ' Text mode is the mirror of DataViewTable. The print buttons are enabled and navigation
        ' is disabled, because the grid is hidden.
        DataGridViewMaster.Visible = False
        rtbDetail.Visible = True

        tsbPrint.Enabled = True
        tsbPrintPreview.Enabled = True
        tsbPageSetup.Enabled = True

        tsbFirst.Enabled = False
        tsbPrevious.Enabled = False
        tsbLast.Enabled = False
        tsbNext.Enabled = False

        Try
            ' The detail text is built from the grid's contents. If this fails, the controls stay
            ' in text mode and only a message is shown.
            g_existing_select_info.TextDisplay.GetDailyDisplayTextContent(rtbDetail, DataGridViewMaster, -1, -1)
        Catch ex As Exception
            MsgBox("加载明细出错" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "被锁定")
        End Try

    End Sub

#End Region
#Region "设置按钮是否可用"
    ''' <summary>
    ''' 设置按钮是否可用
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetButtonEnable()
        ' The state depends on the selected index. With RowCount 5, index 0 disables
        ' First/Previous, index 4 disables Next/Last, and index 2 enables all four. Index 0 is
        ' tested first, so a one-row grid takes the first branch.
        Dim n As Integer
        Dim mydatagrid = Me.DataGridViewMaster
        If mydatagrid.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        n = mydatagrid.SelectedRows(0).Index

        If 0 = n Then
            tsbFirst.Enabled = False
            tsbPrevious.Enabled = False
            tsbNext.Enabled = True
            tsbLast.Enabled = True
        ElseIf n = mydatagrid.RowCount - 1 Then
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
    End Sub
#End Region
#Region "首行尾行"
    ''' <summary>
    ''' 首行尾行
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FirstLast()
        Dim n As Integer
        Dim mydatagrid = Me.DataGridViewMaster
        Dim YesOrNo As Boolean = mydatagrid.SelectedRows.Count < 1
        If YesOrNo = True Then
            Exit Sub
        End If
        n = mydatagrid.SelectedRows(0).Index '选择行数
        ' Setting CurrentCell to the row's first cell moves the grid's current cell to match the
        ' new selection. SetButtonEnable then recomputes the button states.
        mydatagrid.CurrentCell = mydatagrid.Rows(n).Cells(0)
        SetButtonEnable()
    End Sub
#End Region
#Region "选择首行"
    ''' <summary>
    ''' 选择首行
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FirstRow()
        Dim mydatagrid = Me.DataGridViewMaster
        ' The guard avoids indexing Rows(0) on an empty grid.
        If mydatagrid.RowCount > 0 Then
            mydatagrid.Rows.Item(0).Selected = True
            Me.FirstLast()
        End If
    End Sub
#End Region
#Region "返回日期"
    ''' <summary>
    ''' 返回日期
    ''' </summary>
    ''' <param name="birDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getAge(ByVal birDate As Object)
        ' The function has no return type, so it returns Object. It returns "" for a non-date
        ' input or when the calculation throws.
        getAge = ""
        Try
            If IsDate(birDate) = False Then
                Exit Function
            Else
                ' The age is computed between the birth date and today with the "y" interval. The
                ' result is whatever ageDatedif returns.
                getAge = g_existing_select_info.DateHelper.ageDatedif(CDate(birDate), Today, "y")
            End If
        Catch ex As Exception
            MsgBox("求年龄出错：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Function
#End Region
#Region "窗体关闭前"

    ''' <summary>
    ''' 窗体关闭前执行的程序
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>


    Private Sub FrmClose(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Delegates all close-time work to ClosingProcess.
        ClosingProcess()
    End Sub
    ''' <summary>
    ''' 窗体关闭时，自动更新语言地区
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '窗体关闭时，自动保存语言信息
        g_existing_select_info.ModuleLang.Insert(g_existing_select_info.ModuleLang.Get_module_name(Me.Name), "窗体关闭时，自动更新语言")
        ' The session is restored only when the shared RestoreOnClose flag is set.
        If True = g_existing_select_info.RestoreOnClose Then
            g_UserSession.RestoreNormalState()  '还原为正常状态
        End If
    End Sub
#End Region
#Region "更新DataGrid的状态"
    ''' <summary>
    ''' 更新DataGrid的状态
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsbUpdateDataViewTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Table.Click, ContextTableView.Click
        ' Handles both the toolbar item and the context-menu item for table view.
        DataViewTable()
    End Sub
    ''' <summary>
    ''' 打开修改窗体：此处目的是为解决系统字库设置为大字体时，窗体字体变形问题
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsUpdateText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Text.Click, ContextTextView.Click
        ' Handles both the toolbar item and the context-menu item for text view.
        DataViewText()
    End Sub
#End Region
#Region "打开添加窗体"
    ''' <summary>
    ''' 打开添加窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsbAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolAdd_Add.Click
        Open_Add_Form(Me, True)
    End Sub
    ''' <summary>
    ''' 打开修改窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsbUpDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolMidify.Click
        UpdateForm()
    End Sub
#End Region
#Region "删除按钮"

    ''' <summary>
    ''' Runs the same login and permission gate as UpdateForm, but permission is keyed on the delete
    ''' button's name.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolDelete.Click
        Dim hasPopedom As Boolean
        hasPopedom = Not g_UserSession.IsLoggedIn()
        '没有登录
        If hasPopedom = True Then
            MsgBox("请先登录系统后再进行此操作！", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "提醒")
            g_UserSession.ShowLogin()
            Exit Sub
        End If
        hasPopedom = Not g_existing_select_info.User.User_Cmd_Operation_Allowed(Me.tsbDelete.Name, Me.Name)
        '没有删除权限
        If hasPopedom = True Then
            MsgBox("对不起，你没有指令权限！", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "访问受控")
            Exit Sub
        End If
        ' Switches to the grid first so the selection that DeleteRecord reads belongs to the
        ' visible table.
        Me.DataViewTable()
        Me.DeleteRecord()
    End Sub
#End Region
#Region "更新datagrid表时，更新datagridview"

    ''' <summary>
    ''' Returns to grid mode before reloading so the refreshed data is shown in the table.
    ''' </summary>
    Private Sub tsbUpdateData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolRefresh.Click
        Me.DataViewTable()
        GetDataFromDb() '更新datagridview
    End Sub

#End Region
#Region "各键按钮测试"
#Region "测试更新DataGrid的状态"
    ''' <summary>
    ''' 测试更新DataGrid的状态
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
    End Sub
#End Region
#Region "测试更新Label的状态"
    ''' <summary>
    ''' 测试更新Label的状态
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewText()
    End Sub
#End Region
#Region "测试选择第一行"
    ''' <summary>
    ''' 测试选择第一行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolFirst.Click
        ' The first-row toolbar item routes here. FirstRow does nothing on an empty grid.
        FirstRow()
    End Sub
#End Region
#Region "测试选择上一行"
    ''' <summary>
    ''' 测试选择上一行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolPreview.Click
        ' Moves the selection up by one row. For example, index 3 selects row 2. Index 0 is left
        ' unchanged.
        Dim RowIndex As Integer
        Dim mydatagrid = Me.DataGridViewMaster
        Dim YesOrNo As Boolean = mydatagrid.SelectedRows.Count < 1
        If YesOrNo = True Then
            Exit Sub
        End If
        RowIndex = mydatagrid.SelectedRows(0).Index
        YesOrNo = RowIndex >= 1
        If YesOrNo = True Then
            mydatagrid.Rows(RowIndex - 1).Selected = True
            ' FirstLast realigns the current cell with the new selection and updates the
            ' navigation buttons.
            Me.FirstLast()
        End If
    End Sub
#End Region

#End Region

End Class
