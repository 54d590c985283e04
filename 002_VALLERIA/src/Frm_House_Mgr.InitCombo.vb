' Handles the modify command and resets and fills the inputs of the house management form.
' Modify_House checks the shared connection and the user's right before opening the edit window.
' Init_ComboBox fills two drop-downs from separator-joined resource strings, and the structure
' list from t_setting rows read through the shared G_Rs recordset and G_Db connection. Form_Clear
' empties the fields, sets the toolbar for entry and reloads data through GetDataFromDb.
Imports ADODB
Imports VALLERIA.GlobalModule
Imports VALLERIA.CommonClass

Partial Public Class Frm_House_Mgr
    Inherits System.Windows.Forms.Form


    '修改房产
    Private Sub Modify_House()
        Try
            ' When the connection is down, the method only starts a reconnect and returns, so the
            ' user must run the command again.
            If DbCtrl.DB_easy_access_connected() = False Then '数据库没有连接
                MsgBox(GetResString(497650), MsgBoxStyle.Exclamation, GetResString(497706))
                Call DbCtrl.DB_Reconnect()
                Exit Sub
            End If

            ' The right is looked up by the modify button's name together with this form's name.
            If GlobalModule.G_UserRight.User_Cmd_Operation_Allowed(DataToolAdd_Modify.Name, Me.Name) Then
                Call DataViewTable()
                Call Open_Modify_Form() '打开修改窗口
            Else
                MsgBox(GetResString(497722), MsgBoxStyle.Exclamation, GetResString(497752))
            End If

        Catch ex As Exception
            MsgBox(GetResString(497768) + ex.Message, MsgBoxStyle.Exclamation, GetResString(497804))
        End Try
    End Sub

    Private Sub Init_ComboBox()
        Dim Se_FwJg As ComboBox
        Dim Rs_Open As Boolean = False
        Try
            Se_FwJg = Fw_FwJg

            Dim SQL_jg As String = ""
            Dim TempStr_Special As String = GetResString(497820)

            With Fw_FwGhyt
                .BeginUpdate()
                Dim driver_ghyt As Object() = Split(GetResString(497826), GetResString(497844))
                .DataSource = driver_ghyt
                .EndUpdate()
            End With

            With Fw_FwWzxz
                .BeginUpdate()
                Dim driver_names As Object() = Split(GetResString(497850), GetResString(497870))
                .DataSource = driver_names
                .EndUpdate()
            End With

            Dim SQL_String As String = "select set_value from t_setting where set_item='房产结构'"
            GlobalModule.G_Rs = GlobalModule.G_Db.QueryExt(SQL_String)
            ' Rs_Open marks that G_Rs and the connection are held, so the Finally block releases
            ' them after an error or the early exit below.
            Rs_Open = True

            Dim h_jg As Object()
            If GlobalModule.G_Rs.EOF Then
                ' With no rows, splitting an empty string yields a one-item array holding an empty
                ' string, so the box shows a single blank entry.
                h_jg = Split("", TempStr_Special)
                With Se_FwJg
                    .BeginUpdate()
                    .DataSource = h_jg
                    .EndUpdate()
                End With
                Exit Sub
            End If

            While Not GlobalModule.G_Rs.EOF
                ' Each value is prefixed with the separator, so rows A and B build
                ' separator-A-separator-B, which splits into a blank first item, then A and B.
                SQL_jg = SQL_jg & TempStr_Special & GlobalModule.G_Rs.Fields.Item(0).Value
                GlobalModule.G_Rs.MoveNext()
            End While
            GlobalModule.G_Rs.Close()
            GlobalModule.G_Rs = Nothing
            GlobalModule.G_Db.DbDisconnect()
            ' Cleared after the normal close so the Finally block does not close and disconnect a
            ' second time.
            Rs_Open = False

            h_jg = Split(SQL_jg, TempStr_Special)
            With Se_FwJg
                .BeginUpdate()
                .DataSource = h_jg
                .EndUpdate()
            End With
        Catch ex As Exception
            MsgBox(GetResString(498206) + ex.Message, MsgBoxStyle.Exclamation, GetResString(498242))
        Finally
            If Rs_Open Then
                If GlobalModule.G_Rs IsNot Nothing AndAlso GlobalModule.G_Rs.State = ObjectStateEnum.adStateOpen Then
                    GlobalModule.G_Rs.Close()
                End If
                GlobalModule.G_Rs = Nothing
                GlobalModule.G_Db.DbDisconnect()
            End If
        End Try
    End Sub

    Private Sub Form_Clear()
        '   被清空的字段
        With Me
            '房屋编码
            .Fw_Fwbm.Text = ""
            ' 所在楼层
            .Fw_FwSzlc.Text = ""
            '房屋结构
            .Fw_FwJg.Text = ""
            .Fw_FwWzxz.Text = ""
            .Fw_FwGhyt.Text = ""
            '地址
            .Fw_ZlDz.Text = ""
            '联系电话1
            .Fw_LxDh1.Text = ""
            '联系电话2
            .Fw_LxDh2.Text = ""
            '人口数
            .Fw_RkZs.Text = ""
            '不显示
            .Fw_FwID.Visible = False
            ' Leaves saving enabled and turns off delete and the two other action controls.
            .Fw_FwFxJg.Visible = True
            DataToolAdd_Save.Enabled = True
            Fw_DyGs.Enabled = False
            Fw_YwCz.Enabled = False
            DataToolAdd_Delete.Enabled = False
        End With
        Call GetDataFromDb()
    End Sub
End Class
