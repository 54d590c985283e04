Partial Class Frm_Subject
    Inherits System.Windows.Forms.Form

#Region "事件"
    Private Sub txtBtn_Add_Click(d As Object, e As System.EventArgs)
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
        DataViewTable()
        DeleteRecord()
    End Sub

    Private Sub txtBtn_Save_Click(d As Object, e As System.EventArgs)
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub txtBtn_Edit_Click(d As Object, e As System.EventArgs)
        DataViewTable()
    End Sub

    Private Sub txtBtn_See_Click(d As Object, e As System.EventArgs)
        DataViewText()
    End Sub

    Private Sub txtBtn_Delete_Click(d As Object, e As System.EventArgs)
        DL()
    End Sub

    Private Sub txtBtn_Next_Click(d As Object, e As System.EventArgs)
        Dim selectRowIndex As Integer

        With DataGridView1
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

    Private Sub txtBtn_Last_Click(d As Object, e As System.EventArgs)
        With DataGridView1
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

    Private Sub txtBtn_Top_Click(d As Object, e As System.EventArgs)
        With DataGridView1
            ' An empty grid exits here because RowCount - 1 would be -1.
            Dim promptText As Boolean = .RowCount < 1

            If promptText Then
                Exit Sub
            End If

            .Rows(.RowCount - 1).Selected = True
            RefreshView()
        End With
    End Sub

    Private Sub txtBtn_Font_Click(d As Object, e As System.EventArgs)
        TextBoxTools.ShowFontDialog(getTextBox())
    End Sub

    Private Sub txtBtn_Color_Click(d As Object, e As System.EventArgs)
        TextBoxTools.ShowColorDialog(getTextBox())
    End Sub

    Private Sub txtBtn_BackColor_Click(d As Object, e As System.EventArgs)
        TextBoxTools.ShowBackColorDialog(getTextBox())
    End Sub

    Private Sub txtBtn_Close_Click(d As Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtBtn_Refresh_Click(d As Object, e As System.EventArgs)
        RefreshView()
    End Sub

    Private Sub mnuEditCopy_Click(d As Object, e As System.EventArgs)
        getTextBox().Copy()
    End Sub

    Private Sub mnuEditSelectAll_Click(d As Object, e As System.EventArgs)
        getTextBox().SelectAll()
    End Sub

    Private Sub mnuEditFont_Click(d As Object, e As System.EventArgs)
        TextBoxTools.ShowFontDialog(getTextBox())
    End Sub

    Private Sub mnuEditColor_Click(d As Object, e As System.EventArgs)
        TextBoxTools.ShowColorDialog(getTextBox())
    End Sub

    Private Sub mnuEditBackColor_Click(d As Object, e As System.EventArgs)
        TextBoxTools.ShowBackColorDialog(getTextBox())
    End Sub

    Private Sub mnu_Details_Click(d As Object, e As EventArgs)
        AddDetail()
    End Sub

    Private Sub ButtonlligibleSigleEmr_Click(d As Object, e As System.EventArgs)
        ShowSigleEmrMode()
    End Sub

    Private Sub LinkLabel3_LinkClicked(d As Object, e As System.Windows.Forms.LinkClickedEventArgs)
        ' The link text is passed on unchanged as the address to open.
        Download.OpenUrl(e.LinkText)
    End Sub

#End Region
End Class
