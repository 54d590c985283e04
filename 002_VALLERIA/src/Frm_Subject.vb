' Lists the rows of M_Sys_Item in a grid and lets the user narrow them by item-code prefix, name
' fragment, income or expense type, free search text and enable flag, then open the selected row
' in an edit form. The filter controls are read by SQLStatement, whose WHERE clause GetDataFromDb
' appends to the fixed column list before filling, formatting and freezing the grid and selecting
' its first row. ResetAndReload empties every filter and reloads, which yields the unfiltered
' list. ModifySelectedRecord passes two permission checks before handing the selected row's id to
' Frm_Subject_Edit. Read-only properties give descriptive names to the designer's generic
' controls.
Partial Public Class Frm_Subject
    Inherits System.Windows.Forms.Form

    Private Sub LoadComboItems()

        ' The leading comma puts an empty first item in the type list, so picking it leaves
        ' SQLStatement without a type condition.
        With Me.cboAnalyticalType

            ' BeginUpdate and EndUpdate suppress repainting while the data source is swapped.
            .BeginUpdate()

            Dim aryTmp1() As String = _
                Split(",收入,支出", ",")

            .DataSource = aryTmp1

            .EndUpdate()

        End With

        With Me.cboSubjectName

            .BeginUpdate()

            Dim aryTmp2() As String = _
                Split("", ",")

            .DataSource = aryTmp2

            .EndUpdate()

        End With

    End Sub

    ''' <summary>
    ''' Clears every filter, hides the edit panel, shows the grid and disables save, cancel and
    ''' delete, so the following reload runs with an empty WHERE clause and lists every subject.
    ''' </summary>
    Private Sub ResetAndReload()

        With Me

            .txtDetectionLimit.Text = ""

            .txtItemCode.Text = ""

            .cboSubjectName.Text = ""

            .cboAnalyticalType.Text = ""

            .txtSearchText.Text = ""

            .chkDisableFlag.Checked = False

            .chkEnableFlag.Checked = False

            .pnlEdit.Visible = False

            .dgvSubject.Visible = True

            btnSave.Enabled = False

            btnCancel.Enabled = False

            btnDelete.Enabled = False

        End With

        GetDataFromDb()

    End Sub


    ''' <summary>
    ''' Checks form-level access first and then access to ToolButton2; only the first refusal is
    ''' written to the system log, and either refusal stops before the edit form opens.
    ''' </summary>
    Private Sub ModifySelectedRecord()

        Try

            Dim bAccess_Forbidden As Boolean = _
                Not User_Operation_Allowed(Me.Name)

            If bAccess_Forbidden Then

                MsgBox("没有权限操作", _
                        MsgBoxStyle.Exclamation, _
                        "系统信息")

                SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), "没有权限")

                Exit Sub

            End If

            bAccess_Forbidden = Not _
                UserInfo.User_Cmd_Operation_Allowed(Me.ToolButton2.Name, Me.Name)

            If bAccess_Forbidden Then

                MsgBox("没有权限操作", _
                       MsgBoxStyle.Exclamation, _
                       "系统信息")

                Exit Sub

            End If

            DataViewTable()

            Open_Modify_Form()

        Catch ex As Exception

            MsgBox("修改科目时出错: " & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   "系统信息")

        End Try

    End Sub


    ' The subject list: the 13 fields of M_Sys_Item in table order (5 and 6 are shown as numbers,
    ' 7 as yes/no; cell 0 is the id the edit form opens).
    Private Const SubjectListSql As String = "select Item_Id as 科目编号, Item_Name as 科目名称, Parent_Item_Id as 上级科目编号, Item_Remark as 备注, Item_Type_Id as 科目类型, Max_Value as 最大金额, Sort_Height as 排序号, Warned_Flag as 已预警, Enable_Flag as 可用, Creator as 创建人, Create_Date as 创建日期, Modifier as 修改人, Modify_Date as 修改日期 from M_Sys_Item"

    ''' <summary>
    ''' Copies the recordset into the grid cell by cell instead of binding it: the grid is sized to
    ''' the record and field counts, headers take the SQL aliases, and null or empty values are
    ''' shown as empty text.
    ''' </summary>
    Public Sub GetDataFromDb()

        Dim SQLString As String

        Dim tmpValue As Object

        Dim i As Integer, y As Integer, x As Integer

        Dim isBubbledRcd As Boolean

        Try

            SQLString = SubjectListSql & _
                        SQLStatement()

            Rs = DbConn.QueryExt(SQLString)

            ' Sorting by the id alias orders rows by item code no matter how the database returns
            ' them.
            Rs.Sort = "科目编号"

            dgvSubject.RowCount = Rs.RecordCount

            dgvSubject.ColumnCount = Rs.Fields.Count

            With dgvSubject

                For i = 0 To .ColumnCount - 1 Step 1

                    .Columns(i).HeaderCell.Value = _
                               Rs.Fields(i).Name

                Next

                For y = 0 To .RowCount - 1 Step 1

                    For x = 0 To .ColumnCount - 1 Step 1

                        tmpValue = _
                                Rs.Fields(x).Value

                        isBubbledRcd = IsNullOrEmptyValue(tmpValue)

                        If isBubbledRcd Then

                            tmpValue = ""

                        End If

                        .Rows(y).Cells(x).Value = tmpValue

                    Next

                    ' Each grid row consumes exactly one record, so the cursor advances once per
                    ' outer loop.
                    Rs.MoveNext()

                Next

            End With

            Rs.Close()

            Rs = Nothing

            DbConn.DbDisconnect()

            With DataGridViewSetting

                ' Formatting is applied only after the grid is filled, because it works on the
                ' existing columns by index.
                .DataGridViewFormatSetting( _
                                        dgvSubject, _
                                        "Frm_Subject", _
                                        True, _
                                        -1, _
                                        "宋体")

                .Set_Number_Right_Display(dgvSubject, 5, 6)

                .Set_Data_YesOrNo_Display(dgvSubject, 7, 7)

            End With

            With dgvSubject

                ' Freezing column 4 keeps columns 0 through 4 (id to type) visible while the user
                ' scrolls horizontally.
                .Columns(4).Frozen = True

            End With

            RefreshStatus()

        Catch ex As Exception

            MsgBox("读取科目列表时出错: " & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   "系统信息")

            ' On failure the message is shown and the formatting and first-row selection are
            ' skipped.
            Return

        End Try

    End Sub


    ''' <summary>
    ''' Each condition ends with " and " (five characters), which is cut from the last one before "
    ''' where " is prefixed. Example: code "10" with the enabled option checked gives " where
    ''' Item_Id like '10%' and Enable_Flag = 1"; with no filters the result is empty.
    ''' </summary>
    Private Function SQLStatement() As String

        ' Single quotes in the code and name are doubled so they stay inside the SQL literal.
        Dim tmpStr1 As String = Replace(Me.txtItemCode.Text, "'", "''")

        Dim tmpStr2 As String = Replace(Me.cboSubjectName.Text, "'", "''")

        Dim tmpStr3 As String = Me.cboAnalyticalType.Text

        Dim tmpStr4 As String = Get_Control_Value(Me.txtSearchText)

        Dim IsDisableFlag_Checked As Boolean = Me.chkDisableFlag.Checked

        Dim IsEnableFlag_Checked As Boolean = Me.chkEnableFlag.Checked

        Dim tmpFlag As Boolean

        Dim SQLString As String = ""

        If Not IsNullOrEmptyValue(tmpStr1) Then

            ' The enable-flag options only take effect together with an item code; the disabled
            ' option is tested first.
            If IsDisableFlag_Checked Then

                SQLString = SQLString & _
                            "Item_Id like '" & _
                            tmpStr1 & _
                            "%' and Enable_Flag = 0 and "

            ElseIf IsEnableFlag_Checked Then

                SQLString = SQLString & _
                            "Item_Id like '" & _
                            tmpStr1 & _
                            "%' and Enable_Flag = 1 and "

            Else

                SQLString = SQLString & _
                            "Item_Id like '" & _
                            tmpStr1 & _
                            "%' and "

            End If

        End If

        If Not IsNullOrEmptyValue(tmpStr2) Then

            SQLString = SQLString & _
                        "Item_Name like '%" & _
                        tmpStr2 & _
                        "%' and "

        End If

        If Not IsNullOrEmptyValue(tmpStr3) Then

            ' Picking 收入 compares the type against 'SR' with True, and any other choice compares
            ' with False, so 支出 matches every type other than 'SR'.
            If tmpStr3 = "收入" Then

                tmpFlag = True

            Else

                tmpFlag = False

            End If

            SQLString = SQLString & _
                        "(Item_Type_Id = 'SR') = " & _
                        CStr(tmpFlag) & _
                        " and "

        End If

        If Not IsNullOrEmptyValue(tmpStr4) Then

            ' The search text is matched against the name joined with the remark, and ifnull turns
            ' a missing remark into empty text so the join does not become null.
            SQLString &= ModFunction.BuildCondition("Item_Name || ifnull(Item_Remark, '') like '%' || ", tmpStr4) & _
                         " || '%' and "

        End If

        If Not IsNullOrEmptyValue(SQLString) Then

            SQLString = Strings.Left(SQLString, Len(SQLString) - 5)

            SQLString = " where " & SQLString

        End If

        Return SQLString

    End Function

    ''' <summary>
    ''' Empties the same filter controls as ResetAndReload but leaves panel, grid, buttons and data
    ''' unchanged.
    ''' </summary>
    Private Sub ClearEditControls()
        ' set edit controls to empty
        With Me

            .cboAnalyticalType.Text = ""

            .txtSearchText.Text = ""

            .txtDetectionLimit.Text = ""

            .txtItemCode.Text = ""

            .cboSubjectName.Text = ""

            .chkDisableFlag.Checked = False

            .chkEnableFlag.Checked = False

        End With

    End Sub

    Public Sub Open_Modify_Form()

        Try

            With dgvSubject

                ' A row must be selected, because its first cell holds the id the edit form loads.
                If .SelectedRows.Count < 1 Then

                    MsgBox("请先选择要修改的科目!", _
                           MsgBoxStyle.Exclamation, _
                           "系统信息")

                    Exit Sub

                End If

                Frm_Subject_Edit.ItemId = CStr(.SelectedRows(0).Cells(0).Value)

                ' The edit form receives this form as its parent, along with the id as a string.
                Frm_Subject_Edit.MyParentForm = Me

                FormTools.modFormTools.ShowChildForm(Frm_Subject_Edit)

            End With

        Catch ex As Exception

            MsgBox("打开科目编辑窗口时出错: " & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   "系统信息")

        End Try

    End Sub

    ''' <summary>
    ''' The properties below give descriptive names to the designer controls; the filter and edit
    ''' code uses only these names.
    ''' </summary>
    Private ReadOnly Property dgvSubject() As DataGridView
        Get
            Return ResultGrid
        End Get
    End Property
    Private ReadOnly Property cboAnalyticalType() As ComboBox
        Get
            Return ComboBox1
        End Get
    End Property
    Private ReadOnly Property cboSubjectName() As ComboBox
        Get
            Return ComboBox2
        End Get
    End Property
    Private ReadOnly Property txtDetectionLimit() As TextBox
        Get
            Return HiddenTextBox
        End Get
    End Property
    Private ReadOnly Property txtItemCode() As TextBox
        Get
            Return TextBox1
        End Get
    End Property
    Private ReadOnly Property txtSearchText() As TextBox
        Get
            Return TextBox2
        End Get
    End Property
    ''' <summary>
    ''' Both flag controls are radio buttons, not check boxes, although their names start with chk.
    ''' </summary>
    Private ReadOnly Property chkDisableFlag() As RadioButton
        Get
            Return RadioButton1
        End Get
    End Property
    Private ReadOnly Property chkEnableFlag() As RadioButton
        Get
            Return RadioButton2
        End Get
    End Property
    Private ReadOnly Property pnlEdit() As GroupBox
        Get
            Return OptionGroupBox
        End Get
    End Property
    Private ReadOnly Property btnSave() As Button
        Get
            Return Button1
        End Get
    End Property
    Private ReadOnly Property btnCancel() As Button
        Get
            Return Button2
        End Get
    End Property
    Private ReadOnly Property btnDelete() As ToolStripButton
        Get
            Return ToolButton3
        End Get
    End Property

    ''' <summary>
    ''' After each reload the first grid row is selected.
    ''' </summary>
    Private Sub RefreshStatus()
        SelectFirstRow()
    End Sub

End Class
