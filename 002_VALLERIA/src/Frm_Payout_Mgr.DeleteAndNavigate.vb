' Deletes the selected payout record, moves through the payout grid, and switches the window
' between the grid and a rich-text view. DeleteRecord reads the selected row, checks permission,
' and asks for confirmation. It then copies the record aside, deletes it, reloads the grid, and
' refreshes the statistics and the suspension window. The four navigation handlers select a row
' and then all go through SelectCurrentRow, which moves the current cell and recomputes which
' navigation buttons are enabled. The button names used in the code are read-only aliases for
' toolbar items, and the event handlers are wired to the toolbar names.
Partial Public Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 删除
    ''' </summary>
    Public Sub DeleteRecord()
        ' Every step below shares this one catch, from reading the cells to refreshing the
        ' suspension window. A failure after the delete therefore still shows the delete-error
        ' text, while the steps already done stay done.
        Try
            Dim rowData As System.Windows.Forms.DataGridView = dgvPayout
            ' With nothing selected, the method warns and returns before touching the database.
            ' Only the first selected row is used, even when several rows are selected.
            If (rowData.SelectedRows.Count < 1) Then
                MsgBox(JHCPSYP.Str.ClientDataViewDeleteWarning, MsgBoxStyle.Exclamation, JHCPSYP.Str.ErrorInfo)
                Return
            End If
            ' The columns are read by position (0 id, 3 project, 4 subject, 5 total amount,
            ' 10 member name; JYH_Payout_View), so
            ' reordering the grid columns changes what is deleted and shown. They are copied
            ' before the delete because GetDataFromDb reloads the grid and the success message
            ' still needs them.
            Dim rec_id As String = rowData.SelectedRows(0).Cells(0).Value
            ' Cell values become String by implicit conversion, so a DBNull cell throws here and
            ' ends in the catch message before anything is deleted.
            Dim pno As String = rowData.SelectedRows(0).Cells(3).Value
            Dim itemName As String = rowData.SelectedRows(0).Cells(4).Value
            Dim amount As Object = rowData.SelectedRows(0).Cells(5).Value
            ' The amount is rounded and formatted to 4 digits once, and that same formatted value
            ' appears in both the confirmation and the success message.
            amount = ModFunctions.FormatAmount(amount, 4)
            Dim per_id As String = rowData.SelectedRows(0).Cells(10).Value
            Dim payoutObj As clsPayoutInfo = ModGlobal.objPayoutInfo
            ' The member name from column 10 is turned into a member id for the permission check.
            ' When the check refuses, the method returns without showing a message of its own.
            If Not payoutObj.Operate_Allowed(ModGlobal.objMembersInfo.Get_Member_Id(per_id)) Then
                Return
            End If

            ' The confirmation text places the four row values between the fixed parts in
            ' JHCPSYP.Str. For record 12, it reads the question, a blank line, the id label with
            ' 12, then the project line, subject, amount, member and a closing warning line.
            Dim msgParts As String() = New String(4) {}
            msgParts(0) = JHCPSYP.Str.ConfirmDelete
            msgParts(1) = rec_id
            msgParts(2) = JHCPSYP.Str.ConfirmDeletePart2
            msgParts(3) = pno
            msgParts(4) = JHCPSYP.Str.ConfirmDeletePart3
            Dim result1 As String = String.Concat(msgParts)
            result1 &= JHCPSYP.Str.ConfirmDeletePart4 & itemName & JHCPSYP.Str.ConfirmDeletePart5 & amount & JHCPSYP.Str.ConfirmDeletePart6
            result1 = result1 & JHCPSYP.Str.ConfirmDeletePart7 & per_id & JHCPSYP.Str.ConfirmDeletePart8
            result1 &= JHCPSYP.Str.ConfirmDeletePart9

            ' Only an explicit No cancels. A YesNo box offers no other way out, so every other
            ' answer goes on to the delete.
            If (MsgBox(result1, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, JHCPSYP.Str.Notice) = MsgBoxResult.No) Then
                Return
            End If

            ' The copy runs before the delete because it reads the row that the delete removes.
            ' PYDQ.RELATED_TABLE and DXYGQ.TABLENAME are both M_Payout, so the copy and the delete
            ' address the same table, keyed by Payout_Id, with 15 passed as the field count.
            ModFunctions.DeleteRelatedData(PYDQ.RELATED_TABLE, PYDQ.RELATED_FIELD, PYDQ.RELATED_KEY, rec_id, 15)
            payoutObj.Delete(DXYGQ.TABLENAME, PYDQ.ID, rec_id)

            ' The success text reuses the array and the values captured before the delete. Its
            ' first part is the record-id label, and its last part already ends with the deleted
            ' notice, so no closing part is added.
            msgParts = New String(4) {}
            msgParts(0) = JHCPSYP.Str.LogDeleteRecordSuccess
            msgParts(1) = rec_id
            msgParts(2) = JHCPSYP.Str.DeleteSuccessPart2
            msgParts(3) = pno
            msgParts(4) = JHCPSYP.Str.DeleteSuccessPart3
            Dim resultInfoStr As String = String.Concat(msgParts)
            resultInfoStr &= JHCPSYP.Str.DeleteSuccessPart4 & itemName & JHCPSYP.Str.DeleteSuccessPart5 & amount & JHCPSYP.Str.DeleteSuccessPart6
            resultInfoStr = resultInfoStr & JHCPSYP.Str.DeleteSuccessPart7 & per_id & JHCPSYP.Str.DeleteSuccessPart8
            MsgBox(resultInfoStr, MsgBoxStyle.Exclamation, JHCPSYP.Str.Information)
            ' The grid reloads only after the user closes the success box, so the deleted row
            ' stays visible until then. The statistics refresh follows the reload.
            GetDataFromDb()
            payoutObj = Nothing
            ModPublic.UpdateStatistics()

            ' My.Forms returns the default instance of the suspension window, creating it if
            ' needed. Its rolling display is refreshed only while the window is shown.
            Dim suspensionWindow As Frm_Main_SuspensionWindow = My.Forms.Frm_Main_SuspensionWindow
            If suspensionWindow.Visible Then
                suspensionWindow.LunLiudisplayInfo()
            End If
            suspensionWindow = Nothing
            rowData = Nothing

        Catch ex As Exception
            MsgBox(JHCPSYP.Str.DeleteDataException & ex.Message, MsgBoxStyle.Exclamation, JHCPSYP.Str.ErrorInfo)
        End Try

    End Sub

    ''' <summary>
    ''' Closes the shared connection held by ModGlobal.objDb; nothing in this file calls it.
    ''' </summary>
    Private Sub DisconnectDb()
        ModGlobal.objDb.DbDisconnect()
    End Sub

    ''' <summary>
    ''' 数据显示 表格形式
    ''' </summary>
    Public Sub DataViewTable()
        ' Switching to the grid enables all four navigation buttons whatever row is selected.
        ' Position-based enabling returns only after the next move through SelectCurrentRow.
        Me.dgvPayout.Visible = True
        Me.rtbPayout.Visible = False
        Me.btnMonthText.Enabled = False
        Me.btnYearText.Enabled = False
        Me.btnBeforeYearText.Enabled = False
        Me.btnFirst.Enabled = True
        Me.btnPrevious.Enabled = True
        Me.btnLast.Enabled = True
        Me.btnNext.Enabled = True
    End Sub

    ''' <summary>
    ''' 数据显示 文本形式
    ''' </summary>
    Public Sub DataViewText()
        ' The text view hides the grid and disables row navigation, since a move would change a
        ' selection that cannot be seen. It enables the month, year and earlier-year text buttons
        ' instead.
        Me.dgvPayout.Visible = False
        Me.rtbPayout.Visible = True
        Me.btnMonthText.Enabled = True
        Me.btnYearText.Enabled = True
        Me.btnBeforeYearText.Enabled = True
        Me.btnFirst.Enabled = False
        Me.btnPrevious.Enabled = False
        Me.btnLast.Enabled = False
        Me.btnNext.Enabled = False
        Try
            ' The rich-text box is filled from the grid's data, with 1 and -1 passed as they
            ' stand. A failure only shows a message, and the view stays switched.
            ModGlobal.objDisplayText.GetDailyDisplayTextContent(Me.rtbPayout, Me.dgvPayout, 1, -1)
        Catch ex As Exception
            MsgBox(JHCPSYP.Str.DisplayDataException & ex.Message, MsgBoxStyle.Exclamation, JHCPSYP.Str.ErrorInfo)
        End Try
    End Sub

    ''' <summary>
    ''' Enabling follows the selected row's index. At index 0, First and Previous are off, and Next
    ''' and Last are on only if more rows follow, so a one-row grid disables all four. At the last
    ''' index, such as 4 of 5 rows, only First and Previous stay on. Any middle row enables all
    ''' four.
    ''' </summary>
    Private Sub UpdateNavigationButtons()
        Dim dataView As DataGridView = dgvPayout

        If dataView.SelectedRows.Count < 1 Then
            Return
        End If

        Dim index As Integer = dataView.SelectedRows(0).Index

        If index = 0 Then
            Me.btnFirst.Enabled = False
            Me.btnPrevious.Enabled = False
            Me.btnNext.Enabled = index < dataView.RowCount - 1
            Me.btnLast.Enabled = index < dataView.RowCount - 1
        ElseIf index = dataView.RowCount - 1 Then
            Me.btnFirst.Enabled = True
            Me.btnPrevious.Enabled = True
            Me.btnNext.Enabled = False
            Me.btnLast.Enabled = False
        Else
            Me.btnFirst.Enabled = True
            Me.btnPrevious.Enabled = True
            Me.btnNext.Enabled = True
            Me.btnLast.Enabled = True
        End If

        dataView = Nothing
    End Sub

    Private Sub SelectCurrentRow()
        Dim dataView As DataGridView = dgvPayout
        If dataView.SelectedRows.Count < 1 Then
            Return
        End If

        Dim index As Integer = dataView.SelectedRows(0).Index

        ' Putting the current cell in column 0 of the selected row keeps the grid's current
        ' position and scrolling in step with the selection just made.
        dataView.CurrentCell = dataView.Rows(index).Cells(0)

        ' Every navigation move ends here, so the button states are recomputed after each one.
        UpdateNavigationButtons()

        dataView = Nothing
    End Sub

    Private Sub MoveFirst()
        Dim dataView As DataGridView = dgvPayout
        ' An empty grid is left as is, and the button states are not touched.
        If dataView.RowCount > 0 Then
            dataView.Rows(0).Selected = True
            SelectCurrentRow()
        End If
        dataView = Nothing
    End Sub

    ''' <summary>
    ''' The close is logged under a module name derived from the form name. The forced collection
    ''' runs only when ModGlobal.LogEnabled is true.
    ''' </summary>
    Private Sub Frm_Payout_Mgr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ModGlobal.objLog.Insert(ModGlobal.objLog.Get_module_name(Me.Name), JHCPSYP.Str.LogCloseWindowSuccess)
        If ModGlobal.LogEnabled Then
            ModFunctions.ReleaseResources()
        End If
    End Sub

    ''' <summary>
    ''' The handler names describe navigation, but each is wired to the toolbar item that the
    ''' matching btn property returns, here tsbNew for First.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        MoveFirst()
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCopy.Click
        Dim dataView As DataGridView = dgvPayout
        If dataView.SelectedRows.Count < 1 Then
            Return
        End If
        Dim index As Integer = dataView.SelectedRows(0).Index
        ' At the first row, Previous does nothing and the buttons keep their state.
        If index >= 1 Then
            dataView.Rows(index - 1).Selected = True
            SelectCurrentRow()
        End If
        dataView = Nothing
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim dataView As DataGridView = dgvPayout
        If dataView.SelectedRows.Count < 1 Then
            Return
        End If
        Dim index As Integer = dataView.SelectedRows(0).Index
        ' The index check keeps Rows(index + 1) in range, so at the last row Next does nothing.
        If index < dataView.RowCount - 1 Then
            dataView.Rows(index + 1).Selected = True
            SelectCurrentRow()
        End If
        dataView = Nothing
    End Sub

    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancel.Click
        Dim dataView As DataGridView = dgvPayout
        ' Last needs at least one row but no current selection, so it can start navigation when
        ' nothing is selected.
        If dataView.RowCount < 1 Then
            Return
        End If
        dataView.Rows(dataView.RowCount - 1).Selected = True
        SelectCurrentRow()
        dataView = Nothing
    End Sub

    ''' <summary>
    ''' The month, year and earlier-year handlers write into the rich-text box whether or not it is
    ''' visible. Only the enabling done in DataViewText and DataViewTable limits when they can be
    ''' clicked.
    ''' </summary>
    Private Sub btnMonthText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPost.Click
        ModPublic.DisplayMonthText(Me.rtbPayout)
    End Sub

    Private Sub btnYearText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAdjust.Click
        ModPublic.DisplayYearText(Me.rtbPayout)
    End Sub

    Private Sub btnBeforeYearText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        ModPublic.DisplayBeforeYearText(Me.rtbPayout)
    End Sub

    ''' <summary>
    ''' These read-only properties give the toolbar items the names used in the code. The Handles
    ''' clauses above name the toolbar items directly, so remapping a property also means changing
    ''' its matching Handles clause.
    ''' </summary>
    Private ReadOnly Property rtbPayout() As RichTextBox
        Get
            Return rtbDetail
        End Get
    End Property
    Private ReadOnly Property btnFirst() As ToolStripButton
        Get
            Return tsbNew
        End Get
    End Property
    Private ReadOnly Property btnPrevious() As ToolStripButton
        Get
            Return tsbCopy
        End Get
    End Property
    Private ReadOnly Property btnNext() As ToolStripButton
        Get
            Return tsbSave
        End Get
    End Property
    Private ReadOnly Property btnLast() As ToolStripButton
        Get
            Return tsbCancel
        End Get
    End Property
    Private ReadOnly Property btnMonthText() As ToolStripButton
        Get
            Return tsbPost
        End Get
    End Property
    Private ReadOnly Property btnYearText() As ToolStripButton
        Get
            Return tsbAdjust
        End Get
    End Property
    Private ReadOnly Property btnBeforeYearText() As ToolStripButton
        Get
            Return tsbDelete
        End Get
    End Property

    ''' <summary>Message texts of this window; the texts themselves are not in the code.</summary>
    Private NotInheritable Class JHCPSYP
        ''' <summary>
        ''' Holds fixed texts that are concatenated in order with the row values between them.
        ''' ErrorInfo and Information hold the same caption.
        ''' </summary>
        Public NotInheritable Class Str
            Public Shared ReadOnly ClientDataViewDeleteWarning As String = "请先选择要删除的支出记录!"
            Public Shared ReadOnly ConfirmDelete As String = "确实要删除下面的记录吗?" & vbCrLf & vbCrLf & "记录编号 : "
            Public Shared ReadOnly ConfirmDeletePart2 As String = vbCrLf & "项目 : "
            Public Shared ReadOnly ConfirmDeletePart3 As String = vbCrLf
            Public Shared ReadOnly ConfirmDeletePart4 As String = "科目 : "
            Public Shared ReadOnly ConfirmDeletePart5 As String = vbCrLf & "金额 : "
            Public Shared ReadOnly ConfirmDeletePart6 As String = vbCrLf
            Public Shared ReadOnly ConfirmDeletePart7 As String = "家庭成员 : "
            Public Shared ReadOnly ConfirmDeletePart8 As String = vbCrLf
            Public Shared ReadOnly ConfirmDeletePart9 As String = vbCrLf & "删除后不能恢复!"
            Public Shared ReadOnly DeleteDataException As String = "删除支出记录时出错: "
            Public Shared ReadOnly DeleteSuccessPart2 As String = vbCrLf & "项目 : "
            Public Shared ReadOnly DeleteSuccessPart3 As String = vbCrLf
            Public Shared ReadOnly DeleteSuccessPart4 As String = "科目 : "
            Public Shared ReadOnly DeleteSuccessPart5 As String = vbCrLf & "金额 : "
            Public Shared ReadOnly DeleteSuccessPart6 As String = vbCrLf
            Public Shared ReadOnly DeleteSuccessPart7 As String = "家庭成员 : "
            Public Shared ReadOnly DeleteSuccessPart8 As String = vbCrLf & "记录已删除!"
            Public Shared ReadOnly DisplayDataException As String = "显示数据时出错: "
            Public Shared ReadOnly ErrorInfo As String = "系统信息"
            Public Shared ReadOnly Information As String = "系统信息"
            Public Shared ReadOnly LogCloseWindowSuccess As String = "关闭"
            Public Shared ReadOnly LogDeleteRecordSuccess As String = "记录编号 : "
            Public Shared ReadOnly Notice As String = "确认删除"
        End Class
    End Class

    ''' <summary>
    ''' Holds the names passed to the deleted-record copy (the source table, the table named as the
    ''' deleted table, and the key column), plus the key column used by the delete.
    ''' </summary>
    Private NotInheritable Class PYDQ
        Public Const RELATED_TABLE As String = "M_Payout"
        Public Const RELATED_FIELD As String = "M_Payout_Del"
        Public Const RELATED_KEY As String = "Payout_Id"
        Public Const ID As String = "Payout_Id"
    End Class

    Private NotInheritable Class DXYGQ
        Public Const TABLENAME As String = "M_Payout"
    End Class

    Private NotInheritable Class ModFunctions
        ''' <summary>
        ''' Passes straight through to AppFunctions.RoundAndFormatNum. The result stays an Object
        ''' and is concatenated into both messages.
        ''' </summary>
        Public Shared Function FormatAmount(ByVal value As Object, ByVal digits As Integer) As Object
            Return AppFunctions.RoundAndFormatNum(value, digits)
        End Function

        ''' <summary>Copies the record into the table of deleted records before it is deleted.</summary>
        Public Shared Sub DeleteRelatedData(ByVal tableName As String, ByVal deletedTableName As String, ByVal keyName As String, ByVal id As String, ByVal fieldCount As Integer)
            ' Passes fieldCount on unchanged; DeleteRecord gives 15.
            modCommon.SaveDeletedRecord(tableName, deletedTableName, keyName, id, fieldCount)
        End Sub

        Public Shared Sub ReleaseResources()
            ' Forces a full garbage collection; closing the form is its only caller here.
            GC.Collect()
        End Sub
    End Class

End Class
