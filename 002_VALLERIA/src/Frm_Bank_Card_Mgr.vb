' Manages a bank card list form backed by an ADODB recordset. Startup fills the card type and
' state combos from pipe-separated lists and the bank combo from a query, then resets the filters
' and loads the grid. A query builds SQL from the date range and filter conditions, then copies
' the recordset into the DataGridView cell by cell. The shared `_bs` recordset is closed and
' `g_oDb` is disconnected after each read. Modifying a row first checks system readiness and then
' user permission.
#Region "Imports"
Imports ADODB
#End Region
Partial Public Class Frm_Bank_Card_Mgr
    Inherits System.Windows.Forms.Form

#Region "函数"

    ''' <summary>
    ''' The checks run in order: system readiness first, then the user's right to use the modify
    ''' command on this form. `DataViewTable` and `Open_Modify_Form` run only when both checks pass.
    ''' </summary>
    Private Sub Modify_Selected_Record()
        Try
            If Not Is_System_Ready() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Handle_System_Not_Ready()
                Exit Sub
            End If
            If Not g_oUser.User_Cmd_Operation_Allowed(DataToolModify_Modify.Name, Me.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            DataViewTable()
            Open_Modify_Form()
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Binds each combo to a string array, with `BeginUpdate` and `EndUpdate` around each
    ''' assignment to avoid repainting mid-change.
    ''' </summary>
    Private Sub Init_Combox_Datasource()
        Dim arrCardType() As Object
        Dim arrCardState() As Object
        Dim arrBankName() As Object
        Dim strSplit As String
        Dim sql As String
        Dim strBankName As String
        Dim cboBank As ComboBox
        Try
            cboBank = cboBankName
            strBankName = ""
            strSplit = "|"
            With cboCardType
                .BeginUpdate()
                arrCardType = Split(CardTypeListWithBlank, "|")
                .DataSource = arrCardType
                .EndUpdate()
            End With
            With cboCardState
                .BeginUpdate()
                arrCardState = Split(EnableListWithBlank, "|")
                .DataSource = arrCardState
                .EndUpdate()
            End With
            sql = "select Member_Name from M_Sys_Family order by Member_Id"
            _bs = g_oDb.QueryExt(sql)
            If _bs.EOF Then
                _bs.Close()
                _bs = Nothing
                g_oDb.DbDisconnect()
                ' VB `Split` on an empty string returns one empty element, so the bank combo still
                ' gets a single blank choice when the table has no rows.
                arrBankName = Split("", strSplit)
                With cboBank
                    .BeginUpdate()
                    .DataSource = arrBankName
                    .EndUpdate()
                End With
            Else
                Do While Not _bs.EOF
                    ' Each name is prefixed with the separator, so the built string starts with
                    ' "|". For names A and B, "|A|B" splits to {"", "A", "B"}, which gives a blank
                    ' first choice.
                    strBankName &= strSplit & _bs.Fields(0).Value
                    _bs.MoveNext()
                Loop
                _bs.Close()
                _bs = Nothing
                g_oDb.DbDisconnect()
                arrBankName = Split(strBankName, strSplit)
                With cboBank
                    .BeginUpdate()
                    .DataSource = arrBankName
                    .EndUpdate()
                End With
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub Init_Form_State()
        With Me
            ' The default range is the last six months up to today; `GetDataFromDb` then runs with
            ' these defaults.
            .txtBeginDate.Value = DateAdd(DateInterval.Month, -6, Today)
            .txtEndDate.Value = Today
            .rbNotUpload.Checked = True
            .txtCardNo.Text = ""
            .txtUserName.Text = ""
            .txtIdNo.Text = ""
            .cboBankName.Text = ""
            .cboCardState.Text = ""
            .cboCardType.Text = ""
            .txtRemark.Text = ""
            .pnlEdit.Visible = False
            .DtGridv.Visible = True
            DataToolQuery.Enabled = True
            DataToolSave.Enabled = False
            DataToolCancel.Enabled = False
            DataToolUpload.Enabled = False
        End With
        GetDataFromDb()
    End Sub

    '_bs记录数据库
    Public Sub GetDataFromDb()
        Dim BeginDate As Date ' 保存起始日期的变量
        Dim EndDate As Date
        Dim sql As String    '保存SQL语句的字符串
        Dim strWhere As String
        Dim i As Integer    '定义临时变量
        Dim ColDateNow As Object
        Dim ColMinRow As Integer
        Dim ColMinCol As Integer

        Try
            ' 获取用户输入的起始查询日期和结束日期
            BeginDate = txtBeginDate.Value
            EndDate = txtEndDate.Value
            ' The difference is positive only when the begin date is after the end date. For
            ' example, begin on the 10th and end on the 5th gives 5, and both pickers are reset to
            ' the six-month default before the condition is built.
            If DateDiff(DateInterval.Day, EndDate, BeginDate) > 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtBeginDate.Value = DateAdd(DateInterval.Month, -6, Today)
                txtEndDate.Value = Today
            End If

            strWhere = Get_Query_Condition()
            sql = Get_Sql_Text("BankCardQuery") & strWhere

            ' 执行 SQL 语句并保存查询结果到 _bs 记录集
            _bs = g_oDb.QueryExt(sql)
            _bs.Sort = ""
            With DtGridv
                ' 获取 _bs 记录集的行列数属性值，并保存到相应的控件中
                .RowCount = _bs.RecordCount
                .ColumnCount = _bs.Fields.Count

                ' 循环将 _bs 记录集中的内容填充到 DataGridView 控件中
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderCell.Value = _bs.Fields(i).Name
                Next
                For ColMinRow = 0 To .RowCount - 1
                    For ColMinCol = 0 To .ColumnCount - 1
                        ColDateNow = _bs.Fields(ColMinCol).Value
                        ' Null or empty field values are shown as blank text.
                        If Is_Null_Or_Empty(ColDateNow) Then
                            ColDateNow = ""
                        End If
                        .Rows(ColMinRow).Cells(ColMinCol).Value = ColDateNow
                    Next
                    _bs.MoveNext()    '向后移动
                Next
            End With

            ' The recordset and connection are released right after the copy, so the formatting
            ' below works only on grid contents.
            _bs.Close() '关闭数据库
            _bs = Nothing
            g_oDb.DbDisconnect()

            'mark:数据格式化设置
            With g_octlsDataGridViewSetting
                .DataGridViewFormatSetting(DtGridv, "", False, -1, "")
                ' Columns are formatted by fixed index, so this depends on the column order of the
                ' `BankCardQuery` SQL.
                .Set_Number_Right_Display(DtGridv, 4, 4)
                .Set_Data_YesOrNo_Display(DtGridv, 12, 12)
                .DataGridViewColFormat(DtGridv, "", 1, -1)
            End With

            If Is_Null_Or_Empty(strWhere) Then
                sql &= ""
            Else
                sql &= ""
            End If
            sql &= ""
            ' Stores the query text with the grid for later use by `Set_Grid_Sql`.
            Set_Grid_Sql(DtGridv, sql, False)
            With DtGridv
                ' Freezing column 3 keeps it and every column to its left in place during
                ' horizontal scrolling.
                .Columns(3).Frozen = True
            End With

            ' Runs last, after the grid is filled and formatted.
            Re_Query_Focus_Combox_DatasourceDM()

        Catch ex As Exception
            '出现任何错误弹出消息提示框
            MsgBox("查询数据出错！" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub
#End Region
End Class
