' Shows rows of tblUser in a grid, filtered by the search controls, and opens the modify form only
' after a database availability check and a permission check pass. Get_Select_Criteria turns every
' non-empty filter control into a WHERE clause. GetDataFromDb runs that query, copies the record
' set into UserDataGrid cell by cell and relabels columns by fixed position. Clear_Form_Content
' blanks all filters, so the next load returns the whole table. Rs and DbConn are shared objects,
' and GetDataFromDb closes Rs and disconnects after each load.
Imports VALLERIA.Common
Imports VALLERIA.DataAccess

Partial Public Class Frm_User_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 增加用户
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Add_User() Handles DataToolMidify.Click
        Try
            ' When the database is not available, the user gets a busy message and Reset_Db_Lock
            ' is called, so the next attempt does not hit the same state.
            If Check_Db_Available() Then
                ' Permission is checked against the pair of the menu item name and this form's
                ' name. DataViewTable runs before Open_Modify_Form.
                If PubFunUser.User_Cmd_Operation_Allowed(MenuUserMgr.Name, Me.Name) Then
                    Call DataViewTable()
                    Call Open_Modify_Form()
                Else
                    MsgBox(Msg_User_Not_Allowed_Do_This, MsgBoxStyle.Exclamation, Msg_User_Not_Allowed_Do_This_Title)
                End If
            Else
                MsgBox(Msg_Cannot_Add_Very_Busy, MsgBoxStyle.Exclamation, Msg_Cannot_Add_Very_Busy_Title)
                Call Reset_Db_Lock()
            End If
        Catch ex As Exception
            MsgBox("增加用户过程中发生意外错误：" & ex.Message, MsgBoxStyle.Exclamation, "增加用户过程错误")
        End Try


    End Sub

    ''' <summary>
    ''' 初始化一些数据
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Init_Data()
        Dim arr_valid() As Object
        Dim arr_group() As Object

        With Valid_ComboBox
            .BeginUpdate()
            ' Splits the list at "|", so each piece becomes one entry in the combo box.
            arr_valid = Split(EnableListWithBlank, "|")
            .DataSource = arr_valid
            .EndUpdate()
        End With

        With Usergroup_ComboBox
            .BeginUpdate()
            arr_group = Split("", "")
            .DataSource = arr_group
            .EndUpdate()
        End With

        ' Fills Part_ComboBox's autocomplete from the "FamilyMember" source.
        Call Bind_AutoComplete(Part_ComboBox, "FamilyMember", False, False, "", True)
    End Sub


    ''' <summary>
    ''' 清空界面上内容
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form_Content() Handles CmdClear.Click
        With Me
            .Usernamebox.Text = ""
            .Usercodebox.Text = ""
            .Idcardbox.Text = ""
            .Usergroup_ComboBox.Text = ""
            .Part_ComboBox.Text = ""
            .Valid_ComboBox.Text = ""
            .Memodesku.Text = ""
            .BtnUserCardEdit.Visible = False
            .UserDataGrid.Visible = True
        End With
        DataToolRefresh.Enabled = True
        BtnDelUserFromGroup.Enabled = False
        DataToolPopUp.Enabled = False
        DataToolModify.Enabled = False

        ' All filter boxes are blank at this point, so Get_Select_Criteria returns no WHERE clause
        ' and every user row is reloaded.
        Call GetDataFromDb()
    End Sub

    Public Sub GetDataFromDb()
        Dim SQLstrseclect As String
        Dim data As Object
        Dim iCol As Integer
        Dim i As Integer
        Dim j As Integer
        Try

            '准备取数据
            SQLstrseclect = "Select * from tblUser"
            SQLstrseclect &= Get_Select_Criteria()
            '取到记录集
            Rs = DbConn.QueryExt(SQLstrseclect)
            ' The sort is applied after the query, so the grid rows come out in usercode order
            ' whatever order the SQL returns.
            Rs.Sort = "usercode asc"

            With UserDataGrid
                '表格属性
                .RowCount = Rs.RecordCount
                .ColumnCount = Rs.Fields.Count

                For iCol = 0 To .ColumnCount - 1
                    .Columns(iCol).HeaderCell.Value = Rs.Fields(iCol).Name
                Next iCol

                '用循环遍历记录集，把操作员信息写入网格
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1

                        data = Rs.Fields(j).Value

                        ' Empty database values are written as an empty string, so a cell never
                        ' holds a raw empty value.
                        If Is_Empty_Value(data) Then
                            data = ""
                        End If
                        .Rows(i).Cells(j).Value = data

                    Next j
                    Rs.MoveNext()
                Next i
            End With

            '关闭记录集
            Rs.Close()
            Rs = Nothing

            ' The connection is dropped right after the copy, so the grid holds a detached
            ' snapshot of the data.
            DbConn.DbDisconnect()

            With GridSetting
                .DataGridViewFormatSetting(UserDataGrid, "", False, -1, "")
                .Set_Data_YesOrNo_Display(UserDataGrid, 8, 8)
            End With

            '显示用户信息
            With UserDataGrid
                ' These fixed indexes rely on the column order that "Select *" returns from
                ' tblUser. If the table's columns change, the wrong columns get relabeled.
                .Columns(3).Frozen = True
                .Columns(4).HeaderText = "所属科室"
                .Columns(4).Width = 80
                .Columns(5).HeaderText = "描述"
                .Columns(5).Width = 80
            End With

            Call Set_Button_State()

        Catch ex As Exception
            MsgBox("检索用户记录发生意外错误:" & ex.Message, MsgBoxStyle.Exclamation, "检索记录错误")
        End Try

    End Sub


    Private Function Get_Select_Criteria() As String
        Dim strout As String
        Dim bValid As Boolean
        Dim criteria As Object
        Dim c_username As Object
        Dim c_usercode As Object
        Dim c_idcard As Object
        Dim c_group As Object
        Dim c_part As Object
        Dim c_valid As Object
        Dim c_desc As Object

        c_username = Get_Ctrl_Value(Usernamebox)
        c_usercode = Get_Ctrl_Value(Usercodebox)
        c_idcard = Get_Ctrl_Value(Idcardbox)
        c_group = Usergroup_ComboBox.Text
        c_part = Part_ComboBox.Text
        c_valid = Valid_ComboBox.Text
        c_desc = Get_Ctrl_Value(Memodesku)

        '搜索用户信息
        criteria = ""

        ' Each filled filter adds a clause ending in " and ", and single quotes are doubled. For
        ' example, a username of li gives "(username like '%li%') and ".
        If Not Is_Empty_Value(c_username) Then
            criteria &= "(username like '%" & Replace(CStr(c_username), "'", "''") & "%') and "
        End If

        If Not Is_Empty_Value(c_usercode) Then
            criteria &= "(usercode='" & Replace(CStr(c_usercode), "'", "''") & "') and "
        End If

        If Not Is_Empty_Value(c_idcard) Then
            criteria &= "(idcard='" & Replace(CStr(c_idcard), "'", "''") & "') and "
        End If

        If Not Is_Empty_Value(c_group) Then
            criteria &= "(USERGROUP='" & Replace(CStr(c_group), "'", "''") & "') and "
        End If

        If Not Is_Empty_Value(c_part) Then
            criteria &= "(PART='" & Replace(CStr(c_part), "'", "''") & "') and "
        End If

        If Not Is_Empty_Value(c_valid) Then
            ' Only the exact text 可用 maps to True; any other non-empty text filters on False. The
            ' Boolean is concatenated as True or False.
            If c_valid = "可用" Then
                bValid = True
            Else
                bValid = False
            End If
            criteria &= "(valid=" & bValid & ") and "
        End If

        If Not Is_Empty_Value(c_desc) Then
            criteria &= "(desc='" & Replace(CStr(c_desc), "'", "''") & "') and "
        End If

        If Not Is_Empty_Value(criteria) Then
            ' Cuts the trailing " and " (5 characters). For example, "(usercode='7') and " becomes
            ' " where (usercode='7')".
            criteria = Strings.Left(CStr(criteria), Len(criteria) - 5)
            criteria = " where " & criteria
        End If

        strout = CStr(criteria)
        Return strout
    End Function

End Class
