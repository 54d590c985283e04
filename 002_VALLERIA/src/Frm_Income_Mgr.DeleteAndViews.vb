' Manages income records shown in the dgData grid, with an alternative rich-text view of the same
' data. Deleting runs through btnDelete_Click: it checks the edit state and the user's permission
' and switches to the table view. DeleteRecord then reads fixed columns of the selected row,
' checks the member, asks for confirmation and copies the row to M_Income_Del. It then deletes it
' from M_Income and reloads with GetDataFromDb. The toolbar buttons select a row, after which
' Move_To_Selected_Row makes it current and Set_Navigate_Buttons enables or disables
' First/Previous/Next/Last from its position. The read-only properties at the end give descriptive
' names to the designer controls, so btnFirst is btn_add_record and btnNext is
' btn_daily_budget_rec.
Partial Public Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

    Public Sub DeleteRecord()
        Try

            Dim dgv = dgvIncome
            Dim fee_id As String
            Dim member_code As String
            Dim member_name As String
            Dim jh_date As String
            Dim jh_sum As Object
            Dim msg As String
            Dim s As String
            Dim ic As clsIncomeInfo
            Dim arrText As String()
            Dim cancel As Boolean

            ' Only the first selected row is used; with no selection the method warns and stops
            ' before any cell is read.
            cancel = dgv.SelectedRows.Count < 1
            If cancel Then
                MsgBox("没有选定的记录", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If

            ' Fixed grid column positions (JYH_Income_View) are used: 0 is the record id, 3 the
            ' project, 1 the date, 5 the total amount and 10 the member name. Reordering the grid
            ' columns changes which values are deleted and shown.
            fee_id = CStr(dgv.SelectedRows(0).Cells(0).Value)
            member_name = CStr(dgv.SelectedRows(0).Cells(3).Value)
            jh_date = CStr(dgv.SelectedRows(0).Cells(1).Value)
            jh_sum = dgv.SelectedRows(0).Cells(5).Value
            ' The amount is formatted once here so the confirmation and the result message show
            ' the same text.
            jh_sum = modCommon.FormatDecimal(jh_sum, 4)
            member_code = CStr(dgv.SelectedRows(0).Cells(10).Value)

            ic = modPublic.gclsIncome

            ' The permission check takes the member id looked up from the code in column 10; when
            ' it fails, this method returns without showing any message of its own.
            cancel = Not ic.Operate_Allowed(modPublic.gclsMember.Get_Member_Id(member_code))
            If cancel Then Exit Sub

            ' ReDim gives five slots, 0 to 4, which String.Concat joins in order. For record 17
            ' this yields the question, a blank line, "记录编号 : 17", a line break, then "项目 : "
            ' followed by the name.
            ReDim arrText(4)
            arrText(0) = "确实要删除下面的记录吗?" & vbCrLf & vbCrLf & "记录编号 : "
            arrText(1) = fee_id
            arrText(2) = vbCrLf & "项目 : "
            arrText(3) = member_name
            arrText(4) = vbCrLf

            msg = String.Concat(arrText)
            msg &= "日期 : " & jh_date & vbCrLf & "金额 : " & jh_sum & vbCrLf
            msg = msg & "家庭成员 : " & member_code & vbCrLf
            msg &= vbCrLf & "删除后不能恢复!"

            ' A Yes/No box has only these two results, so anything other than No goes on to
            ' delete.
            cancel = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "确认删除") = MsgBoxResult.No

            If cancel Then Exit Sub

            ' The row is copied into M_Income_Del before it is removed. If this call throws, the
            ' Catch is reached and Delete never runs.
            modCommon.SaveDeletedRecord("M_Income", "M_Income_Del", "Income_Id", fee_id, 15)

            ic.Delete("M_Income", "Income_Id", fee_id)

            ' The result message reuses the same pieces as the confirmation, without the question
            ' at the front.
            ReDim arrText(4)
            arrText(0) = "记录编号 : "
            arrText(1) = fee_id
            arrText(2) = vbCrLf & "项目 : "
            arrText(3) = member_name
            arrText(4) = vbCrLf

            s = String.Concat(arrText)
            s &= "日期 : " & jh_date & vbCrLf & "金额 : " & jh_sum & vbCrLf
            s = s & "家庭成员 : " & member_code & vbCrLf & "记录已删除!"

            MsgBox(s, MsgBoxStyle.Exclamation, "系统信息")

            ' The grid is reloaded so the deleted row disappears from it.
            GetDataFromDb()

            ic = Nothing
            dgv = Nothing

        Catch ex As Exception
            ' Every failure in reading cells, checking, archiving, deleting or reloading ends here
            ' and shows the exception's message.
            MsgBox("修改或删除记录时出错。错误信息:" & ex.Message, MsgBoxStyle.Exclamation, "系统消息")
            Exit Sub
        End Try

    End Sub

    Private Sub DbDisconnect()

        ' Delegates to the shared database object held in modPublic.gclsDb.
        modPublic.gclsDb.DbDisconnect()

    End Sub

    Public Sub DataViewTable()

        ' Print controls are enabled only in the text view and navigation only in the table view;
        ' DataViewText sets each control to the opposite value.
        dgvIncome.Visible = True

        rtbIncome.Visible = False

        btnPrintPreview.Enabled = False

        btnPrint.Enabled = False

        btnPageSetup.Enabled = False

        btnFirst.Enabled = True

        btnPrevious.Enabled = True

        btnLast.Enabled = True

        btnNext.Enabled = True

    End Sub

    Public Sub DataViewText()

        dgvIncome.Visible = False

        rtbIncome.Visible = True

        btnPrintPreview.Enabled = True

        btnPrint.Enabled = True

        btnPageSetup.Enabled = True

        btnFirst.Enabled = False

        btnPrevious.Enabled = False

        btnLast.Enabled = False

        btnNext.Enabled = False

        Try

            ' The controls are already switched before this call, so on an error the text view
            ' stays visible alongside the message.
            modPublic.gclsDisplay.GetDailyDisplayTextContent(rtbIncome, dgvIncome, 1, -1)

        Catch ex As Exception
            MsgBox("切换数据显示方式为列表时出错。错误信息:" & ex.Message, MsgBoxStyle.Exclamation, "系统消息")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Example with RowCount 5: index 0 turns First/Previous off and Next/Last on, index 4 turns
    ''' Next/Last off, and index 2 turns all four on.
    ''' </summary>
    Private Sub Set_Navigate_Buttons()

        Dim dgv As DataGridView
        Dim current_row_index As Integer
        Dim no_selected_row As Boolean


        dgv = dgvIncome
        no_selected_row = dgv.SelectedRows.Count < 1
        If no_selected_row Then
            Exit Sub
        End If

        current_row_index = dgv.SelectedRows(0).Index
        If current_row_index = 0 Then
            btnFirst.Enabled = False
            btnPrevious.Enabled = False
            btnNext.Enabled = current_row_index < dgv.RowCount - 1
            ' With a single row, index 0 fails 0 < 0, so all four buttons are disabled.
            btnLast.Enabled = current_row_index < dgv.RowCount - 1
        ElseIf current_row_index = dgv.RowCount - 1 Then
            btnFirst.Enabled = True
            btnPrevious.Enabled = True
            btnNext.Enabled = False
            btnLast.Enabled = False
        Else
            btnFirst.Enabled = True
            btnPrevious.Enabled = True
            btnNext.Enabled = True
            btnLast.Enabled = True
        End If

        dgv = Nothing

    End Sub

    Private Sub Move_To_Selected_Row()

        Dim dgv As DataGridView
        Dim current_row_index As Integer
        Dim no_selected_row As Boolean


        dgv = dgvIncome
        no_selected_row = dgv.SelectedRows.Count < 1

        If no_selected_row Then
            Exit Sub
        End If

        current_row_index = dgv.SelectedRows(0).Index

        ' Setting CurrentCell to column 0 of the selected row makes it the grid's current row and
        ' scrolls it into view.
        dgv.CurrentCell = dgv.Rows(current_row_index).Cells(0)

        Set_Navigate_Buttons()

        dgv = Nothing


    End Sub

    Private Sub Move_First()

        Dim dgv As DataGridView
        Dim has_rows As Boolean

        dgv = dgvIncome
        ' On an empty grid nothing is selected and the button states stay as they were.
        has_rows = dgv.RowCount > 0
        If has_rows Then
            dgv.Rows(0).Selected = True
            Move_To_Selected_Row()
        End If
        dgv = Nothing

    End Sub

    Private Sub Frm_Income_Mgr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim return_to_main As Boolean
        ' The close is logged under the module name derived from the form name, whether or not the
        ' main form is shown again.
        modPublic.gclsLog.Insert(modPublic.gclsLog.Get_module_name(Me.Name), "收入-关闭")
        ' Audit trail 

        return_to_main = modPublic.gblnReturnToMain
        ' The shared flag gblnReturnToMain decides whether closing this form brings the main form
        ' back.
        If return_to_main Then
            modCommon.ShowMainForm()
        End If

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save_rec.Click, Button3.Click

        ' The view switches to the table first so the reloaded grid is visible.
        DataViewTable()
        GetDataFromDb()

    End Sub

    Private Sub Frm_Income_Mgr_Load_6(ByVal sender As System.Object, ByVal e As System.EventArgs)

        initForm()

    End Sub

    Private Sub btnCancelPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Cancel_Print()

    End Sub

    Private Sub btnTableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_fun_day.Click

        DataViewTable()

    End Sub

    Private Sub btnTextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_fun_month.Click

        DataViewText()

    End Sub

    Private Sub btnDateFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        modCommon.Filter_By_Date(Me, dtRecDateFrom, dtRecDateTo, "jh_date")

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_Add_Income_rec.Click, 在此之前增加一行.Click

        Open_Add_Form(Me)

    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_showQuery.Click, 在此之后增加一行.Click

        Modify_Table()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Dim cancel As Boolean

        ' The two guards run in this order: an edit in progress blocks the delete and resets the
        ' edit state, then the user's permission is checked.
        cancel = Not modCommon.Can_Modify_Record()
        If cancel Then
            MsgBox("正在使用时不能删除记录", MsgBoxStyle.Exclamation, "系统信息")
            modCommon.Reset_Edit_State()
            Exit Sub
        End If

        ' Permission is looked up by the button's name and the form's name, so renaming either
        ' changes which rule applies.
        cancel = Not modPublic.gclsUser.User_Cmd_Operation_Allowed(ToolStripButton1.Name, Me.Name)
        If cancel Then
            MsgBox("没有权限操作", MsgBoxStyle.Exclamation, "系统信息")
            Exit Sub
        End If

        ' DeleteRecord reads the selected grid row, so the table view is shown before it runs.
        DataViewTable()
        DeleteRecord()

    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 按收费日期排序.Click

        DataViewTable()
        GetDataFromDb()

    End Sub

    Private Sub mnuTableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DataViewTable()

    End Sub

    Private Sub mnuTextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DataViewText()

    End Sub

    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_record.Click

        ' btnFirst returns btn_add_record, so this handler is the First button.
        Move_First()

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show_Audit_rec.Click
        Dim dgv As DataGridView
        Dim current_row_selected As Integer
        Dim no_selected_row As Boolean

        dgv = dgvIncome
        no_selected_row = dgv.SelectedRows.Count < 1
        If no_selected_row Then
            Exit Sub
        End If

        current_row_selected = dgv.SelectedRows(0).Index

        ' At index 0 nothing moves; Set_Navigate_Buttons has already disabled Previous for that
        ' row.
        If current_row_selected >= 1 Then
            dgv.Rows(current_row_selected - 1).Selected = True
            Move_To_Selected_Row()
        End If

        dgv = Nothing

    End Sub

    Private ReadOnly Property dgvIncome() As DataGridView
        Get
            ' These aliases are used in method bodies, while the Handles clauses name the designer
            ' controls directly.
            Return dgData
        End Get
    End Property
    Private ReadOnly Property rtbIncome() As RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property
    Private ReadOnly Property btnFirst() As ToolStripButton
        Get
            Return btn_add_record
        End Get
    End Property
    Private ReadOnly Property btnPrevious() As ToolStripButton
        Get
            Return btn_show_Audit_rec
        End Get
    End Property
    Private ReadOnly Property btnNext() As ToolStripButton
        Get
            Return btn_daily_budget_rec
        End Get
    End Property
    Private ReadOnly Property btnLast() As ToolStripButton
        Get
            Return show_daily_rec
        End Get
    End Property
    Private ReadOnly Property btnPrintPreview() As ToolStripButton
        Get
            Return btn_print_view
        End Get
    End Property
    Private ReadOnly Property btnPrint() As ToolStripButton
        Get
            Return btn_printIncome_rec
        End Get
    End Property
    Private ReadOnly Property btnPageSetup() As ToolStripButton
        Get
            Return ToolStripButton3
        End Get
    End Property

    Private Sub Cancel_Print()
        ' Cancelling printing returns to the table view, which also disables the print buttons.
        DataViewTable()
    End Sub

End Class
