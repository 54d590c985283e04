' Builds a comparison grid from two grouped database result sets for the range chosen in
' dtpFrom/dtpTo, at the granularity picked by the day, month, quarter or year radio buttons.
' Show_Data runs the first query and copies it into aRs, then reuses the shared
' DataLayer.ModData.Rs for the second query and copies that into aRs_Compare. It then merges both
' sets of group keys into one descending key list and fills an 11-column aTable with the values
' from each set, their difference, ratio, per-day rate and share of total. Two summary rows are
' appended, average then total, before the database is disconnected and the table is written into
' dgvData and formatted through GridSetting.
Partial Public Class Frm_PI_Compare_Stat
    Inherits Form


    '***************************************************************************
    Public Sub Show_Data()
        Try
            Dim date_start
            Dim date_end
            Dim iRows
            Dim iCols
            Dim Sqltext
            Dim strSelect
            Dim strDate
            Dim strGroup
            Dim aRs(,) As Object
            Dim aRs_Compare(,) As Object
            Dim aTable(,) As Object
            Dim fldCur, rowCur, colCur
            Dim fldCmp, rowCmp, colCmp
            Dim Chuoi_nhap
            Dim aMang() As Object
            Dim aDates() As Object
            Dim El_Found
            Dim El_Same As Boolean
            Dim El_Same_Cur As Boolean
            Dim El_Same_Cmp As Boolean
            Dim nCount
            Dim date_item
            Dim date_next
            Dim cellValue
            Dim iCur As Integer
            Dim iCmp As Integer
            Dim jCur As Integer
            Dim iItem As Integer
            Dim iDate As Integer
            Dim row As Integer
            Dim rCur As Integer
            Dim rCmp As Integer
            Dim r As Integer
            Dim c As Integer
            Dim iRow As Integer
            Dim col As Integer
            Dim rSum As Integer
            Dim cAvg As Integer
            Dim rPct As Integer
            Dim iCol As Integer
            Dim gRow As Integer
            Dim gCol As Integer
            Dim sCol As Integer
            Dim dgv As DataGridView

            ' Both pickers are read before validation; a start later than the end (DateDiff
            ' positive) resets them to the last twelve months and exits without querying.
            date_start = dtpFrom.Value
            date_end = dtpTo.Value
            If DateDiff(DateInterval.Day, date_end, date_start) > 0 Then
                MsgBox(Texts.TextPool.GetText(682590), vbExclamation, Texts.TextPool.GetText(682618))
                dtpFrom.Value = DateAdd(DateInterval.Month, -12, Today)
                dtpTo.Value = Today
                Exit Sub
            End If
            ' Day and month modes widen the range to whole months: mid-March to mid-May becomes 1
            ' March through 1 June, so the end value is the first day after the range.
            If rdoDay.Checked Or rdoMonth.Checked Then
                date_start = DateSerial(Year(date_start), Month(date_start), 1)
                date_end = DateSerial(Year(date_end), Month(date_end), 1)
                date_end = DateAdd(DateInterval.Month, 1, date_end)
            End If
            ' Quarter and year modes widen to whole calendar years, again with an end bound one
            ' past the last included year.
            If rdoQuarter.Checked Or rdoYear.Checked Then
                date_start = DateSerial(Year(date_start), 1, 1)
                date_end = DateSerial(Year(date_end), 1, 1)
                date_end = DateAdd(DateInterval.Year, 1, date_end)
            End If

            ' Each query is assembled as select fragment, date condition and grouping fragment,
            ' all taken from the text pool, with the dates formatted by FormatDate.
            strDate = Texts.TextPool.GetText(682634) & Common.ModCommon.FormatDate(CStr(date_start), Texts.TextPool.GetText(682680)) & Texts.TextPool.GetText(682704) & Common.ModCommon.FormatDate(CStr(date_end), Texts.TextPool.GetText(682746)) & Texts.TextPool.GetText(682770)
            If rdoDay.Checked Then
                strSelect = Texts.TextPool.GetText(682776)
                strGroup = Texts.TextPool.GetText(682998)
                Sqltext = strSelect & strDate & strGroup
            ElseIf rdoMonth.Checked Then
                strSelect = Texts.TextPool.GetText(683132)
                strGroup = Texts.TextPool.GetText(683458)
                Sqltext = strSelect & strDate & strGroup
            ElseIf rdoQuarter.Checked Then
                strSelect = Texts.TextPool.GetText(683756)
                strGroup = Texts.TextPool.GetText(684072)
                Sqltext = strSelect & strDate & strGroup
            Else
                strSelect = Texts.TextPool.GetText(684350)
                strGroup = Texts.TextPool.GetText(684598)
                Sqltext = strSelect & strDate & strGroup
            End If
            ' The recordset lives in shared module state; rows are copied by walking it with
            ' MoveNext, so the copy relies on RecordCount matching the number of records.
            DataLayer.ModData.Rs = DataLayer.ModData.Db.QueryExt(Sqltext)
            iRows = DataLayer.ModData.Rs.RecordCount
            iCols = DataLayer.ModData.Rs.Fields.Count - 1
            ' Row 0 holds field names and rows 1 to RecordCount hold values; later code reads
            ' columns 0 (group key), 1 and 2, so each query must return at least three columns.
            ReDim aRs(iRows, iCols)
            For fldCur = 0 To iCols
                aRs(0, fldCur) = DataLayer.ModData.Rs.Fields(fldCur).Name
            Next
            For rowCur = 1 To iRows
                For colCur = 0 To iCols
                    aRs(rowCur, colCur) = DataLayer.ModData.Rs.Fields(colCur).Value
                Next
                DataLayer.ModData.Rs.MoveNext()
            Next

            ' Second query, built the same way from different text-pool fragments; its result
            ' replaces the first recordset in DataLayer.ModData.Rs.
            strDate = Texts.TextPool.GetText(684744) & Common.ModCommon.FormatDate(CStr(date_start), Texts.TextPool.GetText(684790)) & Texts.TextPool.GetText(684814) & Common.ModCommon.FormatDate(CStr(date_end), Texts.TextPool.GetText(684856)) & Texts.TextPool.GetText(684880)
            If rdoDay.Checked Then
                strSelect = Texts.TextPool.GetText(684886)
                strGroup = Texts.TextPool.GetText(685108)
                Sqltext = strSelect & strDate & strGroup
            ElseIf rdoMonth.Checked Then
                strSelect = Texts.TextPool.GetText(685242)
                strGroup = Texts.TextPool.GetText(685568)
                Sqltext = strSelect & strDate & strGroup
            ElseIf rdoQuarter.Checked Then
                strSelect = Texts.TextPool.GetText(685866)
                strGroup = Texts.TextPool.GetText(686182)
                Sqltext = strSelect & strDate & strGroup
            Else
                strSelect = Texts.TextPool.GetText(686460)
                strGroup = Texts.TextPool.GetText(686708)
                Sqltext = strSelect & strDate & strGroup
            End If
            DataLayer.ModData.Rs = DataLayer.ModData.Db.QueryExt(Sqltext)
            iRows = DataLayer.ModData.Rs.RecordCount
            iCols = DataLayer.ModData.Rs.Fields.Count - 1
            ReDim aRs_Compare(iRows, iCols)
            For fldCmp = 0 To iCols
                aRs_Compare(0, fldCmp) = DataLayer.ModData.Rs.Fields(fldCmp).Name
            Next
            For rowCmp = 1 To iRows
                For colCmp = 0 To iCols
                    aRs_Compare(rowCmp, colCmp) = DataLayer.ModData.Rs.Fields(colCmp).Value
                Next
                DataLayer.ModData.Rs.MoveNext()
            Next

            ' Chuoi_nhap collects every key as one separator-delimited string: all keys of the
            ' first set, then only the second set's keys that the first set lacks.
            Chuoi_nhap = ""
            ReDim aDates(0)
            ' Fallback row bound when no keys exist at all: with no data rows this is 2, giving a
            ' header row and the two summary rows.
            nCount = UBound(aRs, 1) + 2
            For iCur = 1 To UBound(aRs, 1)
                Chuoi_nhap = Chuoi_nhap & (aRs(iCur, 0) & Texts.TextPool.GetText(686854))
            Next
            For iCmp = 1 To UBound(aRs_Compare, 1)
                El_Found = False
                For jCur = 1 To UBound(aRs, 1)
                    ' Keys match by plain equality, except in day mode, where a zero-day DateDiff
                    ' is used so date values compare by calendar day.
                    El_Same = (aRs_Compare(iCmp, 0) = aRs(jCur, 0))
                    If rdoDay.Checked Then
                        El_Same = DateDiff(DateInterval.Day, aRs_Compare(iCmp, 0), aRs(jCur, 0)) = 0
                    End If
                    If El_Same Then
                        El_Found = True
                        Exit For
                    End If
                Next
                If El_Found = False Then
                    Chuoi_nhap = Chuoi_nhap & (aRs_Compare(iCmp, 0) & Texts.TextPool.GetText(686860))
                End If
            Next
            If Not Common.ModCommon.IsEmptyValue(Chuoi_nhap) Then
                ' Drops the final character, which ends the separator added after the last key, so
                ' the split yields only real keys.
                Chuoi_nhap = Strings.Left(Chuoi_nhap, Len(Chuoi_nhap) - 1)
                aMang = Split(Chuoi_nhap, Texts.TextPool.GetText(686866))
                ReDim aDates(UBound(aMang))
                For iItem = 0 To UBound(aMang)
                    If rdoDay.Checked Then
                        ' Day-mode keys are parsed back to Date so sorting is chronological; other
                        ' modes keep the key text, which sorts correctly only because the key
                        ' starts with the year and fixed-width digits.
                        aDates(iItem) = CDate(aMang(iItem))
                    Else
                        aDates(iItem) = aMang(iItem)
                    End If
                Next
                ' Sort ascending, then reverse, so the newest key lands in table row 1.
                Array.Sort(aDates)
                Array.Reverse(aDates)
                ' Upper row bound = number of keys + 2: rows 1..n hold keys, and the last two rows
                ' hold the average and the total.
                nCount = UBound(aDates) + 3
            End If

            ' Columns 0–10: key, difference, the two values, the two secondary values, two per-day
            ' rates, ratio, and two shares of total.
            ReDim aTable(nCount, 10)
            aTable(0, 2) = Texts.TextPool.GetText(686872)
            aTable(0, 3) = Texts.TextPool.GetText(686884)
            aTable(0, 4) = Texts.TextPool.GetText(686896)
            aTable(0, 5) = Texts.TextPool.GetText(686908)
            aTable(0, 6) = Texts.TextPool.GetText(686920)
            aTable(0, 7) = Texts.TextPool.GetText(686936)
            aTable(0, 8) = Texts.TextPool.GetText(686952)
            ' Only headers for the key, difference and share columns depend on granularity.
            If rdoDay.Checked Then
                aTable(0, 0) = Texts.TextPool.GetText(686966)
                aTable(0, 1) = Texts.TextPool.GetText(686974)
                aTable(0, 9) = Texts.TextPool.GetText(686984)
                aTable(0, 10) = Texts.TextPool.GetText(687002)
            ElseIf rdoMonth.Checked Then
                aTable(0, 0) = Texts.TextPool.GetText(687020)
                aTable(0, 1) = Texts.TextPool.GetText(687028)
                aTable(0, 9) = Texts.TextPool.GetText(687038)
                aTable(0, 10) = Texts.TextPool.GetText(687056)
            ElseIf rdoQuarter.Checked Then
                aTable(0, 0) = Texts.TextPool.GetText(687074)
                aTable(0, 1) = Texts.TextPool.GetText(687082)
                aTable(0, 9) = Texts.TextPool.GetText(687092)
                aTable(0, 10) = Texts.TextPool.GetText(687110)
            Else
                aTable(0, 0) = Texts.TextPool.GetText(687128)
                aTable(0, 1) = Texts.TextPool.GetText(687136)
                aTable(0, 9) = Texts.TextPool.GetText(687146)
                aTable(0, 10) = Texts.TextPool.GetText(687164)
            End If
            If Not Common.ModCommon.IsEmptyValue(Chuoi_nhap) Then
                For iDate = 0 To UBound(aDates)
                    aTable(iDate + 1, 0) = aDates(iDate)
                Next
            End If

            ' Data rows run 1 to UBound-2; the last two rows are kept for the summaries.
            For row = 1 To UBound(aTable, 1) - 2
                For rCur = 1 To UBound(aRs, 1)
                    El_Same_Cur = (aTable(row, 0) = aRs(rCur, 0))
                    If rdoDay.Checked Then
                        El_Same_Cur = DateDiff(DateInterval.Day, aRs(rCur, 0), aTable(row, 0)) = 0
                    End If
                    If El_Same_Cur Then
                        ' The first matching row of the first set fills column 2 from its column 2
                        ' and column 4 from its column 1.
                        aTable(row, 2) = aRs(rCur, 2)
                        aTable(row, 4) = aRs(rCur, 1)
                        Exit For
                    End If
                Next
                For rCmp = 1 To UBound(aRs_Compare, 1)
                    El_Same_Cmp = (aTable(row, 0) = aRs_Compare(rCmp, 0))
                    If rdoDay.Checked Then
                        El_Same_Cmp = DateDiff(DateInterval.Day, aRs_Compare(rCmp, 0), aTable(row, 0)) = 0
                    End If
                    If El_Same_Cmp Then
                        ' Same lookup against the second set fills columns 3 and 5; a key absent
                        ' from a set leaves its cells empty.
                        aTable(row, 3) = aRs_Compare(rCmp, 2)
                        aTable(row, 5) = aRs_Compare(rCmp, 1)
                        Exit For
                    End If
                Next
            Next

            ' Empty data cells become 0 so the arithmetic below never meets an empty value; a key
            ' found in only one set thus shows 0 for the other.
            For r = 1 To UBound(aTable, 1) - 2
                For c = 1 To UBound(aTable, 2)
                    If Common.ModCommon.IsEmptyValue(aTable(r, c)) Then
                        aTable(r, c) = 0
                    End If
                Next
            Next

            For iRow = 1 To UBound(aTable, 1) - 2
                aTable(iRow, 1) = aTable(iRow, 2) - aTable(iRow, 3)
                ' Column 1 is column 2 minus column 3, column 8 is column 3 divided by column 2,
                ' with 0 when column 2 is zero; 40 and 30 give a difference of 10 and a ratio of
                ' 0.75.
                If aTable(iRow, 2) = 0 Then
                    aTable(iRow, 8) = 0
                Else
                    aTable(iRow, 8) = aTable(iRow, 3) / aTable(iRow, 2)
                End If
                ' In day mode each row already covers one day, so the per-day rates equal the raw
                ' values.
                If rdoDay.Checked Then
                    aTable(iRow, 6) = aTable(iRow, 2)
                    aTable(iRow, 7) = aTable(iRow, 3)
                ElseIf rdoMonth.Checked Then
                    ' Month keys are read as year from characters 1–4 and month from characters
                    ' 6–7; the days to the next month set the divisor, so a February in a leap
                    ' year gives 29 and a value of 58 becomes 2.
                    date_item = DateSerial(Strings.Left(aTable(iRow, 0), 4), Mid(aTable(iRow, 0), 6, 2) * 1, 1)
                    date_next = DateAdd(DateInterval.Month, 1, date_item)
                    nCount = DateDiff(DateInterval.Day, date_item, date_next)
                    If nCount <> 0 Then
                        aTable(iRow, 6) = aTable(iRow, 2) / nCount
                        aTable(iRow, 7) = aTable(iRow, 3) / nCount
                    End If
                ElseIf rdoQuarter.Checked Then
                    ' Quarter keys carry the quarter digit at character 6; quarter 3 maps to month
                    ' (3-1)*3+1 = 7, and the span to the next quarter is 92 days.
                    date_item = DateSerial(Strings.Left(aTable(iRow, 0), 4), (Mid(aTable(iRow, 0), 6, 1) * 1 - 1) * 3 + 1, 1)
                    date_next = DateAdd(DateInterval.Quarter, 1, date_item)
                    nCount = DateDiff(DateInterval.Day, date_item, date_next)
                    If nCount <> 0 Then
                        aTable(iRow, 6) = aTable(iRow, 2) / nCount
                        aTable(iRow, 7) = aTable(iRow, 3) / nCount
                    End If
                Else
                    ' Year keys divide by the number of days in that year, 365 or 366.
                    date_item = DateSerial(Strings.Left(aTable(iRow, 0), 4), 1, 1)
                    date_next = DateAdd(DateInterval.Year, 1, date_item)
                    nCount = DateDiff(DateInterval.Day, date_item, date_next)
                    If nCount <> 0 Then
                        aTable(iRow, 6) = aTable(iRow, 2) / nCount
                        aTable(iRow, 7) = aTable(iRow, 3) / nCount
                    End If
                End If
            Next

            ' Row UBound-1 first counts the data rows in each column, then turns into averages;
            ' row UBound accumulates totals.
            aTable(UBound(aTable, 1) - 1, 0) = Texts.TextPool.GetText(687182)
            aTable(UBound(aTable, 1), 0) = Texts.TextPool.GetText(687190)
            For col = 1 To UBound(aTable, 2) - 2
                For rSum = 1 To UBound(aTable, 1) - 2
                    ' The count and sum cells start empty, which late-bound addition treats as
                    ' zero, so after n data rows the count row holds n.
                    aTable(UBound(aTable, 1) - 1, col) += 1
                    aTable(UBound(aTable, 1), col) += aTable(rSum, col)
                Next
            Next
            ' Averages cover columns 1–7; column 8 of the average row is set separately below from
            ' the averaged values.
            For cAvg = 1 To UBound(aTable, 2) - 3
                nCount = aTable(UBound(aTable, 1) - 1, cAvg)
                If nCount <> 0 Then
                    aTable(UBound(aTable, 1) - 1, cAvg) = aTable(UBound(aTable, 1), cAvg) / nCount
                End If
            Next
            ' Shares run over the data rows and both summary rows, so the total row gets 1 when
            ' its total is non-zero; with a zero total the rows keep the 0 from the zero fill.
            For rPct = 1 To UBound(aTable, 1)
                If aTable(UBound(aTable, 1), 2) <> 0 Then
                    aTable(rPct, 9) = aTable(rPct, 2) / aTable(UBound(aTable, 1), 2)
                End If
                If aTable(UBound(aTable, 1), 3) <> 0 Then
                    aTable(rPct, 10) = aTable(rPct, 3) / aTable(UBound(aTable, 1), 3)
                End If
            Next
            ' Summed per-day rates are not shown on the total row, so those cells are blanked.
            aTable(UBound(aTable, 1), 6) = ""
            aTable(UBound(aTable, 1), 7) = ""
            ' Summary ratios are recomputed from the summary values themselves, third-column
            ' figure over second-column figure, guarded against a zero divisor.
            If aTable(UBound(aTable, 1) - 1, 2) <> 0 Then
                aTable(UBound(aTable, 1) - 1, 8) = aTable(UBound(aTable, 1) - 1, 3) / aTable(UBound(aTable, 1) - 1, 2)
            End If
            If aTable(UBound(aTable, 1), 2) <> 0 Then
                aTable(UBound(aTable, 1), 8) = aTable(UBound(aTable, 1), 3) / aTable(UBound(aTable, 1), 2)
            End If
            ' The shared recordset is released and the connection closed before the grid is
            ' filled.
            DataLayer.ModData.Rs.Close()
            DataLayer.ModData.Rs = Nothing
            DataLayer.ModData.Db.DbDisconnect()

            With dgvData
                ' RowCount equals the row upper bound, which leaves out header row 0, so grid row
                ' g shows aTable row g+1.
                .RowCount = UBound(aTable, 1)
                .ColumnCount = UBound(aTable, 2) + 1
                For iCol = 0 To .ColumnCount - 1
                    .Columns(iCol).HeaderCell.Value = aTable(0, iCol)
                Next
                For gRow = 0 To .RowCount - 1
                    For gCol = 0 To .ColumnCount - 1
                        cellValue = aTable(gRow + 1, gCol)
                        ' Empty values such as the blanked per-day totals are written as empty
                        ' strings.
                        If Common.ModCommon.IsEmptyValue(cellValue) Then
                            cellValue = ""
                        End If
                        .Rows(gRow).Cells(gCol).Value = cellValue
                    Next
                Next
                ' Freezing column 3 also freezes columns 0–2, so the key, difference and both
                ' values stay visible while scrolling sideways.
                .Columns(3).Frozen = True
                For sCol = 0 To .ColumnCount - 1
                    ' Sorting is turned off so the descending key order holds and the average and
                    ' total rows stay at the bottom.
                    .Columns(sCol).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                .Columns(.ColumnCount - 1).Width = 120
                .Columns(.ColumnCount - 2).Width = 120
            End With

            With DataLayer.ModData.GridSetting
                dgv = dgvData
                .DataGridViewFormatSetting(dgv, Texts.TextPool.GetText(687198), False, -1, Texts.TextPool.GetText(687206))
                If rdoDay.Checked Then
                    ' Column 0 gets its own format only in day mode, where the keys are Date
                    ' values; other modes show the key text as returned.
                    .DataGridViewColFormat(dgv, Texts.TextPool.GetText(687214), 0, -1)
                End If
                ' Format strings from the text pool are applied to column ranges: 1–3, 6–7, 8–10
                ' and 4–5.
                .DataGridViewColFormat(dgv, Texts.TextPool.GetText(687238), 1, 3)
                .DataGridViewColFormat(dgv, Texts.TextPool.GetText(687258), 6, 7)
                .DataGridViewColFormat(dgv, Texts.TextPool.GetText(687278), 8, 10)
                .DataGridViewColFormat(dgv, Texts.TextPool.GetText(687304), 4, 5)
                .Data_Table_Set_Format_CRB_For_Cell(dgv, Texts.TextPool.GetText(687318), 0, True)
                .Set_Number_Right_Display(dgv, 1, dgv.ColumnCount - 1)
                .setFuValueCellColorDataTable(dgv, 1, -1, Texts.TextPool.GetText(687326))
            End With
        Catch ex As Exception
            ' Any failure in querying, key parsing (CDate, DateSerial on a key of another layout)
            ' or grid setup ends here, and the exception message is shown.
            MsgBox(Texts.TextPool.GetText(687336) & ex.Message, vbExclamation, Texts.TextPool.GetText(687372))
        End Try
    End Sub

End Class
