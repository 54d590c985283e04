' Adds mouse and menu behaviour to the note-affair form. Hovering certain text cells in the grid's
' last two columns turns them blue or red and shows a hand cursor. Leaving the cell puts back its
' earlier colour, which is saved in a shared field that CellMouseEnter must fill before
' CellMouseLeave reads it. A right-button press decides whether the grid gets its context menu.
' Menu and toolbar clicks show or hide the find form, handle the search box's placeholder and
' Enter key, copy, cut or paste on rtbNote, and pass note actions to the form's own methods.
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form
#Region "初始化鼠标右键功能"
    ''' <summary>
    ''' When True, a right-button press removes the grid's context menu, so no menu opens for that
    ''' click.
    ''' </summary>
    Dim IsUnderFirstColumn As Boolean
    ''' <summary>
    ''' Holds one cell colour at a time, taken on each CellMouseEnter, so a restore on leave is only
    ''' right if enter and leave come in pairs for the same cell.
    ''' </summary>
    Dim GridCellStyleForeColor As Color
    Private Sub vsgrid_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            With Me.vsgrid
                ' A negative index means a row or column header; the Rows/Cells lookup below would
                ' throw for it.
                If (e.ColumnIndex < 0 Or e.RowIndex < 0) = True Then
                    .Cursor = Cursors.Default
                    Exit Sub
                Else
                End If
                Dim CurrentCellValue As Object = .Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                ' The colour is saved for every cell entered, not only for the ones recoloured, so
                ' a matching cell gets back exactly what it had on entry.
                GridCellStyleForeColor = .Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor
                ' And binds tighter than Or, so this is three column/text pairs. Neither operator
                ' short-circuits, so the text is read on every cell; Convert.ToString gives an
                ' empty string for a cell whose Value is Nothing.
                Dim IsWideStabilitynalue As Boolean = e.ColumnIndex = .ColumnCount - 1 And Convert.ToString(CurrentCellValue) = "用血肝肾功能分期" Or e.ColumnIndex = .ColumnCount - 2 And Convert.ToString(CurrentCellValue) = "院感检测" Or e.ColumnIndex = .ColumnCount - 1 And Convert.ToString(CurrentCellValue) = "手术麻醉信息"
                If IsWideStabilitynalue = True Then
                    ' Blue is picked only when the last column holds 签到打印; in every other case the
                    ' cell turns red.
                    Dim IsLeft As Boolean = (e.ColumnIndex = .ColumnCount - 1) And CurrentCellValue.ToString = "签到打印"
                    Dim RowColor As Color
                    If IsLeft = True Then
                        RowColor = Color.Blue
                    Else
                        RowColor = Color.Red
                    End If
                    .Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = RowColor
                    ' The hand cursor marks the cell as one that responds to clicks; other cells
                    ' get the default cursor.
                    .Cursor = Cursors.Hand
                Else
                    .Cursor = Cursors.Default
                End If
            End With
        Catch ex As Exception
            ' A failure is shown in a message box, so it does not escape the grid's event.
            MsgBox("单元格鼠标点上时：  " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
        End Try
    End Sub

    Private Sub vsgrid_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            With Me.vsgrid
                If (e.ColumnIndex < 0 Or e.RowIndex < 0) = True Then
                    .Cursor = Cursors.Default
                    Exit Sub
                Else
                End If
                Dim CurrentCellValue As Object = .Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                ' This test must stay the same as the one in CellMouseEnter, or cells could stay
                ' coloured. For example, with ColumnCount 10, 院感检测 matches in column 8 but not in
                ' column 9.
                Dim IsWideStability As Boolean = e.ColumnIndex = .ColumnCount - 1 And Convert.ToString(CurrentCellValue) = "用血肝肾功能分期" Or e.ColumnIndex = .ColumnCount - 2 And Convert.ToString(CurrentCellValue) = "院感检测" Or e.ColumnIndex = .ColumnCount - 1 And Convert.ToString(CurrentCellValue) = "手术麻醉信息"
                If IsWideStability = True Then
                    .Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = GridCellStyleForeColor
                Else
                    ' For a matching cell the cursor is left as it is; the next CellMouseEnter
                    ' sets it again.
                    .Cursor = Cursors.Default
                End If
            End With
        Catch ex As Exception
            MsgBox("单元格鼠标点离时：  " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' MouseDown runs before the grid opens its context menu, so changing ContextMenuStrip here
    ''' controls the menu for this same click.
    ''' </summary>
    Private Sub vsgrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            If IsUnderFirstColumn = True Then
                Me.vsgrid.ContextMenuStrip = Nothing
            Else
                Me.vsgrid.ContextMenuStrip = cmsGrid
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Grid visibility picks the direction. When the grid is shown, the find form is hidden;
    ''' otherwise it is shown, but only if its isNoteAffairFindFormOpened flag is set. The open and
    ''' close items are always set to opposite Enabled states.
    ''' </summary>
    Private Sub 查询ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Me.vsgrid.Visible = True Then
            With My.Forms.Frm_NoteAffairFind
                If .isNoteAffairFindFormOpened = True Then
                    .Visible = False
                End If
            End With
            打开查询ToolStripMenuItem.Enabled = True
            关闭查询ToolStripMenuItem.Enabled = False
        Else
            With My.Forms.Frm_NoteAffairFind
                If .isNoteAffairFindFormOpened = True Then
                    .Visible = True
                End If
            End With
            打开查询ToolStripMenuItem.Enabled = False
            关闭查询ToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub rtbNote_LinkClicked(sender As Object, e As System.Windows.Forms.LinkClickedEventArgs) Handles txtNoteInfo.LinkClicked
        PublicTool.OpenLink(e.LinkText)
    End Sub

    Private Sub txtSearch_Enter(sender As Object, e As EventArgs) Handles txtContent.Enter
        Try
            With txtSearch
                If Not PublicTool.IsEmptyString(.Text) Then
                    If .ForeColor = Color.Gray And .Text = "" Then
                        .Text = ""
                        .ForeColor = Color.Black
                    End If
                End If
            End With
            ' While the box has focus, pressing Enter clicks btnSearch; txtSearch_Leave clears
            ' this again.
            Me.AcceptButton = btnSearch
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub txtSearch_Leave(sender As Object, e As EventArgs) Handles txtContent.Leave
        Try
            With txtSearch
                ' Empty text sends the box back to its gray placeholder look, the state that
                ' txtSearch_Enter checks for.
                If PublicTool.IsEmptyString(.Text) Then
                    .Text = ""
                    .ForeColor = Color.Gray
                End If
            End With
            Me.AcceptButton = Nothing
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' The menu items and the toolbar buttons call the same FormTool helpers, always on
        ' rtbNote.
        FormTool.CopyText(rtbNote)
    End Sub

    Private Sub 剪切ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        FormTool.CutText(rtbNote)
    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        FormTool.PasteText(rtbNote)
    End Sub

    Private Sub 复制ToolStripButton_Click(sender As Object, e As EventArgs)
        FormTool.CopyText(rtbNote)
    End Sub

    Private Sub 剪切ToolStripButton_Click(sender As Object, e As EventArgs)
        FormTool.CutText(rtbNote)
    End Sub

    Private Sub 粘贴ToolStripButton_Click(sender As Object, e As EventArgs)
        FormTool.PasteText(rtbNote)
    End Sub

    Private Sub 刷新ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Refresh reloads the grid through LoadNoteAffair, passing True.
        LoadNoteAffair(True)
    End Sub

    Private Sub 新增ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        AddNoteAffair()
    End Sub

    Private Sub 修改ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        EditNoteAffair()
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        DeleteNote()
    End Sub

    Private Sub 导出ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        With My.Forms.Frm_ProcessBar
            ' The status label and the grid are set on the progress form before it opens modally,
            ' so they are in place for its run.
            .OutObj = lblStatus
            .vsgrid = Me.vsgrid
            FormTool.ShowModalForm(My.Forms.Frm_ProcessBar)
        End With
    End Sub

    Private Sub 打印ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Print and reset, like add, edit and delete above, only pass the click on to form
        ' methods.
        PrintNoteAffair()
    End Sub

    Private Sub 重置ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ResetNoteAffair()
    End Sub

End Class
