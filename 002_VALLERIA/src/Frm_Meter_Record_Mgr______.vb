' Form for managing meter records. Edit_Record runs a chain of checks before it calls
' DataViewTable and Open_Modify_Form. InitTypeSelect_List fills the type and price drop-downs.
' DataReList resets the search fields and buttons to their defaults and then reloads the results
' through GetDataFromDb.
Partial Public Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub Edit_Record()
        Dim aInfo() As Object
        Dim sId As String
        Dim sInfo As String

        ' The checks run in this order: connection, the user's permission for the edit command on
        ' this form, a selected row, record lock, existence in gMeterInfo, then Operate_Allowed.
        ' Any failure exits before the modify form opens.
        Try
            If Not Db_Connected() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close_Db_Conn()
                Exit Sub
            End If

            If Not gUser.User_Cmd_Operation_Allowed(CmdEdit.Name, Me.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            sId = ""
            With Dgv_Result
                If .SelectedRows.Count < 1 Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Exit Sub
                End If
                ' The record id comes from the first cell of the first selected row.
                sId = CStr(.SelectedRows(0).Cells(0).Value)
            End With

            If Record_Locked(sId) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            With gMeterInfo
                If Not .In_Db("", "", sId) Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Exit Sub
                End If
                sInfo = .GetInfo("", "", "", sId)
                aInfo = Split(sInfo, "")
                ' This tests the eighth field of the split record info. When it fails, the method
                ' exits without showing a message of its own.
                If Not .Operate_Allowed(aInfo(7)) Then
                    Exit Sub
                End If
            End With

            DataViewTable()
            Open_Modify_Form()

        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Private Sub InitTypeSelect_List()
        Dim aType() As Object
        Dim aPrice() As Object

        With Cmb_Type
            .BeginUpdate()
            ' Each comma-separated item becomes one list entry, and the first entry is 全部.
            aType = Split("全部,三表,气表,水表,电表,热表", ",")
            .DataSource = aType
            .EndUpdate()
        End With

        With CboPrice
            .BeginUpdate()
            aPrice = Split("全部,电气水热", ",")
            .DataSource = aPrice
            .EndUpdate()
        End With

    End Sub

    '重置查询
    Private Sub DataReList()

        With Me
            '设置默认日期
            .Dtp_Bill_Period_S.Value = DateAdd(DateInterval.Month, -12, Today)
            .Dtp_Bill_Period_E.Value = Today

            '设置默认复选项
            .Chk_Alllock.Checked = True

            .Txt_Meter_No.Text = ""
            .Txt_User_Name.Text = ""
            .Cmb_Type.Text = ""
            .CboPrice.Text = ""
            .Txt_Address.Text = ""
            .Txt_User_No.Text = ""
            .Txt_Remark.Text = ""

            .TtvBus.Visible = False
            .Dgv_Result.Visible = True

            '设置禁用条件
            .CmdPrint.Enabled = False
            .CmdDelete.Enabled = False
            .CmdExport.Enabled = False
        End With

        ' This runs last so that the query uses the filter values just reset above.
        GetDataFromDb()

    End Sub
End Class
