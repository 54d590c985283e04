' Loads records matching a date range and two optional numeric conditions into dgvData, then
' writes a summary line into txtSummary. GetDataFromDb checks the inputs and builds a condition
' with GetQueryCondition. It fills the grid cell by cell through SetCellValue from an array
' fetched with that condition, formats columns, passes an SQL string built from the same condition
' to LoadGridData, and then freezes and renames columns. It finishes with RefreshGridState and
' GetColumnInfoText, which reads values the grid setting returns for the grid, so the grid must be
' filled first. All visible texts and query pieces come from TextData.TextStore by number.
Partial Public Class Frm_Meter_Record_Mgr
    Inherits Form

    Private Function GetColumnInfoText() As Object
        Dim parts As Object()
        Dim grid As Object
        Dim result As Object
        Dim suffixText As Object
        Dim prefixText As Object
        Dim firstValue As Object
        Dim secondValue As Object
        Dim labelText As Object
        Dim separatorText As Object
        Dim middleText As Object
        Dim formatValue As Object
        Dim info As Object
        Dim setting As clsDataGridViewSetting
        Dim emptyInfo As Boolean

        ' The summary is assembled in this order: prefix, first value, separator, middle text,
        ' second value, separator, label, formatted value, suffix.
        separatorText = TextData.TextStore.GetText(617666)
        suffixText = TextData.TextStore.GetText(617672)
        prefixText = TextData.TextStore.GetText(617686)
        middleText = TextData.TextStore.GetText(617700)
        labelText = TextData.TextStore.GetText(617720)
        grid = dgvData
        setting = AppGlobals.SharedInstances.GridSetting
        info = setting.Get_return_info(grid, 11)
        emptyInfo = Utility.CommonFunctions.IsEmptyValue(info)
        ' An empty value falls back to a stored default text, so the split below always works on
        ' some text.
        If emptyInfo Then
            info = TextData.TextStore.GetText(617738)
        End If
        ' Indexing parts(1) needs at least one separator in the text, which yields two parts.
        parts = Split(CStr(info), TextData.TextStore.GetText(617744))
        firstValue = parts(0)
        secondValue = parts(1)
        info = setting.Get_return_info(grid, 12)
        emptyInfo = Utility.CommonFunctions.IsEmptyValue(info)
        If emptyInfo Then
            info = TextData.TextStore.GetText(617750)
        End If
        parts = Split(CStr(info), TextData.TextStore.GetText(617756))
        ' Only the part after the separator is used from this second value; its first part is
        ' discarded.
        formatValue = parts(1)
        setting = Nothing
        result = prefixText & firstValue & separatorText
        result = result & middleText & secondValue & separatorText
        result = result & labelText & Utility.CommonFunctions.FormatText(formatValue, 4)
        result = result & suffixText
        Return result
    End Function

    Public Sub GetDataFromDb()
        Dim colIndex As Integer
        Dim lastRow As Integer
        Dim data As Object(,)
        Dim headers As Object()
        Dim cellValue As Object
        Dim beginDate As Object
        Dim endDate As Object
        Dim conditionText1 As Object
        Dim conditionText2 As Object
        Dim condition As String
        Dim sql As String
        Dim tableArray As Object()
        Dim rowIndex As Integer
        Dim grid As DataGridView
        Dim setting As clsDataGridViewSetting
        Dim headerGrid As DataGridView
        Dim hasError As Boolean
        Dim checkFlag As Boolean

        Try
            beginDate = dtpBeginDate.Value
            endDate = dtpEnd.Value
            conditionText1 = txtCondition1.Text
            conditionText2 = txtCondition2.Text
            ' DateDiff(end, begin) is positive when the begin date is later than the end date. For
            ' example, a begin date of March 5 and an end date of March 3 give 2, which rejects
            ' the range.
            hasError = DateDiff(DateInterval.Day, CDate(endDate), CDate(beginDate)) > 0
            If hasError Then
                MsgBox(TextData.TextStore.GetText(617762), MsgBoxStyle.Exclamation, TextData.TextStore.GetText(617790))
                ' After the warning, the pickers reset to the twelve months ending today, and
                ' nothing is loaded.
                dtpBeginDate.Value = DateAdd(DateInterval.Month, -12, Today)
                dtpEnd.Value = Today
                Return
            End If

            ' Despite its name, hasError is true here when the first condition is non-empty. Empty
            ' conditions skip the numeric check.
            hasError = Not Utility.CommonFunctions.IsEmptyValue(conditionText1)
            If hasError Then
                checkFlag = Not IsNumeric(conditionText1)
                If checkFlag Then
                    MsgBox(TextData.TextStore.GetText(617806), MsgBoxStyle.Exclamation, TextData.TextStore.GetText(617830))
                    ' A non-numeric entry is cleared and focused, and the load stops before any
                    ' query runs.
                    txtCondition1.Text = ""
                    txtCondition1.Focus()
                    Return
                End If
            End If

            checkFlag = Not Utility.CommonFunctions.IsEmptyValue(conditionText2)
            If checkFlag Then
                hasError = Not IsNumeric(conditionText2)
                If hasError Then
                    MsgBox(TextData.TextStore.GetText(617846), MsgBoxStyle.Exclamation, TextData.TextStore.GetText(617870))
                    txtCondition2.Text = ""
                    txtCondition2.Focus()
                    Return
                End If
            End If

            condition = GetQueryCondition()
            tableArray = CType(AppGlobals.SharedInstances.OilTableData.getOilTableArray(condition), Object())
            headers = CType(tableArray(0), Object())
            data = CType(tableArray(1), Object(,))
            grid = dgvData
            ' UBound is inclusive, so an upper bound of 9 gives 10 rows after the +1 below.
            lastRow = UBound(data, 1)
            checkFlag = data.Length < 1
            If checkFlag Then
                grid.RowCount = 0
                Return
            End If
            grid.RowCount = lastRow + 1
            grid.ColumnCount = UBound(data, 2) + 1
            ' The headers array must have at least as many entries as there are data columns,
            ' because each header is read by column index.
            For colIndex = 0 To grid.ColumnCount - 1
                grid.Columns(colIndex).HeaderCell.Value = headers(colIndex)
            Next
            For rowIndex = 0 To grid.RowCount - 1
                For colIndex = 0 To grid.ColumnCount - 1
                    cellValue = data(rowIndex, colIndex)
                    SetCellValue(rowIndex, colIndex, cellValue)
                Next
            Next
            grid = Nothing

            setting = AppGlobals.SharedInstances.GridSetting
            ' The column indices passed to these formatting calls refer to the columns just
            ' created from the array.
            setting.DataGridViewFormatSetting(dgvData, TextData.TextStore.GetText(617886), False, -1, TextData.TextStore.GetText(617928))
            setting.DataGridViewColFormat(dgvData, TextData.TextStore.GetText(617936), 13, -1)
            setting.Set_Number_Right_Display(dgvData, 8, 13)
            setting.DataGridViewColFormat(dgvData, TextData.TextStore.GetText(617956), 6, 7)
            setting.DataGridViewColFormat(dgvData, TextData.TextStore.GetText(617980), 9, -1)
            setting = Nothing

            sql = Utility.CommonFunctions.ConvertText(TextData.TextStore.GetText(618000)) & condition
            ' One of two stored fragments is appended, depending on whether GetQueryCondition
            ' returned an empty condition. A fixed trailing fragment follows in both cases.
            checkFlag = Utility.CommonFunctions.IsEmptyValue(condition)
            If checkFlag Then
                sql &= TextData.TextStore.GetText(618030)
            Else
                sql &= TextData.TextStore.GetText(618048)
            End If
            sql &= TextData.TextStore.GetText(618062)
            Utility.CommonFunctions.LoadGridData(dgvData, sql, False)

            headerGrid = dgvData
            ' These changes run after LoadGridData, so they apply to the grid as it stands after
            ' that call. They need at least six columns.
            headerGrid.Columns(4).Frozen = True
            headerGrid.Columns(3).HeaderText = TextData.TextStore.GetText(618236)
            headerGrid.Columns(4).HeaderText = TextData.TextStore.GetText(618248)
            headerGrid.Columns(5).HeaderText = TextData.TextStore.GetText(618260)
            headerGrid = Nothing

            ' The summary is computed last, after the grid is filled and refreshed.
            RefreshGridState()
            txtSummary.Text = CStr(GetColumnInfoText())
        Catch ex As Exception
            ' Any exception in the sequence lands here, and the grid keeps whatever state the
            ' failed step left it in.
            MsgBox(TextData.TextStore.GetText(618272) & ex.Message, MsgBoxStyle.Exclamation, TextData.TextStore.GetText(618308))
        End Try
    End Sub

    Private Sub SetCellValue(ByVal rowIndex As Object, ByVal colIndex As Object, ByVal value As Object)
        Dim isValid As Boolean
        Dim cells As DataGridViewCellCollection
        Dim cell As Object

        ' isValid first marks an empty value, which is stored as an empty string instead.
        isValid = Utility.CommonFunctions.IsEmptyValue(value)
        If isValid Then
            value = ""
        End If
        ' Non-numeric indexes make the method return silently without touching the grid.
        isValid = IsNumeric(rowIndex) And IsNumeric(colIndex)
        If Not isValid Then
            Return
        End If
        cells = dgvData.Rows(CInt(rowIndex)).Cells
        ' The cell and its value are reached by late-bound member access, with the member names
        ' read from the text store.
        cell = CallByName(cells, TextData.TextStore.GetText(618324), CallType.Get, colIndex)
        CallByName(cell, TextData.TextStore.GetText(618336), CallType.Let, value)
    End Sub

End Class
