' Deletes the selected fixed-asset row after a permission check and a confirmation, switches the
' form between a grid view and a text view, and keeps the first/up/down/last buttons in step with
' the selected row. DeleteRecord reads the first selected grid row, looks up the stored record
' through m_FixedAssetsInfo, then deletes related rows before the asset itself and reloads the
' grid with GetDataFromDb. SelectFirstRow calls ReadSetUseRowIndex, which calls UpDown_Enabled, so
' button states follow the selection. The remaining handlers forward toolbar and menu clicks to
' view, add and modify routines.
Option Strict Off
Imports ADODB
Imports VALLERIA.clsPublicFunction

Partial Public Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only the first selected row is used, and the cell indexes 0, 1, 3, 4, 5, 8, 10, 11 and 15
    ''' depend on the grid's column order.
    ''' </summary>
    Public Sub DeleteRecord()
        Try
            With DataGrid_Info
                Dim Asset_List() As Object
                Dim Item_ID As Object, Item_Name As Object, Class_ID As Object, Class_Name As Object, Date_Buy As Object
                Dim Orgnazation_ID As Object, User_Name As Object, User_Code As Object, Brief As Object, Return1 As Object, ConfirmInfo As Object, TaskInfo As Object
                Dim bol_Flag As Boolean, Assets As clsFixedAssetsInfo

                ' SelectedRows.Item(0) would throw on an empty selection, so this check must come
                ' before any cell is read.
                bol_Flag = .SelectedRows.Count < 1
                If bol_Flag Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Exit Sub
                End If

                Item_ID = .SelectedRows.Item(0).Cells(0).Value
                Item_Name = .SelectedRows.Item(0).Cells(1).Value
                Class_ID = .SelectedRows.Item(0).Cells(3).Value
                Class_Name = .SelectedRows.Item(0).Cells(4).Value
                Date_Buy = .SelectedRows.Item(0).Cells(5).Value
                Orgnazation_ID = .SelectedRows.Item(0).Cells(8).Value
                User_Name = .SelectedRows.Item(0).Cells(10).Value
                User_Code = .SelectedRows.Item(0).Cells(11).Value
                ' User_Code and Brief pass through Round_Value with 4 before use, and they only go
                ' into the message texts.
                User_Code = Round_Value(User_Code, 4)
                Brief = .SelectedRows.Item(0).Cells(15).Value
                Brief = Round_Value(Brief, 4)

                Assets = m_FixedAssetsInfo
                ' GetInfo returns a pipe-delimited string, and only its first field goes on. For
                ' example, "A|B|C" leaves Return1 as "A". A null or empty result is passed on
                ' unchanged.
                Return1 = Assets.GetInfo(TableFixedAssets, KeyFixedAssets, FieldsFixedAssets, CStr(Item_ID))
                bol_Flag = Not Is_Null_Or_Empty(Return1)
                If bol_Flag Then
                    Asset_List = Split(CStr(Return1), "|")
                    Return1 = Asset_List(0)
                End If

                ' The stored value is checked against the member id derived from the row's
                ' organization cell. A refusal leaves this method without showing any message of
                ' its own.
                bol_Flag = Not Assets.Operate_Allowed(Return1, m_Mdb.Get_Member_Id(Orgnazation_ID))
                If bol_Flag Then Exit Sub

                ConfirmInfo = "" & Item_ID & "" & Item_Name & ""
                ConfirmInfo &= "" & Class_ID & "" & Class_Name & "" & Date_Buy & "" & Orgnazation_ID & ""
                ConfirmInfo &= "" & User_Name & "" & User_Code & "" & Brief & ""
                ConfirmInfo &= ""
                ConfirmInfo &= ""
                ' Only a No answer stops the deletion, and nothing has been removed at that point.
                bol_Flag = MsgBox(ConfirmInfo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No
                If bol_Flag Then Exit Sub

                ' Related rows are removed first and the asset row is removed second, both keyed
                ' by Item_ID. If the second call throws, control goes to Catch and the related
                ' deletions already made remain.
                Delete_Related("", "", "", CStr(Item_ID), 16)
                Assets.Delete(TableFixedAssets, KeyFixedAssets, CStr(Item_ID))

                TaskInfo = "" & Item_ID & "" & Item_Name & ""
                TaskInfo &= "" & Class_ID & "" & Class_Name & "" & Date_Buy & "" & Orgnazation_ID & ""
                TaskInfo &= "" & User_Name & "" & User_Code & "" & Brief & ""
                TaskInfo &= ""
                MsgBox(TaskInfo, MsgBoxStyle.Exclamation, "")

                ' Reloading the grid drops the deleted row from view.
                GetDataFromDb()
                Assets = Nothing
            End With
        Catch ex As Exception
            ' The Catch covers every step, including the lookup, the permission check and both
            ' deletions.
            MsgBox("删除固定资产失败，" & ex.Message, MsgBoxStyle.Exclamation, "删除操作")
        End Try
    End Sub

    Private Sub DisconnectDatabase()
        g_clsConnection.DbDisconnect()
    End Sub

    ''' <summary>
    ''' The navigation buttons are enabled here without calling UpDown_Enabled, so they do not
    ''' reflect the row position until the selection is next processed.
    ''' </summary>
    Public Sub DataViewTable()
        DataGrid_Info.Visible = True
        RichTextBox_Brief.Visible = False
        PrintButton1.Enabled = False
        EditButton1.Enabled = False
        btn_Save.Enabled = False
        btnFirst.Enabled = True
        btnUp.Enabled = True
        btnLast.Enabled = True
        btnDown.Enabled = True
    End Sub

    ''' <summary>
    ''' The navigation buttons are disabled because the grid is hidden in this view. The text box is
    ''' filled from the grid, and a load error is only reported in a message box.
    ''' </summary>
    Public Sub DataViewText()
        DataGrid_Info.Visible = False
        RichTextBox_Brief.Visible = True
        PrintButton1.Enabled = True
        EditButton1.Enabled = True
        btn_Save.Enabled = True
        btnFirst.Enabled = False
        btnUp.Enabled = False
        btnLast.Enabled = False
        btnDown.Enabled = False

        Try
            g_clsDailyInfo.GetDailyDisplayTextContent(RichTextBox_Brief, DataGrid_Info, 1, -1)
        Catch ex As Exception
            MsgBox("加载固定资产内容出错," & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' When no row is selected, the buttons keep whatever state they already had.
    ''' </summary>
    Private Sub UpDown_Enabled()
        Dim childIndex As Integer
        Dim bFlag As Boolean

        With DataGrid_Info
            bFlag = .SelectedRows.Count < 1
            If bFlag Then Exit Sub

            childIndex = .SelectedRows(0).Index
            ' Index 0 is tested first; Down and Last stay enabled only when a later row exists
            ' (in a single-row grid index 0 is also RowCount - 1).
            bFlag = childIndex = 0
            If bFlag Then
                btnFirst.Enabled = False
                btnUp.Enabled = False
                btnDown.Enabled = childIndex < .RowCount - 1
                btnLast.Enabled = childIndex < .RowCount - 1
            Else
                ' Only the last row of a grid with several rows disables Down and Last while
                ' keeping First and Up enabled.
                bFlag = childIndex = .RowCount - 1
                If bFlag Then
                    btnFirst.Enabled = True
                    btnUp.Enabled = True
                    btnDown.Enabled = False
                    btnLast.Enabled = False
                Else
                    btnFirst.Enabled = True
                    btnUp.Enabled = True
                    btnDown.Enabled = True
                    btnLast.Enabled = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The exit flag is true when nothing is selected. Otherwise the first cell of the selected row
    ''' becomes the current cell, so the current cell follows the selection before the buttons are
    ''' recalculated.
    ''' </summary>
    Private Sub ReadSetUseRowIndex()
        Dim ActiveRowIndex As Integer
        Dim bNotNull As Boolean

        With DataGrid_Info
            bNotNull = .SelectedRows.Count < 1
            If bNotNull Then Exit Sub

            ActiveRowIndex = .SelectedRows(0).Index
            .CurrentCell = .Rows(ActiveRowIndex).Cells(0)
            UpDown_Enabled()
        End With
    End Sub

    Private Sub SelectFirstRow()
        Dim bEnable As Boolean

        With DataGrid_Info
            ' Selecting row 0 in an empty grid would throw, so nothing happens when RowCount is 0.
            bEnable = .RowCount > 0
            If bEnable Then
                .Rows(0).Selected = True
                ReadSetUseRowIndex()
            End If
        End With
    End Sub

    Private Sub Frm_FixedAssets_Mgr_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dim bSuccess As Boolean

        ' The closing is logged every time, but the ADO connection is refreshed only when
        ' g_bRefreshOnClose is True.
        g_clsFunc.Insert(g_clsFunc.Get_module_name(Me.Name), "关闭固定资产管理窗体")
        bSuccess = g_bRefreshOnClose
        If Not bSuccess Then Exit Sub
        RefreshAdoConnection()
    End Sub

    Private Sub Frm_FixedAssets_Mgr_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The view is set to table mode before the data is loaded.
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub Frm_FixedAssets_Mgr_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        initForm()
    End Sub

    ''' <summary>
    ''' The clear and reset buttons share this handler.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click, CmdReset.Click
        ClearContentSelected()
    End Sub

    Private Sub btnTableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Table.Click, ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub btnTextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Text.Click, ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolAdd_Add.Click
        Open_Add_Form(Me)
    End Sub

    ''' <summary>
    ''' Double-clicking a cell in DataView opens the same modify path as the toolbar button.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolMidify.Click, DataView.CellDoubleClick
        ModifyRecord()
    End Sub
End Class
