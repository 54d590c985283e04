' Event handlers for the user-management form's toolbar, menus and form lifecycle. Most handlers
' forward to helpers in other parts of the class: table and text view switching, row navigation in
' the grid returned by GetDataSelected, paging and selection in the text box returned by
' GetTextBox, and data loading. Delete and export share a gate: the gbln.blnAdmin check, then a
' per-command check through gclass.mUser keyed by control name and form name. Both Load handlers
' run on form load; one builds and lays out the form, the other switches to table view and loads
' data.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Security
Imports ADODB

Partial Public Class Frm_User_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed gate shows a message and exits. Only the admin failure also calls
    ''' gbln.UserLogin, so the user can log in and retry. The grid is switched to table view before
    ''' DeleteRecord runs.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolDelete.Click
        If (gbln.blnAdmin() = False) Then
            MsgBox(gstr.CStrX(769428), MsgBoxStyle.Exclamation, gstr.CStrX(769484))
            gbln.UserLogin()
            Exit Sub
        End If
        ' The permission is looked up by ToolStripMenuItem4's name, not by DataToolDelete's, even
        ' though this handler is wired to DataToolDelete.
        If (gclass.mUser.User_Cmd_Operation_Allowed(ToolStripMenuItem4.Name, Me.Name) = False) Then
            MsgBox(gstr.CStrX(769500), MsgBoxStyle.Exclamation, gstr.CStrX(769530))
            Exit Sub
        End If
        Call DataViewTable()
        Call DeleteRecord()
    End Sub

    ''' <summary>
    ''' Switches to table view first, then reloads the data through GetDataFromDb.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolRefresh.Click
        Call DataViewTable()
        Call GetDataFromDb()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Table.Click, ContextTableView.Click
        Call DataViewTable()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolViewWay_Text.Click, ContextTextView.Click
        Call DataViewText()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RestoreDataFromRec()
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolPreview.Click
        Dim intSel As Integer
        Dim D As System.Windows.Forms.DataGridView
        Dim blnNoDataRows As Boolean

        D = GetDataSelected()

        ' An empty selection ends the handler, so SelectedRows(0) below is never read when nothing
        ' is selected.
        blnNoDataRows = (D.SelectedRows.Count < 1)
        If (blnNoDataRows = True) Then Exit Sub
        intSel = D.SelectedRows(0).Index
        ' Row 0 has no previous row. For example, selected index 3 selects row 2, while index 0
        ' leaves the selection as it is.
        If (intSel >= 1) Then
            D.Rows.Item(intSel - 1).Selected = True
            Call ClearCaption()
        End If
        D = Nothing
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolNext.Click
        Dim intSel As Integer
        Dim D As System.Windows.Forms.DataGridView
        Dim blnNoDataRows As Boolean

        D = GetDataSelected()

        blnNoDataRows = (D.SelectedRows.Count < 1)
        If (blnNoDataRows = True) Then Exit Sub

        intSel = D.SelectedRows(0).Index
        ' For example, with RowCount 5, index 3 moves to 4, but index 4 is already the last row
        ' and nothing changes.
        If (intSel < D.RowCount - 1) Then
            D.Rows.Item(intSel + 1).Selected = True
            ClearCaption()
        End If
        D = Nothing
    End Sub


    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataToolLast.Click
        Dim blnNoDataRows As Boolean
        Dim D As System.Windows.Forms.DataGridView
        D = GetDataSelected()

        ' Checks RowCount rather than the selection, so this works even when no row is selected.
        ' An empty grid exits here, before RowCount - 1 would give -1.
        blnNoDataRows = (D.RowCount < 1)
        If (blnNoDataRows = True) Then Exit Sub
        D.Rows.Item(D.RowCount - 1).Selected = True
        ClearCaption()
        D = Nothing
    End Sub


    Private Sub 返回到顶部ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        gclrmain.MoveTop(GetTextBox())
    End Sub

    Private Sub 转到上页ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        gclrmain.MoveLeft(GetTextBox())
    End Sub

    Private Sub 转到下页ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        gclrmain.MoveRight(GetTextBox())
    End Sub

    Private Sub tsbprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolOutData.Click
        Dim cur_ctrl_list_Frm_ProcessBar As Frm_ProcessBar

        ' Same two-step gate as delete, keyed here by tsbprint's name.
        If (gbln.blnAdmin() = False) Then
            MsgBox(gstr.CStrX(769546), MsgBoxStyle.Exclamation, gstr.CStrX(769602))
            gbln.UserLogin()
            Exit Sub
        End If

        If (gclass.mUser.User_Cmd_Operation_Allowed(tsbprint.Name, Me.Name) = False) Then
            MsgBox(gstr.CStrX(769618), MsgBoxStyle.Exclamation, gstr.CStrX(769648))
            Exit Sub
        End If
        ' The text grid and the selected data grid are assigned to the progress-bar form before
        ' gclrmain.ShowForm shows it. The local variable only shortens access to the My.Forms
        ' instance.
        cur_ctrl_list_Frm_ProcessBar = My.Forms.Frm_ProcessBar
        cur_ctrl_list_Frm_ProcessBar.OutObj = GetTextGrid()
        cur_ctrl_list_Frm_ProcessBar.vsgrid = GetDataSelected()
        gclrmain.ShowForm(My.Forms.Frm_ProcessBar)
        cur_ctrl_list_Frm_ProcessBar = Nothing
    End Sub

    Private Sub tsbreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolCloseForm.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ClearCaption()
    End Sub

    ''' <summary>
    ''' DestroyObjs runs on every close, including the one started by tsbreturn_Click.
    ''' </summary>
    Private Sub Frm_Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call DestroyObjs()

    End Sub

    Private Sub FrmChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call DataViewTable()
        Call GetDataFromDb()
    End Sub

    Private Sub Frm_User_Mgr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The icon is copied from the main form. The log entry through gclass.moix is written
            ' before the controls are set up.
            Me.Icon = My.Forms.Frm_Main.Icon
            Dim MySplitContainer As SplitContainer
            Dim split As SplitContainer
            gclass.moix.Insert(gclass.moix.Get_module_name(Me.Name), gstr.CStrX(769664))
            SetTextGridState()
            InitControls()
            gbln.UserLoadForm(Me)
            Me.AutoScroll = True
            ' Scrolling is turned on for both panels of two split containers, the one from
            ' GetSplitContainer and the one from GetSplitContainerMainCtrl.
            MySplitContainer = GetSplitContainer()
            MySplitContainer.Panel1.AutoScroll = True
            MySplitContainer.Panel2.AutoScroll = True
            MySplitContainer = Nothing
            split = GetSplitContainerMainCtrl()
            split.Panel1.AutoScroll = True
            split.Panel2.AutoScroll = True
            split = Nothing
        Catch ex As Exception
            ' Any setup failure is reported in a message box with the exception text appended, and
            ' the form stays open.
            MsgBox(gstr.CStrX(769672) & ex.Message, MsgBoxStyle.Exclamation, gstr.CStrX(769708))
        End Try

    End Sub

    Private Sub tsbTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTextGridState()
    End Sub

    ''' <summary>
    ''' Acts on whichever text box GetTextBox returns when the menu is clicked.
    ''' </summary>
    Private Sub 复制CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        GetTextBox().Copy()
    End Sub

    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        GetTextBox.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gclrmain.MoveTop(GetTextBox())
    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gclrmain.MoveLeft(GetTextBox())
    End Sub

    Private Sub 粘贴ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gclrmain.MoveRight(GetTextBox())
    End Sub

    Private Sub 查找ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindText()
    End Sub

    Private Sub 反选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReverseSelect()
    End Sub

    Private Sub LlinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
        gbln.InsertHelpDoc(e.LinkText)
    End Sub

End Class
