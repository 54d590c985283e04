' Lets the user search stored patient notes and add new ones. The search button reads a keyword
' and the selected tree node's Name and passes them to queryNoteFromDb. That method builds a
' filtered SELECT on std_note and copies the recordset into DataGridView1 with an extra attachment
' column. It then closes the connection and formats the grid. The add button checks registration,
' switches the form from list mode to editing mode, and hands the date, attachment text, note
' text, RTF and back colour to inserDataToDb. DirectorySearch lists the files in a folder that
' match a wildcard pattern.
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared after each successful query load.
    ''' </summary>
    Private isNoteEdited As Boolean

    ''' <summary>
    ''' 查询病人记录
    ''' </summary>
    ''' <remarks>遍历查询并更新DataGridView1的数据，显示查询的病人记录</remarks>
    Public Sub queryNoteFromDb(ByVal strYear, ByVal strYearMonth, ByVal filterStr)
        Dim strSQL, strWhere As String
        Dim cellValue As Object
        Dim K, J, L, i, col As Integer
        Try
            Dim day, att As String
            day = "" : att = ""

            '设置strSQL中的查询语句
            strWhere = ""
            strSQL = "SELECT * FROM std_note"
            ' Each filter adds a "like" clause ending in " and ", with single quotes doubled so
            ' the value stays inside the SQL string literal. For example, a month value of abc
            ' gives "day like 'abc%' and ".
            If Not IsNullOrEmptyStr(strYear) Then
                strWhere = "day like '" & Replace(CStr(strYear), "'", "''") & "%' and "
            End If
            If Not IsNullOrEmptyStr(strYearMonth) Then
                strWhere &= "day like '" & Replace(CStr(strYearMonth), "'", "''") & "%' and "
            End If
            If Not IsNullOrEmptyStr(filterStr) Then
                strWhere &= "note_text like '%" & Replace(CStr(filterStr), "'", "''") & "%' and "
            End If
            ' Removes the last five characters, which are the trailing " and ". Both WHERE and
            ' ORDER BY day DESC are added only when at least one filter is present.
            If Not IsNullOrEmptyStr(strWhere) Then
                strWhere = Strings.Left(strWhere, Len(strWhere) - 5)
                strSQL = strSQL & " WHERE " & strWhere & " ORDER BY day DESC;"
            End If

            Rs = ADO.QueryExt(strSQL)

            With DataGridView1
                '添加DataGridView1的行数
                .RowCount = Rs.RecordCount
                ' One column per field plus one more for the attachment marker, which is why the
                ' loops stop at ColumnCount - 2.
                .ColumnCount = Rs.Fields.Count + 1

                '给DataGridView1加表头列
                For K = 0 To .ColumnCount - 2
                    .Columns(K).HeaderCell.Value = Rs.Fields(K).Name
                Next
                '添加DataGridView1的“附件”列
                .Columns(.ColumnCount - 1).HeaderCell.Value = "附件"

                '遍历数据库，读取病人记录并更新DataGridView1的数据
                For J = 0 To .RowCount - 1
                    For L = 0 To .ColumnCount - 2
                        cellValue = Rs.Fields(L).Value
                        ' Null or empty field values are shown as an empty string.
                        If IsNullOrEmptyStr(cellValue) Then
                            cellValue = ""
                        End If
                        ' Long values are cut to their first 200 characters with "..." appended,
                        ' so a 250-character note is shown as 203 characters.
                        If Len(cellValue) > 200 Then
                            cellValue = Mid(CStr(cellValue), 1, 200) & "..."
                        End If
                        .Rows(J).Cells(L).Value = cellValue
                    Next
                    ' Every loaded row gets the same marker in the attachment column.
                    .Rows(J).Cells(.ColumnCount - 1).Value = "有"
                    Rs.MoveNext()
                Next
            End With

            ' The recordset is released and the connection closed before formatting, because the
            ' remaining steps touch only the grid.
            Rs.Close()
            Rs = Nothing
            Call ADO.DbDisconnect()

            'DataGridView1的标格式设置
            With dgvSetting
                .DataGridViewFormatSetting(DataGridView1, "DataGridView1", False, -1, "DateTime")
                .DataGridViewColFormat(DataGridView1, "day", 0, -1)
            End With

            With DataGridView1
                ' Fixed 30-pixel rows; the first column is 160 wide and the attachment column 60
                ' wide.
                For i = 0 To .RowCount - 1
                    .Rows(i).Height = 30
                Next
                .Columns(0).Width = 160
                '设置附件列格式
                .Columns(.ColumnCount - 1).Width = 60
                For col = 0 To .ColumnCount - 2
                    .Columns(col).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                    .Columns(col).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
                    .Columns(col).DefaultCellStyle.Font = New System.Drawing.Font(Me.Font.FontFamily, 9.0!, System.Drawing.FontStyle.Regular)
                Next
                .Columns(.ColumnCount - 1).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .Columns(.ColumnCount - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                .Columns(.ColumnCount - 1).DefaultCellStyle.Font = New System.Drawing.Font(Me.Font.FontFamily, 11.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)

                '冻结DataGridView1的列
                .Columns(2).Frozen = True
                .Visible = True
            End With

            ' Puts the form in list mode, the reverse of the switch made in Btn_note_add_Click.
            With Me
                .DateTimePicker1.Enabled = False
                .Menu_PicHidden.Visible = False
                .Menu_PicShow.Visible = True
            End With

            ' The grid now shows freshly loaded data, so the edited flag is cleared.
            isNoteEdited = False

        Catch ex As Exception
            ' Any failure is only reported, so the grid may be left partly filled.
            MsgBox("载入病历数据出现错误:" + ex.Message, MsgBoxStyle.Exclamation, "提示-载入病历数据错误")
        End Try

    End Sub

    ''' <summary>
    ''' 查询按钮搜索病历记录
    ''' </summary>
    ''' <remarks>查询按钮点击动作下查询病人的记录，调用queryNoteFromDb</remarks>
    Private Sub Btn_query_Click()
        Dim node As System.Windows.Forms.TreeNode
        Dim strYear As String
        Try
            Dim filterStr As String = ""
            Dim strYearMonth As String = ""
            strYear = ""

            filterStr = GetControlText(Txt_search)
            ' Gray text equal to the hint text is treated as the placeholder and means no keyword
            ' filter.
            If filterStr = "输入关键字搜索" And Txt_search.ForeColor = System.Drawing.Color.Gray Then
                filterStr = ""
            End If

            ' The year is always empty here, so only the selected node's Name narrows the day
            ' prefix.
            strYear = ""
            node = TreeView1.SelectedNode
            If Not node Is Nothing Then
                strYearMonth = node.Name
            End If

            Call queryNoteFromDb(strYear, strYearMonth, filterStr)

        Catch ex As Exception
            MsgBox("载入病历数据出现错误:" + ex.Message, MsgBoxStyle.Exclamation, "提示-载入病历数据错误")
        End Try

    End Sub

    ''' <summary>
    ''' 添加病人记录的按钮
    ''' </summary>
    ''' <remarks>添加按钮动作</remarks>
    Private Sub Btn_note_add_Click()
        Dim strRtf, strText As String
        Try
            ' Unregistered copies stop here before any form state changes.
            If product_code.Product_Is_Registration() = False Then
                MsgBox("尚未注册,无法使用软件录入病历信息，请与开发人员联系进行注册!", MsgBoxStyle.Exclamation, "提示信息-使用限制")
                Exit Sub
            End If

            With Me
                .DataGridView1.Visible = False
                .DateTimePicker1.Enabled = True
                .Menu_PicHidden.Visible = True
                .Menu_PicShow.Visible = False
            End With

            ' Called before Text and Rtf are read, so the values saved are those left after this
            ' call.
            Call rtfFilterUnOkChar()
            strText = RichTextBox1.Text
            strRtf = RichTextBox1.Rtf
            Call inserDataToDb(DateTimePicker1.Value, Txt_attach.Text, strText, strRtf, RichTextBox1.BackColor, False)

        Catch ex As Exception
            MsgBox("添加数据出现错误:" + ex.Message, MsgBoxStyle.Exclamation, "提示-添加数据错误")
        End Try

    End Sub

    ''' <summary>
    ''' 查询目录中的文件
    ''' </summary>
    ''' <param name="docFilePath">文件所在目录</param>
    ''' <param name="docExtension">文件扩展名筛选</param>
    ''' <returns>返回找到的文件名数组，未找到时返回空字符串</returns>
    Private Function DirectorySearch(ByVal docFilePath As String, Optional ByVal docExtension As String = "") As Object
        Dim docFName As String
        Dim fileNames() As String
        Dim fileCount As Integer
        Dim lastChar As String

        ' A trailing slash or backslash is removed so that joining with "/" gives exactly one
        ' separator.
        lastChar = Strings.Right(docFilePath, 1)
        If docExtension = "" Then
            docExtension = "*.*"
        End If
        Select Case lastChar
            Case "\", "/"
                docFilePath = Strings.Left(docFilePath, Len(docFilePath) - 1)
        End Select

        ' Makes element 0 exist even when no file matches, so the check below cannot go out of
        ' range.
        ReDim Preserve fileNames(0)
        docFName = Dir(docFilePath & "/" & docExtension, FileAttribute.Normal)
        Do While Len(docFName) > 0
            ' Grows the array by one for each match; two matching files end with fileCount 2 and
            ' indices 0 and 1.
            ReDim Preserve fileNames(fileCount)
            fileNames(fileCount) = docFName
            fileCount = fileCount + 1
            docFName = Dir()
        Loop

        ' Returns the array when at least one name was found and an empty string otherwise, so
        ' callers must test the type of the result.
        If Not fileNames(0) = "" Then
            DirectorySearch = fileNames
        Else
            DirectorySearch = ""
        End If
    End Function

End Class
