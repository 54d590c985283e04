Partial Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub Modify_Record()
        Try
            If Not Db_Module.Db_Connected() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ' The edit is dropped after reconnecting; the user has to start it again.
                Db_Module.Db_Reconnect()
                Exit Sub
            End If
            ' Permission is looked up by the button's control name and this form's name, so
            ' renaming either changes which permission applies.
            If Not User_Module.Current_User.User_Cmd_Operation_Allowed(DataToolModify.Name, Me.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            ' The grid is reloaded before the edit form opens.
            DataViewTable()
            Open_Modify_Form()
        Catch ex As Exception
            ' Any failure is shown to the user and not rethrown.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub Fill_Find_Combo()
        Dim items() As Object
        With FindField_Cmb
            ' Repainting is held off while the data source is swapped.
            .BeginUpdate()
            items = Split("", "")
            .DataSource = items
            .EndUpdate()
        End With
    End Sub
End Class
