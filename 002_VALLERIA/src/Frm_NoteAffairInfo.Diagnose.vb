' Loads a patient's diagnosis list into the DataView grid through the stored procedure
' pub_load_patient_diagnose. It has an 'in' mode, which may pass filter text from txtContent, and
' an 'out' mode, which takes no text. Both methods read the shared recordset
' SharedState.GlobalDefinitions.Rs, copy most of its fields into the grid and add two fixed label
' columns. They then close the recordset and disconnect before styling the grid. Each success sets
' isDiagnoseShown, and LoadOutDiagnose does nothing until that flag is true, so an 'in' load must
' succeed first.
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Private Sub LoadInDiagnose()
        Try
            Dim strParam As String = ""
            ' The base call always passes 0 and 'in'. A third argument is added only when the text
            ' box holds usable text.
            Dim strSql As String = "exec pub_load_patient_diagnose  0,'in'"
            Dim strContent As String = AppModules.AppFunctions.CleanControlText(txtContent)
            ' Text equal to that literal and drawn in gray is treated as the box's placeholder,
            ' not user input. It is cleared, so no parameter is sent.
            Dim flag As Boolean = (strContent = "出院诊断") And (txtContent.ForeColor = Color.Gray)

            If flag Then
                strContent = ""
            End If

            flag = Not AppModules.AppFunctions.IsEmptyOrDbNull(strContent)
            If flag Then
                ' The text is wrapped in caret marks inside a small element string. When the box
                ' is empty, strParam stays empty and the next check skips the append.
                strParam = " <RichTextBox 赋值= ""^" + strContent + "^"" />"
            End If

            flag = Not AppModules.AppFunctions.IsEmptyOrDbNull(strParam)
            If flag Then
                ' Single quotes are doubled so the parameter stays one SQL string literal. For
                ' example, the text ab'c becomes 'ab''c' inside the call.
                strSql = strSql + " , '" + strParam.Replace("'", "''") + "'"
            End If

            ' The result goes into the shared global recordset, so any other code that uses Rs is
            ' affected until it is closed below.
            SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(strSql)

            With DataView
                .RowCount = SharedState.GlobalDefinitions.Rs.RecordCount
                ' The grid is three columns narrower than the field count. With 10 fields,
                ' ColumnCount is 7: columns 0 to 4 take fields 1 to 5, and columns 5 and 6 become
                ' the label columns. Field 0 and fields 6 to 9 are never shown.
                .ColumnCount = SharedState.GlobalDefinitions.Rs.Fields.Count - 3

                '主要诊断
                For i = 0 To .ColumnCount - 3
                    .Columns(i).HeaderCell.Value = SharedState.GlobalDefinitions.Rs.Fields(i + 1).Name
                Next

                ' The last two columns hold the same fixed label on every row, not data.
                .Columns(.ColumnCount - 1).HeaderCell.Value = "【治疗】："
                .Columns(.ColumnCount - 2).HeaderCell.Value = "【检查】："

                ' Each grid row is filled by reading the current record and then moving the cursor
                ' forward once. The row count taken from RecordCount must therefore match the
                ' records actually returned.
                For m = 0 To .RowCount - 1
                    For n = 0 To .ColumnCount - 3
                        .Rows(m).Cells(n).Value = SharedState.GlobalDefinitions.Rs.Fields(n + 1).Value
                    Next
                    .Rows(m).Cells(.ColumnCount - 1).Value = "【治疗】："
                    .Rows(m).Cells(.ColumnCount - 2).Value = "【检查】："
                    SharedState.GlobalDefinitions.Rs.MoveNext()
                Next
            End With

            ' The recordset is released and the link closed before formatting, so the grid no
            ' longer depends on the database after this point.
            SharedState.GlobalDefinitions.Rs.Close()
            SharedState.GlobalDefinitions.Rs = Nothing
            SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()

            '设置列头
            With SharedState.GlobalDefinitions.DataGridViewSetting
                .DataGridViewFormatSetting(DataView, "DGVinDiagFormat", False, -1, "入院诊断")
            End With

            With DataView
                ' Freezing column 2 keeps the first three columns in place while scrolling. It
                ' needs at least three columns to exist.
                .Columns(2).Frozen = True
                .Visible = True
                .Columns(.ColumnCount - 1).Width = 80
                .Columns(.ColumnCount - 2).Width = 80

                For i = 0 To .ColumnCount - 3
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                    .Columns(i).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Regular)
                Next

                .Columns(.ColumnCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Blue
                ' Blue, bold, underlined and centred text makes the two label columns look like
                ' links, set apart from the black data columns.
                .Columns(.ColumnCount - 1).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Bold Or FontStyle.Underline)

                .Columns(.ColumnCount - 2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Blue
                .Columns(.ColumnCount - 2).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Bold Or FontStyle.Underline)
            End With

            ' Once diagnoses are shown, the date picker is locked and saving is hidden, and the
            ' new-note button is offered instead.
            With Me
                .DateTimePicker1.Enabled = False
                .CmdSave.Visible = False
                .cmdNewNote.Visible = True
            End With

            ' This is set only after every step above has succeeded, and LoadOutDiagnose checks
            ' it.
            isDiagnoseShown = True

        Catch ex As Exception
            MsgBox("加载入院诊断信息发生错误：" + ex.Message, MsgBoxStyle.Exclamation, "入院诊断")
            ' Rs is Nothing if the query itself failed or after the normal close, so this cleanup
            ' runs only while a recordset is still held.
            If SharedState.GlobalDefinitions.Rs IsNot Nothing Then
                SharedState.GlobalDefinitions.Rs.Close()
                SharedState.GlobalDefinitions.Rs = Nothing
                SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
            End If
        End Try
    End Sub


    Private Sub LoadOutDiagnose()
        Try
            ' Without an earlier successful diagnose load, the method returns silently, with no
            ' message and no change to the grid.
            If Not isDiagnoseShown Then
                Return
            End If

            ' Unlike the 'in' load, no filter text is ever added.
            Dim strSql As String = "exec pub_load_patient_diagnose  0,'out'"

            SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(strSql)

            With DataView
                .RowCount = SharedState.GlobalDefinitions.Rs.RecordCount
                .ColumnCount = SharedState.GlobalDefinitions.Rs.Fields.Count - 3

                '主要诊断
                For i = 0 To .ColumnCount - 3
                    .Columns(i).HeaderCell.Value = SharedState.GlobalDefinitions.Rs.Fields(i + 1).Name
                Next

                ' The layout matches the 'in' load, with different fixed labels in the last two
                ' columns.
                .Columns(.ColumnCount - 1).HeaderCell.Value = "【其它】："
                .Columns(.ColumnCount - 2).HeaderCell.Value = "【时间】："

                For m = 0 To .RowCount - 1
                    For n = 0 To .ColumnCount - 3
                        .Rows(m).Cells(n).Value = SharedState.GlobalDefinitions.Rs.Fields(n + 1).Value
                    Next
                    .Rows(m).Cells(.ColumnCount - 1).Value = "【其它】："
                    .Rows(m).Cells(.ColumnCount - 2).Value = "【时间】："
                    SharedState.GlobalDefinitions.Rs.MoveNext()
                Next
            End With

            SharedState.GlobalDefinitions.Rs.Close()
            SharedState.GlobalDefinitions.Rs = Nothing
            SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()

            '设置列头
            With SharedState.GlobalDefinitions.DataGridViewSetting
                ' This view uses its own format key, "DGVoutDiagFormat", with the same helper.
                .DataGridViewFormatSetting(DataView, "DGVoutDiagFormat", False, -1, "入院诊断")
            End With

            With DataView
                .Columns(2).Frozen = True
                .Visible = True
                .Columns(.ColumnCount - 1).Width = 80
                .Columns(.ColumnCount - 2).Width = 80

                For row = 0 To .ColumnCount - 3
                    .Columns(row).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(row).DefaultCellStyle.ForeColor = Color.Black
                    .Columns(row).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Regular)
                Next

                .Columns(.ColumnCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Blue
                .Columns(.ColumnCount - 1).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Bold Or FontStyle.Underline)

                .Columns(.ColumnCount - 2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Blue
                .Columns(.ColumnCount - 2).DefaultCellStyle.Font = New Font(Me.Font.FontFamily, 9, FontStyle.Bold Or FontStyle.Underline)
            End With

            With Me
                .DateTimePicker1.Enabled = False
                .CmdSave.Visible = False
                .cmdNewNote.Visible = True
            End With

            ' The flag stays true, so later calls keep reloading the 'out' list.
            isDiagnoseShown = True

        Catch ex As Exception
            MsgBox("加载出院诊断信息发生错误：" + ex.Message, MsgBoxStyle.Exclamation, "出院诊断")
            If SharedState.GlobalDefinitions.Rs IsNot Nothing Then
                SharedState.GlobalDefinitions.Rs.Close()
                SharedState.GlobalDefinitions.Rs = Nothing
                SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
            End If
        End Try
    End Sub

End Class
