' Handles the events of a note form that shows either a rich text note or a grid of affairs. It
' switches between the two by toggling the visibility of the grid, the text box, the date picker
' and the save and new buttons. A tree click picks the view: nodes whose name is a date open the
' text view, and other nodes reload data. m_bEditing decides whether a grid click opens linked
' files or starts an edit. Printing runs through repeated PrintPage events driven by
' m_iPrintStart, and the activation handlers hide or show the find form in step with this form.
Partial Public Class Frm_NoteAffairInfo
    Inherits Form

#Region "原始私有变量"
    ''' <summary>
    ''' m_iPrintStart is the character offset where the next printed page begins; m_iPageCount is
    ''' estimated from the first page alone.
    ''' </summary>
    Private m_iPrintStart As Integer, m_iPageCount As Integer
    ''' <summary>
    ''' m_bFirstPage must be True and m_iPrintStart zero before a print job starts, because the
    ''' first PrintPage call relies on both; m_bEditing selects the branch taken in
    ''' dgvAffairList_CellClick.
    ''' </summary>
    Private m_bFirstPage As Boolean, m_bEditing As Boolean
#End Region

    ''' <summary>
    ''' 打印页面
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles myPrintDoc.PrintPage
        Try
            Dim StringToPrint As Integer = rtb_MainShow1.TextLength
            ' Prints from the current offset and keeps the returned position as the start of the
            ' next page.
            m_iPrintStart = rtb_MainShow1.Print(m_iPrintStart, StringToPrint, e)

            ' The page count assumes every page holds as many characters as the first. With 5000
            ' characters and the first page ending at offset 1200, 5000 / 1200 = 4.17 rounds up to
            ' 5. A zero offset would divide by zero, so it falls back to one page.
            If m_bFirstPage Then
                If m_iPrintStart > 0 Then
                    m_iPageCount = CInt(Math.Ceiling(StringToPrint / m_iPrintStart))
                Else
                    m_iPageCount = 1
                End If

                ' 设置打印文档名称
                PrintDocument1.DocumentName = My.Resources.NotePrintTexts.jszXWKXyVvxLuxIT & m_iPageCount.ToString
                m_bFirstPage = False
            End If

            ' Setting HasMorePages to True makes the print engine raise PrintPage again,
            ' continuing from m_iPrintStart; this is the page loop.
            If m_iPrintStart < StringToPrint Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

        Catch ex As Exception
            ' If an exception happens before HasMorePages is set, it stays False, so the job ends
            ' after this page.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, My.Resources.NotePrintTexts.LkyXNw76wQ86bFcM)
        End Try
    End Sub
    ''' <summary>
    ''' 更新说明的内容到右侧文本框
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TV_List1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim strDate As String = ""
        Try
            Dim p As TreeNode = e.Node
            If p Is Nothing Then
                MsgBox(My.Resources.NotePrintTexts.CoEXfEJuwGT7V3xl9L, MsgBoxStyle.Exclamation, My.Resources.NotePrintTexts.aXkwW1bOLS4BaeSmly)
                TV_List1.Focus()
                Exit Sub
            End If
            ' The node's Name is the key: a date string for a single note, anything else for other
            ' nodes.
            strDate = p.Name
            ' An empty name does nothing, and the hint text is left unchanged.
            If IsEmptyString(strDate) Then Exit Sub

            With txtHint
                .Text = My.Resources.NotePrintTexts.ofwXM72Egspcy6blyv
                .ForeColor = Color.Gray
            End With

            ' For non-date nodes, CheckSaveNote runs before GetYMDataFromDb replaces what is
            ' shown.
            If Not IsDate(strDate) Then
                CheckSaveNote()
                Call GetYMDataFromDb(strDate)
                Exit Sub
            End If

            '显示右边的说明 输入的日期
            dtpNoteDate.Value = CDate(strDate)
            ' Date nodes switch to the text view: the rich text box is shown, the grid is hidden,
            ' and save takes the place of new.
            With rtb_MainShow1
                .Visible = True
                dgvAffairList.Visible = False
                dtpNoteDate.Enabled = True
                btnSave.Visible = True
                btnNew.Visible = False
            End With
            ' With m_bEditing False, later grid clicks take the edit branch rather than the file
            ' branch.
            m_bEditing = False
        Catch exc As Exception
            MsgBox(My.Resources.NotePrintTexts.zQUwbFwE0Mpw1TGQWR & exc.Message, MsgBoxStyle.Exclamation, My.Resources.NotePrintTexts.FlbOeonaQpZV7b1caz)
        End Try
    End Sub
    Private Sub dgvAffairList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataView.CellClick
        Try
            Dim iCol As Object, intRow As Integer, strFile As String
            Dim strCellValue As Object

            ' When m_bEditing is True, clicks open linked files; otherwise they can only start an
            ' edit.
            If m_bEditing Then
                strFile = ""
                With dgvAffairList
                    ' A selected row is required, yet the action reads CurrentCell, not the
                    ' selection.
                    If .SelectedRows.Count < 1 Then
                        MsgBox("", MsgBoxStyle.Exclamation, "")
                        Exit Sub
                    End If

                    strCellValue = .CurrentCell.Value
                    iCol = .CurrentCell.ColumnIndex
                    intRow = .CurrentCell.RowIndex

                    ' And evaluates both sides, so a cell whose Value is Nothing throws from
                    ' ToString and ends in the Catch. An empty second-to-last column opens the
                    ' path held in column 7.
                    If iCol = .ColumnCount - 2 And strCellValue.ToString = "" Then
                        strFile = CStr(.Rows(intRow).Cells(7).Value)
                        ' Process.Start opens the path with whatever program the shell associates
                        ' with it.
                        System.Diagnostics.Process.Start(strFile)
                    End If

                    ' The last column, when it shows the resource text, opens the path held in
                    ' column 6.
                    If iCol = .ColumnCount - 1 And strCellValue.ToString = My.Resources.NotePrintTexts.TqLxGUfQ9tQYtqfsk7 Then
                        strFile = CStr(.Rows(intRow).Cells(6).Value)
                        System.Diagnostics.Process.Start(strFile)
                    End If
                End With
            Else
                With dgvAffairList
                    If .SelectedRows.Count < 1 Then
                        MsgBox("", MsgBoxStyle.Exclamation, "")
                        Exit Sub
                    End If

                    strCellValue = .CurrentCell.Value
                    iCol = .CurrentCell.ColumnIndex

                    ' Here only the last column reacts, and only when its text matches the
                    ' resource string.
                    If iCol = .ColumnCount - 1 And strCellValue.ToString = My.Resources.NotePrintTexts.slsVJaS9USv8ufM7Jy Then
                        EditSelectedAffair()
                    End If
                End With
            End If
        Catch ex As Exception
            MsgBox(My.Resources.NotePrintTexts.tqhf4ez6W7Dl46A08y & ex.Message, MsgBoxStyle.Exclamation, My.Resources.NotePrintTexts.cezfw1pNf6SlBY3zj1)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewNote.Click
        ' Nothing changes when g_Register reports the product as unregistered.
        If Not g_Register.Product_Is_Registration() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        With Me
            .dgvAffairList.Visible = False
            .dtpNoteDate.Enabled = True
            .btnSave.Visible = True
            .btnNew.Visible = False
            .dtpNoteDate.Value = Today
        End With
        ' Resets the grid-click mode the same way a date node click does.
        m_bEditing = False
    End Sub

    Private Sub txtHint_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        With txtHint
            .Text = ""
            .ForeColor = Color.Gray
        End With
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        OpenSelectedAffair()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmtEdit.Click
        EditSelectedAffair()
    End Sub

    Private Sub dgvAffairList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataView.CellDoubleClick
        OpenSelectedAffair()
    End Sub

    ''' <summary>
    ''' Same view switch as btnNew_Click, but without the registration check or the m_bEditing
    ''' reset.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmtNewNote.Click
        With Me
            .dgvAffairList.Visible = False
            .dtpNoteDate.Enabled = True
            .btnSave.Visible = True
            .btnNew.Visible = False
            .dtpNoteDate.Value = Today
        End With
    End Sub

    ''' <summary>
    ''' Three controls share one save path.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click, cmSave.Click, mSave.Click
        SaveNote()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDelete.Click, tmtDelete.Click
        DeleteNote()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mPrintDo.Click, cmPint.Click
        PrintNote()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mPrintView.Click, cmPrintView.Click
        PreviewNote()
    End Sub

    Private Sub btnFind_Click_13(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmFind.Click, mFind.Click
        ShowFindForm()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        RefreshList()
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOutFile.Click
        ExportList()
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadAffairList(False)
    End Sub

    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CopyNote()
    End Sub

    Private Sub Frm_NoteAffairInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CheckSaveNote runs first, then the find form is closed only if it reports itself open.
        CheckSaveNote()
        With My.Forms.Frm_NoteAffairFind
            If .isNoteAffairFindFormOpened Then
                .Close()
            End If
        End With
    End Sub

    Private Sub Frm_NoteAffairInfo_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        With My.Forms.Frm_NoteAffairFind
            If Not .Visible Then Exit Sub
            ' Hides the find form when it is open but lacks focus; Frm_NoteAffairInfo_Activated
            ' reverses this.
            If .isNoteAffairFindFormOpened And Not .Focused Then
                .Visible = False
            End If
        End With
    End Sub

    Private Sub Frm_NoteAffairInfo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        With My.Forms.Frm_NoteAffairFind
            If .Visible Then Exit Sub
            ' Shows it again only while the grid is hidden, so the find form goes with the text
            ' view and stays hidden over the grid list.
            If .isNoteAffairFindFormOpened And Not .Focused And Not dgvAffairList.Visible Then
                .Visible = True
            End If
        End With
    End Sub
End Class
