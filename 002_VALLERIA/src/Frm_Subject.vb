Partial Public Class Frm_Subject
    Inherits System.Windows.Forms.Form

    Private Sub LoadComboItems()

        With Me.cboAnalyticalType

            .BeginUpdate()

            ' The item list is one text entry split on a separator held in another entry.
            Dim aryTmp1() As String = _
                Split(TextData.TextTable.GetText(733296), TextData.TextTable.GetText(733314))

            .DataSource = aryTmp1

            .EndUpdate()

        End With

        With Me.cboSubjectName

            .BeginUpdate()

            Dim aryTmp2() As String = _
                Split(TextData.TextTable.GetText(733320), TextData.TextTable.GetText(733336))

            .DataSource = aryTmp2

            .EndUpdate()

        End With

    End Sub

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

        ' The filters are cleared before reloading, so the query returns the full list.
        GetDataFromDb()

    End Sub


    Private Sub ModifySelectedRecord()

        Try

            ' The general access check runs first and also triggers the denied handling. The
            ' per-command right that follows is looked up by the button and form names, so
            ' renaming either changes the lookup.
            Dim bAccess_Forbidden As Boolean = _
                Not User_Operation_Allowed(Me.Name)

            If bAccess_Forbidden Then

                MsgBox(TextData.TextTable.GetText(733342), _
                        MsgBoxStyle.Exclamation, _
                        TextData.TextTable.GetText(733398))

                SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), "")

                Exit Sub

            End If

            bAccess_Forbidden = Not _
                UserInfo.User_Cmd_Operation_Allowed(Me.ToolButton2.Name, Me.Name)

            If bAccess_Forbidden Then

                MsgBox(TextData.TextTable.GetText(733414), _
                       MsgBoxStyle.Exclamation, _
                       TextData.TextTable.GetText(733444))

                Exit Sub

            End If

            DataViewTable()

            Open_Modify_Form()

        Catch ex As Exception

            MsgBox(TextData.TextTable.GetText(733460) & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   TextData.TextTable.GetText(733496))

        End Try

    End Sub


    Public Sub GetDataFromDb()

        Dim SQLString As String

        Dim tmpValue As Object

        Dim i As Integer, y As Integer, x As Integer

        Dim isBubbledRcd As Boolean

        Try

            SQLString = GetSqlText(TextData.TextTable.GetText(733512)) & _
                        SQLStatement()

            Rs = DbConn.QueryExt(SQLString)

            Rs.Sort = TextData.TextTable.GetText(733568)

            ' The grid is sized from RecordCount before the loop, and each row advances the
            ' recordset once. RecordCount must be the real row count here.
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

                        ' Null or empty field values are shown as an empty cell.
                        isBubbledRcd = IsNullOrEmptyValue(tmpValue)

                        If isBubbledRcd Then

                            tmpValue = ""

                        End If

                        .Rows(y).Cells(x).Value = tmpValue

                    Next

                    Rs.MoveNext()

                Next

            End With

            Rs.Close()

            Rs = Nothing

            DbConn.DbDisconnect()

            With DataGridViewSetting

                .DataGridViewFormatSetting( _
                                        dgvSubject, _
                                        TextData.TextTable.GetText(733594), _
                                        True, _
                                        -1, _
                                        TextData.TextTable.GetText(733650))

                ' Column indexes here follow the field order of the query, so reordering its
                ' fields shifts these formats.
                .Set_Number_Right_Display(dgvSubject, 5, 6)

                .Set_Data_YesOrNo_Display(dgvSubject, 7, 7)

            End With

            With dgvSubject

                ' Freezing column 4 also freezes every column to its left, so columns 0–4 stay in
                ' view when scrolling sideways.
                .Columns(4).Frozen = True

            End With

            RefreshStatus()

        Catch ex As Exception

            MsgBox(TextData.TextTable.GetText(733658) & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   TextData.TextTable.GetText(733694))

            Return

        End Try

    End Sub


    Private Function SQLStatement() As String

        ' Doubling single quotes keeps the typed text inside its SQL string literal, for example
        ' O'Brien becomes O''Brien.
        Dim tmpStr1 As String = Replace(Me.txtItemCode.Text, "'", "''")

        Dim tmpStr2 As String = Replace(Me.cboSubjectName.Text, "'", "''")

        ' This text is never concatenated into the SQL; only CStr of the derived Boolean ("True"
        ' or "False") is, so it needs no quote doubling.
        Dim tmpStr3 As String = Me.cboAnalyticalType.Text

        Dim tmpStr4 As String = Get_Control_Value(Me.txtSearchText)

        Dim IsDisableFlag_Checked As Boolean = Me.chkDisableFlag.Checked

        Dim IsEnableFlag_Checked As Boolean = Me.chkEnableFlag.Checked

        Dim tmpFlag As Boolean

        Dim SQLString As String = ""

        If Not IsNullOrEmptyValue(tmpStr1) Then

            ' The status checkboxes only take effect together with an item code. If both are
            ' checked, the disable branch wins.
            If IsDisableFlag_Checked Then

                SQLString = SQLString & _
                            TextData.TextTable.GetText(733710) & _
                            tmpStr1 & _
                            TextData.TextTable.GetText(733764)

            ElseIf IsEnableFlag_Checked Then

                SQLString = SQLString & _
                            TextData.TextTable.GetText(733782) & _
                            tmpStr1 & _
                            TextData.TextTable.GetText(733844)

            Else

                SQLString = SQLString & _
                            TextData.TextTable.GetText(733860) & _
                            tmpStr1 & _
                            TextData.TextTable.GetText(733908)

            End If

        End If

        If Not IsNullOrEmptyValue(tmpStr2) Then

            SQLString = SQLString & _
                        TextData.TextTable.GetText(733924) & _
                        tmpStr2 & _
                        TextData.TextTable.GetText(733960)

        End If

        If Not IsNullOrEmptyValue(tmpStr3) Then

            ' Any type text other than this one entry, including free-typed text, filters as
            ' False.
            If tmpStr3 = TextData.TextTable.GetText(733976) Then

                tmpFlag = True

            Else

                tmpFlag = False

            End If

            SQLString = SQLString & _
                        TextData.TextTable.GetText(733984) & _
                        CStr(tmpFlag) & _
                        TextData.TextTable.GetText(734034)

        End If

        If Not IsNullOrEmptyValue(tmpStr4) Then

            SQLString &= ModFunction.BuildCondition(TextData.TextTable.GetText(734048), tmpStr4) & _
                         TextData.TextTable.GetText(734096)

        End If

        If Not IsNullOrEmptyValue(SQLString) Then

            ' Drops the last 5 characters, so whichever condition was appended last must end with
            ' exactly 5 characters of joiner text. Changing the length of any closing text entry
            ' breaks the final SQL.
            SQLString = Strings.Left(SQLString, Len(SQLString) - 5)

            ' The leading text is added only when at least one filter produced a condition. With
            ' no filters this returns "", and the base query runs unfiltered.
            SQLString = TextData.TextTable.GetText(734110) & SQLString

        End If

        Return SQLString

    End Function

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

                If .SelectedRows.Count < 1 Then

                    MsgBox(TextData.TextTable.GetText(734124), _
                           MsgBoxStyle.Exclamation, _
                           TextData.TextTable.GetText(734148))

                    Exit Sub

                End If

                ' Only the first selected row is opened. Its cell 0, the first field of the query,
                ' is passed as the record id.
                Frm_Subject_Edit.ItemId = CStr(.SelectedRows(0).Cells(0).Value)

                Frm_Subject_Edit.MyParentForm = Me

                FormTools.modFormTools.ShowChildForm(Frm_Subject_Edit)

            End With

        Catch ex As Exception

            MsgBox(TextData.TextTable.GetText(734164) & ex.Message, _
                   MsgBoxStyle.Exclamation, _
                   TextData.TextTable.GetText(734200))

        End Try

    End Sub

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

    Private Sub RefreshStatus()
        SelectFirstRow()
    End Sub

End Class
