Partial Class Frm_Subject
    Inherits System.Windows.Forms.Form

#Region "事件"
    ''' <summary>
    ''' Two checks run in order: the shared rule for "Frm_Subject", then the per-user rule. Only
    ''' when both pass are DataViewTable and DeleteRecord run.
    ''' </summary>
    Private Sub txtBtn_Add_Click(d As Object, e As System.EventArgs) Handles ToolButton3.Click
        ' Authorization is checked before user permission. When it fails, the authorization dialog
        ' opens and nothing else runs.
        If Not Download.IsAuthorized() Then
            MsgBox("没有权限", MsgBoxStyle.Exclamation, "")
            Download.ShowAuthorization()
            Exit Sub
        End If
        ' Permission is looked up by the current user's name and this form's Name, so renaming the
        ' form changes which rule applies.
        If Not Users.User_Cmd_Operation_Allowed(GetUserInfo().Name, Me.Name) Then
            MsgBox("没有权限", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' DataViewTable runs before DeleteRecord in this handler, and in the handlers below before
        ' GetDataFromDb.
        DataViewTable()
        DeleteRecord()
    End Sub

    ' Clears the search conditions and lists every subject again.
    Private Sub txtBtn_Clear_Click(d As Object, e As System.EventArgs) Handles Button1.Click
        ClearEditControls()
        DataViewTable()
        GetDataFromDb()
    End Sub

    ''' <summary>
    ''' Runs the same two reload steps as the clear button, but skips ClearEditControls, so the
    ''' current search conditions stay in the edit controls.
    ''' </summary>
    Private Sub txtBtn_Save_Click(d As Object, e As System.EventArgs) Handles Button2.Click
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub txtBtn_Edit_Click(d As Object, e As System.EventArgs)
        DataViewTable()
    End Sub

    ''' <summary>
    ''' The single-record text view is reached here and through ShowSigleEmrMode, which both call
    ''' DataViewText.
    ''' </summary>
    Private Sub txtBtn_See_Click(d As Object, e As System.EventArgs)
        DataViewText()
    End Sub

    Private Sub txtBtn_Delete_Click(d As Object, e As System.EventArgs)
        DL()
    End Sub

    ''' <summary>
    ''' Moves the selection one row down and lets RefreshView follow it. The Last and Top buttons
    ''' below work the same way on the same grid.
    ''' </summary>
    Private Sub txtBtn_Next_Click(d As Object, e As System.EventArgs) Handles ToolButton7.Click
        Dim selectRowIndex As Integer

        With ResultGrid
            ' With no selected row there is nothing to move from, so the click is ignored.
            Dim promptText As Boolean = .SelectedRows.Count < 1

            If promptText Then
                Exit Sub
            End If

            ' Only the first selected row counts as the current position.
            selectRowIndex = .SelectedRows(0).Index

            ' Stops at the last row. With RowCount 5, index 4 does not move.
            If selectRowIndex < .RowCount - 1 Then
                .Rows(selectRowIndex + 1).Selected = True
                RefreshView()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the selection one row up. With row 3 selected, row 2 becomes selected; with row 0
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub txtBtn_Last_Click(d As Object, e As System.EventArgs) Handles ToolButton6.Click
        With ResultGrid
            Dim promptText As Boolean = .SelectedRows.Count < 1

            If promptText Then
                Exit Sub
            End If

            Dim selectRowIndex As Integer = .SelectedRows(0).Index

            ' Index 0 is the first row, so there is no row above it to select.
            If selectRowIndex >= 1 Then
                .Rows(selectRowIndex - 1).Selected = True
                RefreshView()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Selects the last row whatever is selected now. Unlike the Next and Last buttons, it needs no
    ''' current selection, only at least one row.
    ''' </summary>
    Private Sub txtBtn_Top_Click(d As Object, e As System.EventArgs) Handles ToolButton8.Click
        With ResultGrid
            ' An empty grid exits here because RowCount - 1 would be -1.
            Dim promptText As Boolean = .RowCount < 1

            If promptText Then
                Exit Sub
            End If

            .Rows(.RowCount - 1).Selected = True
            RefreshView()
        End With
    End Sub

    ''' <summary>
    ''' The toolbar font and colour buttons and the matching context-menu items call the same
    ''' TextBoxTools helpers on the same detail box, so both paths behave identically.
    ''' </summary>
    Private Sub txtBtn_Font_Click(d As Object, e As System.EventArgs) Handles ToolButton9.Click
        TextBoxTools.ShowFontDialog(getTextBox())
    End Sub

    Private Sub txtBtn_Color_Click(d As Object, e As System.EventArgs) Handles ToolButton10.Click
        TextBoxTools.ShowColorDialog(getTextBox())
    End Sub

    Private Sub txtBtn_BackColor_Click(d As Object, e As System.EventArgs) Handles ToolButton11.Click
        TextBoxTools.ShowBackColorDialog(getTextBox())
    End Sub

    Private Sub txtBtn_Close_Click(d As Object, e As System.EventArgs) Handles ToolButton12.Click
        Me.Close()
    End Sub

    Private Sub txtBtn_Refresh_Click(d As Object, e As System.EventArgs)
        RefreshView()
    End Sub

    Private Sub mnuEditCopy_Click(d As Object, e As System.EventArgs) Handles CopyMenuItem.Click
        getTextBox().Copy()
    End Sub

    Private Sub mnuEditSelectAll_Click(d As Object, e As System.EventArgs) Handles SelectAllMenuItem.Click
        getTextBox().SelectAll()
    End Sub

    Private Sub mnuEditFont_Click(d As Object, e As System.EventArgs) Handles TextMenuItem3.Click
        TextBoxTools.ShowFontDialog(getTextBox())
    End Sub

    Private Sub mnuEditColor_Click(d As Object, e As System.EventArgs) Handles TextMenuItem4.Click
        TextBoxTools.ShowColorDialog(getTextBox())
    End Sub

    Private Sub mnuEditBackColor_Click(d As Object, e As System.EventArgs) Handles TextMenuItem5.Click
        TextBoxTools.ShowBackColorDialog(getTextBox())
    End Sub

    Private Sub mnu_Details_Click(d As Object, e As EventArgs) Handles GridMenuItem1.Click
        AddDetail()
    End Sub

    Private Sub ButtonlligibleSigleEmr_Click(d As Object, e As System.EventArgs)
        ShowSigleEmrMode()
    End Sub

    ''' <summary>
    ''' The link text arrives as it appears in DetailRichTextBox.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(d As Object, e As System.Windows.Forms.LinkClickedEventArgs) Handles DetailRichTextBox.LinkClicked
        ' The link text is passed on unchanged as the address to open.
        Download.OpenUrl(e.LinkText)
    End Sub

#End Region

    ''' <summary>
    ''' Read by the second permission check in txtBtn_Add_Click.
    ''' </summary>
    Private Users As clsUserInfo = UserInfo

    ''' <summary>
    ''' Every text tool and menu item goes through this, so pointing it at another RichTextBox moves
    ''' all of them at once.
    ''' </summary>
    Private Function getTextBox() As RichTextBox
        Return DetailRichTextBox
    End Function

    ''' <summary>
    ''' The item's Name is what the permission check passes as the user name.
    ''' </summary>
    Private Function GetUserInfo() As ToolStripItem
        Return ToolButton3
    End Function

    ''' <summary>
    ''' Each navigation button calls this only after it has changed the selected row, so
    ''' SelectCurrentRow sees the new row.
    ''' </summary>
    Private Sub RefreshView()
        SelectCurrentRow()
    End Sub

    Private Sub AddDetail()
        Open_Add_Form(Me, True)
    End Sub

    Private Sub ShowSigleEmrMode()
        DataViewText()
    End Sub

    Private Sub DL()
        DeleteRecord()
    End Sub

    ''' <summary>Rights and links of the subject window.</summary>
    Private NotInheritable Class Download
        ''' <summary>
        ''' Checks by the literal form name, so this rule does not change if the form's Name does,
        ''' unlike the user check that uses Me.Name.
        ''' </summary>
        Public Shared Function IsAuthorized() As Boolean
            Return User_Operation_Allowed("Frm_Subject")
        End Function

        ''' <summary>
        ''' Writes a log entry with the message 没有权限 under the module name for "Frm_Subject". It
        ''' shows nothing itself; the message box comes from the caller.
        ''' </summary>
        Public Shared Sub ShowAuthorization()
            SystemLogRecord.Insert(SystemLogRecord.Get_module_name("Frm_Subject"), "没有权限")
        End Sub

        Public Shared Sub OpenUrl(ByVal link As String)
            Open_Link(link)
        End Sub
    End Class

    ''' <summary>Font and colours of the text view.</summary>
    Private NotInheritable Class TextBoxTools
        ''' <summary>
        ''' The dialog starts on the box's current font. Cancel leaves the box unchanged. Using
        ''' disposes the dialog on every path. The Font of the whole control is set, not the font of
        ''' the selected text.
        ''' </summary>
        Public Shared Sub ShowFontDialog(ByVal rtb As RichTextBox)
            Using dlg As New FontDialog()
                dlg.Font = rtb.Font
                If dlg.ShowDialog() = DialogResult.OK Then rtb.Font = dlg.Font
            End Using
        End Sub

        ''' <summary>
        ''' Same pattern as the font dialog, for ForeColor: preset, set only on OK, then disposed.
        ''' </summary>
        Public Shared Sub ShowColorDialog(ByVal rtb As RichTextBox)
            Using dlg As New ColorDialog()
                dlg.Color = rtb.ForeColor
                If dlg.ShowDialog() = DialogResult.OK Then rtb.ForeColor = dlg.Color
            End Using
        End Sub

        ''' <summary>
        ''' Same pattern for BackColor of the whole box.
        ''' </summary>
        Public Shared Sub ShowBackColorDialog(ByVal rtb As RichTextBox)
            Using dlg As New ColorDialog()
                dlg.Color = rtb.BackColor
                If dlg.ShowDialog() = DialogResult.OK Then rtb.BackColor = dlg.Color
            End Using
        End Sub
    End Class
End Class
