' Loads note records from the database into this form and shows them. LoadFormData prepares the
' controls, fills Label2 from a query for the current year (with a fallback query when that finds
' no row), then calls GetDataFromDb to show the note for the picked date. GetYMDataFromDb instead
' lists every record whose date starts with a given year-month text in the DataView grid and
' switches the buttons. All three methods share GlobalDefinitions.Rs and DatabaseLink, and each
' closes the recordset and disconnects after its query.
Imports VALLERIA.SharedState
Partial Public Class Frm_NoteAffairInfo
    Inherits Form

    ''' <summary>
    ''' Set by GetDataFromDb to the note text it loaded, which is empty when no row matched.
    ''' </summary>
    Private loadedNoteInfo As Object
    ''' <summary>
    ''' Set by GetDataFromDb to the picker date that the loaded note belongs to.
    ''' </summary>
    Private loadedNoteDate As Object
    ''' <summary>
    ''' True while LoadFormData fills the controls. It is cleared before the calls at the end of the
    ''' setup.
    ''' </summary>
    Private isFillingData As Boolean
    ''' <summary>
    ''' Cleared by GetYMDataFromDb once a month has been listed.
    ''' </summary>
    Private isDiagnoseShown As Boolean

    Private Sub LoadFormData()
        Try
            ' Raised before any control is changed, and lowered only after tOndGXW8wWA has run.
            isFillingData = True

            Dim strSql As Object
            Dim rcdCreateDate As Object
            Dim tbCreateDate As TextBox

            ' txtContent gets gray placeholder text.
            tbCreateDate = txtContent
            tbCreateDate.Text = "示例单位名称"
            tbCreateDate.ForeColor = Color.Gray
            tbCreateDate = Nothing

            ' Stays empty when neither query returns a row, so Label2 is then blank.
            rcdCreateDate = ""

            ' The current year number is appended to the end of the query text.
            strSql = StringLookup.HiddenStringTable.GetHiddenText(626106) & Year(Today)
            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(strSql)

            ' No row for the current year, so the second query is tried.
            If GlobalDefinitions.Rs.EOF Then
                strSql = StringLookup.HiddenStringTable.GetHiddenText(626260)
                GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(strSql)
            End If

            If Not GlobalDefinitions.Rs.EOF Then
                ' Only the first row's field is used.
                rcdCreateDate = GlobalDefinitions.Rs.Fields(StringLookup.HiddenStringTable.GetHiddenText(626362)).Value
            End If

            ' The shared recordset is released here, so the next method can put its own query in
            ' Rs.
            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()

            ' A DBNull or empty value becomes "", so Label2 always gets a string.
            If AppModules.AppFunctions.IsEmptyOrDbNull(rcdCreateDate) Then
                rcdCreateDate = ""
            End If

            plSdG4kyOBb()

            ' Resets the form to single-date entry, which is the opposite of the state
            ' GetYMDataFromDb leaves.
            With Me
                .DateTimePicker1.Value = Today
                .txtNoteInfo.Text = ""
                .Label2.Text = rcdCreateDate
                .DataView.Visible = False
                .DateTimePicker1.Enabled = True
                .CmdSave.Visible = True
                .cmdNewNote.Visible = False
            End With

            tOndGXW8wWA()

            isFillingData = False

            ' These two run after isFillingData is False.
            JS1dGt3l1Ab()
            uRedGaOxPiS()

            '----获取表单数据
            GetDataFromDb()

        Catch ex As Exception
            ' If an error happens here, GetDataFromDb is not reached.
            MsgBox("窗体获取数据发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "系统提示")
            Exit Sub
        End Try

    End Sub

    '---获取相关年月份的数据
    Public Sub GetYMDataFromDb(ByVal strYearMonth)

        Try

            Dim rcdDate As Object = ""
            Dim strDateInfo As Object = ""
            Dim fldValue As Object
            Dim loops As Integer
            Dim rowsLohs As Integer
            Dim colsLohs As Integer
            Dim rowLoop As Integer
            Dim colLoop As Integer

            '----获取记录数
            Dim strSql As String
            ' The date is converted with style 23 (yyyy-mm-dd), so a prefix "yyyy-mm" matches
            ' every day of that month. Appending "" turns Nothing into an empty string, and single
            ' quotes are doubled.
            strSql = "SELECT * " & _
                     "FROM TPS_IPR_NoteAffairInfo " & _
                     "WHERE convert(nvarchar(10),dInfluenceDate,23) like '" & Replace(strYearMonth & "", "'", "''") & _
                     "%' AND rid =htgjdwjz(626362) "

            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(strSql)

            '-----设置datagridview行数
            Dim dtgView As DataGridView

            dtgView = DataView

            ' One grid row is made for each record. One extra column is added beyond the fields to
            ' hold the action cell.
            dtgView.RowCount = GlobalDefinitions.Rs.RecordCount
            dtgView.ColumnCount = GlobalDefinitions.Rs.Fields.Count + 1

            '------设置filed名称
            For loops = 0 To dtgView.ColumnCount - 2
                ' The loop runs to ColumnCount-2, which covers exactly Fields.Count columns and
                ' leaves the last one for "操作".
                dtgView.Columns(loops).HeaderCell.Value = GlobalDefinitions.Rs.Fields(loops).Name
            Next

            dtgView.Columns(dtgView.ColumnCount - 1).HeaderCell.Value = "操作"

            '----starts the fields assignment
            For rowsLohs = 0 To dtgView.RowCount - 1

                For colsLohs = 0 To dtgView.ColumnCount - 2

                    ' Reads from the current record. MoveNext at the end of each row moves to the
                    ' next record, so rows match record order.
                    fldValue = GlobalDefinitions.Rs.Fields(colsLohs).Value

                    If AppModules.AppFunctions.IsEmptyOrDbNull(fldValue) Then
                        fldValue = ""
                    End If

                    ' Long values are cut off. A 250-character value is shown as its first 200
                    ' characters plus "...", 203 in all.
                    If Len(fldValue) > 200 Then
                        fldValue = Mid(fldValue, 1, 200) & "..."
                    End If

                    dtgView.Rows(rowsLohs).Cells(colsLohs).Value = fldValue

                Next

                '----添加操作列
                dtgView.Rows(rowsLohs).Cells(dtgView.ColumnCount - 1).Value = "" '查看，编辑，删除提示信息。

                GlobalDefinitions.Rs.MoveNext()

            Next

            dtgView = Nothing

            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()

            '----格式设置
            Dim dtGridFormat As clsDataGridViewSetting

            dtGridFormat = GlobalDefinitions.DataGridViewSetting

            ' The shared setting object formats the grid first. The fixed settings below are
            ' applied after it and override it.
            dtGridFormat.DataGridViewFormatSetting(DataView, "TPS_IPR_NoteAffairInfo", False, -1, StringLookup.HiddenStringTable.GetHiddenText(626736))
            dtGridFormat.DataGridViewColFormat(DataView, "TPS_IPR_NoteAffairInfo", 0, -1)

            dtGridFormat = Nothing

            '-----设置固定格式
            Dim dtgFormatView As DataGridView

            dtgFormatView = DataView

            ' Every row is set to 30 pixels high.
            For rowLoop = 0 To dtgFormatView.RowCount - 1

                '----设置行高
                dtgFormatView.Rows(rowLoop).Height = 30

            Next

            ' The first column is 160 pixels wide and the action column is 60.
            dtgFormatView.Columns(0).Width = 160
            dtgFormatView.Columns(dtgFormatView.ColumnCount - 1).Width = 60

            ' The data columns are left-aligned, black, 9pt. The action column is set apart below:
            ' centered, red, bold and underlined, 11pt.
            For colLoop = 0 To dtgFormatView.ColumnCount - 2

                '----格式设置左对齐
                dtgFormatView.Columns(colLoop).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                dtgFormatView.Columns(colLoop).DefaultCellStyle.ForeColor = Color.Black
                dtgFormatView.Columns(colLoop).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Regular)

            Next

            dtgFormatView.Columns(dtgFormatView.ColumnCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dtgFormatView.Columns(dtgFormatView.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Red
            dtgFormatView.Columns(dtgFormatView.ColumnCount - 1).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 11, FontStyle.Bold Or FontStyle.Underline)

            '----列冻结
            dtgFormatView.Columns(2).Frozen = True

            ' The grid becomes visible. LoadFormData hid it.
            dtgFormatView.Visible = True

            '----初始化控件参数
            dtgFormatView = Nothing

            '----查询窗体
            Dim stdMDIChildForm As Frm_NoteAffairInfo

            stdMDIChildForm = Me

            ' After a month is listed, date picking is disabled and cmdNewNote replaces
            ' CmdSave. This reverses the state set at load.
            stdMDIChildForm.DateTimePicker1.Enabled = False
            stdMDIChildForm.CmdSave.Visible = False
            stdMDIChildForm.cmdNewNote.Visible = True
            stdMDIChildForm = Nothing

            isDiagnoseShown = False

        Catch ex As Exception
            MsgBox("读取服药信息数据发生错误:" & ex.Message, MsgBoxStyle.Exclamation, "系统提示")
            Exit Sub
        End Try

    End Sub

    '---获取当前日期的表单数据
    Public Sub GetDataFromDb()

        Try

            Dim strSql As String
            Dim strNoteInfo As Object = ""
            Dim strOtherInfo As Object = ""
            Dim colorValue As Object
            Dim dateValue As Object
            Dim clrBack As Color = Color.White

            colorValue = ""
            ' The date of the note comes from the picker, not from the grid.
            dateValue = DateTimePicker1.Value

            ' The query text is built around the picker date, formatted by FormatDateByPattern.
            strSql = StringLookup.HiddenStringTable.GetHiddenText(626828) & _
                     AppModules.AppFunctions.FormatDateByPattern(CStr(dateValue), StringLookup.HiddenStringTable.GetHiddenText(626914)) & _
                     StringLookup.HiddenStringTable.GetHiddenText(626938)

            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(strSql)

            With GlobalDefinitions.Rs
                ' With no row, the note text and color stay "", so the box is emptied and left
                ' white.
                If Not .EOF Then
                    strNoteInfo = .Fields(StringLookup.HiddenStringTable.GetHiddenText(626944)).Value
                    strOtherInfo = .Fields(StringLookup.HiddenStringTable.GetHiddenText(626966)).Value
                    colorValue = .Fields(StringLookup.HiddenStringTable.GetHiddenText(626994)).Value
                End If
            End With

            ' A snapshot of what was shown, paired with the date it came from.
            loadedNoteInfo = strNoteInfo
            loadedNoteDate = dateValue

            txtNoteInfo.Rtf = strNoteInfo

            '----设置背景色
            If Not AppModules.AppFunctions.IsEmptyOrDbNull(colorValue) Then
                ' The stored integer is a Win32 color value, so 255 gives pure red.
                clrBack = ColorTranslator.FromWin32(CInt(colorValue))
            End If

            ' The box falls back to white when no color is stored.
            txtNoteInfo.BackColor = clrBack

            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()

        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(627020) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(627056))
        End Try

    End Sub

End Class
