' Deletes card records chosen in the grid and moves the grid selection between its rows, and
' switches the form between a grid view and a text panel. Toolbar and menu handlers mostly pass
' straight through to a few shared routines, and the navigation buttons all end in SetCurrentRow,
' which in turn calls SetMoveButtonsState. Those routines read whichever row is selected first in
' DataGridView1, so deleting and navigating depend on grid mode, which DataViewTable restores.
' After a delete, GetDataFromDb reloads the grid.
Partial Public Class Frm_Bank_Card_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a chain of checks, each of which can end the delete: a row must be selected, the
    ''' record's permission field must pass Operate_Allowed, no related table may hold the record,
    ''' and the user must answer Yes. Only then is the record logged, deleted and the grid reloaded.
    ''' Any exception along the way is shown in a message box.
    ''' </summary>
    Public Sub DeleteRecord()
        Try
            Dim dgv As DataGridView = Me.DataGridView1()
            Dim flag As Boolean
            Dim ObjBank_Card As clsBankCard
            Dim ID As String
            Dim message As String()
            Dim pw As Object
            Dim pwItems As Object()
            Dim cardNo As String

            If dgv.SelectedRows.Count < 1 Then
                MsgBox("Ã»ÓÐÑ¡ÔñµÈ´ýɾ³ýµÄÊý¾Ý¡£", MsgBoxStyle.Exclamation, "ÌáÊ¾")
                Exit Sub
            End If
            '»ñÈ¡Ñ¡ÖÐµÄID
            ID = dgv.SelectedRows(0).Cells(0).Value

            ObjBank_Card = ModCommon.objBankCard

            ' The returned value is either a single item or a "|"-joined list. For a list, only
            ' the seventh field (index 6) goes to the permission check. A list with fewer than
            ' seven fields throws, and the Catch below reports it.
            pw = ObjBank_Card.GetInfo(TableBank, KeyBank, FieldsBank, ID)
            flag = Not ActiveXDllCLS.Is_Single_Value(pw)
            If flag Then
                pwItems = Split(CStr(pw), "|")
                pw = pwItems(6)
            End If

            ' The value checked is either the single returned value or the field taken from the
            ' list above.
            flag = Not ObjBank_Card.Operate_Allowed(pw)
            If flag Then
                Exit Sub
            End If

            '¼ì²é±»É¾³ý¼ÇÂ¼ÊÇ·ñ±»ÆäËû±í¸ñ¹ØÁª
            flag = ObjBank_Card.Have_Data_In_Relate_Table(ID)
            If flag Then
                Exit Sub
            End If

            'µÃµ½Áã³ä¿¨ºÅ
            cardNo = ObjBank_Card.Get_Bank_Card_No(ID)

            ' Builds the confirmation text from five parts joined with no separator. For ID "12"
            ' and card "A7" it reads: prompt line, "12", label, "A7", closing text.
            ReDim message(4)
            message(0) = "ÄúÈ·¶¨ÒªÉ¾³ýÒÔÏÂÑ¡ÖÐ×éºÅµÄ¼ÇÂ¼Âð£¿" & vbCrLf
            message(1) = ID
            message(2) = ", Áã³ä¿¨ºÅ£º"
            message(3) = cardNo
            'Ìáʾ
            message(4) = "Ë«»÷×é¼þ²»ÄÜëÆðÆæÅ®ºþ¡£"
            ' Only a No answer stops the delete; Yes falls through to logging and deleting.
            flag = MsgBox(String.Concat(message), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Çëµã»÷Ñ¡Ôñ") = MsgBoxResult.No
            If flag Then
                Exit Sub
            End If

            ' The log entry is written before Delete runs, so it exists even if Delete then throws
            ' into the Catch.
            ActiveXDllCLS.Write_Operation_Log("零用卡管理", "删除", "删除零用卡记录", ID, 17)
            ObjBank_Card.Delete(TableBank, KeyBank, ID)

            ReDim message(4)
            message(0) = "已删除以下选中组号的记录：" & vbCrLf
            message(1) = ID
            message(2) = ", 零用卡号："
            message(3) = cardNo
            message(4) = "。"
            MsgBox(String.Concat(message), MsgBoxStyle.Exclamation, "提示")

            '¼ÓÔØÊý¾Ý
            GetDataFromDb()

            ObjBank_Card = Nothing
            dgv = Nothing

        Catch ex As Exception
            MsgBox("³ö´í£º" & ex.Message, MsgBoxStyle.Exclamation, "³ö´í")
        End Try
    End Sub


    Private Sub DisconnectDb()
        ModCommon.objActiveXDll.DbDisconnect()
    End Sub


    '±íÏÔʾģʽ
    Public Sub DataViewTable()
        Me.DataGridView1.Visible = True
        Me.pan_Show_Daily_Text.Visible = False

        Me.btn_DataViewTable.Enabled = False
        Me.btn_Print.Enabled = False
        Me.btn_SaveText.Enabled = False

        Me.btn_Top.Enabled = True
        Me.btn_Up.Enabled = True
        Me.btn_Bottom.Enabled = True
        Me.btn_down.Enabled = True

    End Sub
    'Îı¾Œ÷Ê2
    Public Sub DataViewText()
        Me.DataGridView1.Visible = False
        Me.pan_Show_Daily_Text.Visible = True

        Me.btn_DataViewTable.Enabled = True
        Me.btn_Print.Enabled = True
        Me.btn_SaveText.Enabled = True

        Me.btn_Top.Enabled = False
        Me.btn_Up.Enabled = False
        Me.btn_Bottom.Enabled = False
        Me.btn_down.Enabled = False

        Try
            ' Fills the text panel from the grid's contents, so the grid must already hold data
            ' before text mode is shown.
            ModCommon.objFunBase.GetDailyDisplayTextContent(Me.pan_Show_Daily_Text, Me.DataGridView1, -1, -1)


        Catch ex As Exception
            MsgBox("ÏÔʾĿÇ°ÀϿͻ§»ò´æ¿î´úÂòµÈ¼Í¼Ê±³öÏÖÒì³££º" & ex.Message, MsgBoxStyle.Exclamation, "³ö´í")
        End Try

    End Sub

    ''' <summary>
    ''' Enables navigation buttons from the selected row's position. With 5 rows, index 0 disables
    ''' Top/Up and enables Down/Bottom, and index 4 does the reverse. With a single row, index 0
    ''' disables all four because 0 &lt; 0 is false. With no selection nothing changes.
    ''' </summary>
    Private Sub SetMoveButtonsState()
        Dim dgv As DataGridView
        Dim selectedRowIndex As Integer
        Dim flag As Boolean

        dgv = Me.DataGridView1
        flag = dgv.SelectedRows.Count < 1
        If flag Then
            Exit Sub
        End If

        selectedRowIndex = dgv.SelectedRows(0).Index
        flag = selectedRowIndex = 0
        If flag Then
            Me.btn_Top.Enabled = False
            Me.btn_Up.Enabled = False
            Me.btn_down.Enabled = selectedRowIndex < (dgv.RowCount - 1)
            Me.btn_Bottom.Enabled = selectedRowIndex < (dgv.RowCount - 1)

        Else
            flag = selectedRowIndex = (dgv.RowCount - 1)
            If flag Then
                Me.btn_Top.Enabled = True
                Me.btn_Up.Enabled = True
                Me.btn_down.Enabled = False
                Me.btn_Bottom.Enabled = False

            Else
                Me.btn_Top.Enabled = True
                Me.btn_Up.Enabled = True
                Me.btn_down.Enabled = True
                Me.btn_Bottom.Enabled = True

            End If
        End If

        dgv = Nothing
    End Sub

    Private Sub SetCurrentRow()
        Dim flag As Boolean
        Dim selectedRowIndex As Integer
        Dim dgv As DataGridView
        '¿ÉÄܶà¸öÐÐÊÇÑ¡ÖÐ״̬
        dgv = Me.DataGridView1
        flag = dgv.SelectedRows.Count < 1
        If flag Then
            Exit Sub
        End If

        selectedRowIndex = dgv.SelectedRows(0).Index
        ' Moves the grid's current cell to column 0 of the selected row so the current row follows
        ' the selection, then updates the buttons for that position.
        dgv.CurrentCell = dgv.Rows(selectedRowIndex).Cells(0)
        SetMoveButtonsState()

        dgv = Nothing

    End Sub

    Private Sub MoveFirst()
        Dim dgv As DataGridView
        Dim flag As Boolean

        dgv = Me.DataGridView1

        ' An empty grid is left untouched.
        flag = dgv.RowCount > 0
        If flag Then
            dgv.Rows(0).Selected = True
            SetCurrentRow()
        End If

        dgv = Nothing

    End Sub

    ''' <summary>
    ''' Editing the selected record is reached both from the toolbar item and by double-clicking a
    ''' grid cell.
    ''' </summary>
    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolMidify.Click, DataView.CellDoubleClick
        ModifyRecord()

    End Sub

    Private Sub btn_DataViewTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Table.Click
        DataViewTable()


    End Sub

    Private Sub btn_DataViewText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Text.Click
        DataViewText()

    End Sub

    Private Sub btn_AddCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolAdd_Add.Click
        Me.Open_Add_Form(Me, True)

    End Sub

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExportData()

    End Sub

    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolDelete.Click
        Dim flag As Boolean

        ' If no data scope has been chosen yet, the scope picker is opened and this delete attempt
        ' ends; the user has to click delete again afterwards.
        flag = Not ActiveXDllCLS.Get_Is_Select_Data_Scope()

        If flag Then
            MsgBox("Äú»¹Ã»ÓÐÑ¡ÔñÊý¾ÝÉú³É·¶Î§£¬Çëµã»÷Ö÷·½°¸°´Å¥Ñ¡ÔñÊý¾ÝÉú³É·¶Î§¡£", MsgBoxStyle.Exclamation, "ÌáÊ¾")
            ActiveXDllCLS.Show_Select_Data_Scope()
            Exit Sub
        End If

        ' Permission is looked up by this button's name together with the form's name.
        flag = Not ModCommon.objUserPower.User_Cmd_Operation_Allowed(Me.btn_Delete.Name, Me.Name)
        If flag Then
            MsgBox("Äú²»¾ßÓÐɾ³ý¼ÇÂ¼µÄȨÏÞ£¬ÇëÁªÏµ¹ÜÀíÔ±ÉèÖøÃȨÏÞ¡£", MsgBoxStyle.Exclamation, "ÌáÊ¾")
            Exit Sub
        End If

        ' Switches back to grid mode first, because DeleteRecord works from the grid's selected
        ' row.
        DataViewTable()
        Me.DeleteRecord()
    End Sub

    Private Sub btn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolRefresh.Click
        ' Grid mode is restored before reloading, so the refreshed data shows in the grid.
        DataViewTable()
        GetDataFromDb()

    End Sub

    Private Sub mnu_DataViewTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()


    End Sub


    Private Sub mnu_DataViewText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()

    End Sub

    Private Sub Frm_Bank_Card_Mgr_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim flag As Boolean

        ' Records a close entry under this form's module name every time the form closes.
        ModCommon.objModuleLog.Insert(ModCommon.objModuleLog.Get_module_name(Me.Name), "关闭")

        ' The shared module-loading flag is cleared only when it is set.
        flag = ModCommon.Same_module_form_is_loading
        If flag Then
            ActiveXDllCLS.Reset_Same_Module_Loading()
        End If
    End Sub

    Private Sub btn_Top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolFirst.Click
        MoveFirst()

    End Sub

    Private Sub btn_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolPreview.Click
        Dim flag As Boolean
        Dim selectedRowIndex As Integer
        Dim dgv As DataGridView

        dgv = Me.DataGridView1
        flag = dgv.SelectedRows.Count < 1
        If flag Then Exit Sub

        selectedRowIndex = dgv.SelectedRows(0).Index
        ' At index 0 the handler returns before SetCurrentRow, so the button state stays as it
        ' was.
        flag = selectedRowIndex >= 1
        If flag Then
            dgv.Rows(selectedRowIndex - 1).Selected = True

        Else
            Exit Sub

        End If

        SetCurrentRow()

        dgv = Nothing

    End Sub

    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolNext.Click
        Dim flag As Boolean
        Dim selectedRowIndex As Integer
        Dim dgv As DataGridView

        dgv = Me.DataGridView1
        flag = dgv.SelectedRows.Count < 1
        If flag Then Exit Sub

        selectedRowIndex = dgv.SelectedRows(0).Index

        ' The last row has no next row, so the selection does not move.
        flag = selectedRowIndex < (dgv.RowCount - 1)
        If flag Then
            dgv.Rows(selectedRowIndex + 1).Selected = True
            SetCurrentRow()
        End If

        dgv = Nothing

    End Sub


    Private Sub btn_Bottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolLast.Click
        Dim dgv As DataGridView
        Dim flag As Boolean


        dgv = Me.DataGridView1
        ' An empty grid is left untouched; otherwise the last row, at RowCount - 1, is selected.
        flag = dgv.RowCount < 1
        If flag Then Exit Sub

        dgv.Rows(dgv.RowCount - 1).Selected = True
        SetCurrentRow()

        dgv = Nothing

    End Sub

    Private Sub btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Prints whatever DataViewText last placed in the text panel.
        ModPrint.Print_Panel_Text(Me.pan_Show_Daily_Text)
    End Sub


End Class
