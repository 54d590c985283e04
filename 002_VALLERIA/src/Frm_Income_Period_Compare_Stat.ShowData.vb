' Builds a period-over-period income table for the form's grid by summing Amt * Amount from
' M_Income per month, quarter or year, depending on which check box is set, within the chosen date
' range and the optional source and item filters. A second query with the same filters but no date
' range supplies the earlier periods. Each row looks these up by filtering that recordset, giving
' the previous period's amount and change ratio and, except in year mode, the amount and ratio for
' the same period a year earlier. Results are staged in a two-dimensional array with a header row
' at index 0 and a totals row at the end, then copied into DataGridView1 and formatted through the
' shared grid settings object. The shared recordset and connection are closed before the grid is
' filled, or in the error handler if a failure occurs after the first query.
Partial Public Class Frm_Income_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    Sub Show_Data()
        ' Tells the error handler whether the shared recordset and connection need closing; it is
        ' set just before the first query.
        Dim DbInUse As Boolean = False
        Try
            Dim DateValue1 As Object = Start_Date.Value
            Dim DateValue2 As Object
            Dim SQLstr, Headstr, Wherestr, Endstr, DateStr, CmpDate
            Dim RowsCount, ColsCount
            Dim ADYears, ADmonth, SeasonStr, PrevStr, YearStr, PeriodStr, CellValue
            Dim QueryText, ExactFlag, ItemStr
            Dim RecRow, CmpRow
            Dim TMPData(,) As Object
            Dim i, j, RowID, ColID, ColIndex, RowIndex, CellCol, SortCol As Integer
            Dim DGV As DataGridView
            Dim DataGridView_Set As clsDataGridViewSetting

            DateValue2 = TO_Date.Value
            QueryText = TextBox_Query.Text
            ExactFlag = CheckExact.Checked
            ItemStr = Get_Combo_Value(ComboBox_Item)

            ' A start date later than the end date gives a positive day difference, so the pickers
            ' are reset to the last 12 months and nothing is queried.
            If DateDiff(DateInterval.Day, CDate(DateValue2), CDate(DateValue1)) > 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Start_Date.Value = DateAdd(DateInterval.Month, -12, Today)
                TO_Date.Value = Today
                Exit Sub
            End If

            '查询条件
            Wherestr = ""
            ' Each condition is appended with a trailing " and ", which is trimmed off once all
            ' conditions are known.
            If Not Is_Null_Or_Empty(ItemStr) Then
                Wherestr &= Build_Condition("Occur_Source = ", CStr(ItemStr)) & " and "
            End If
            If Not Is_Null_Or_Empty(QueryText) Then
                If ExactFlag Then
                    Wherestr &= "Item_Id like '" & Replace(QueryText, "'", "''") & "*' and "
                Else
                    Wherestr &= "Item_Id = '" & Replace(QueryText, "'", "''") & "' and "
                End If
            End If
            ' Removing the last 5 characters drops the final " and ", and the leading " and " lets
            ' the whole string follow the WHERE clause directly.
            If Not Is_Null_Or_Empty(Wherestr) Then
                Wherestr = Strings.Left(Wherestr, Len(Wherestr) - 5)
                Wherestr = " and " & Wherestr
            End If

            '查询期间
            If CheckMonth.Checked Then
                DateValue1 = DateSerial(Year(CDate(DateValue1)), Month(CDate(DateValue1)), 1)
                DateValue2 = DateSerial(Year(CDate(DateValue2)), Month(CDate(DateValue2)), 1)
                DateValue2 = DateAdd(DateInterval.Month, 1, CDate(DateValue2))
            End If
            ' Quarter and year modes both widen the range to whole years, from 1 January of the
            ' start year up to 1 January of the year after the end year.
            If Check3Month.Checked Or CheckYear.Checked Then
                DateValue1 = DateSerial(Year(CDate(DateValue1)), 1, 1)
                DateValue2 = DateSerial(Year(CDate(DateValue2)), 1, 1)
                DateValue2 = DateAdd(DateInterval.Year, 1, CDate(DateValue2))
            End If

            ' Gives Income_Date >= #start# and Income_Date < #end#, a half-open range that
            ' excludes the end bound itself.
            Dim ColumnStr(4) As String
            ColumnStr(0) = " and Income_Date >= #"
            ColumnStr(1) = Format_Date_Str(CStr(DateValue1), "")
            ColumnStr(2) = "# and Income_Date < #"
            ColumnStr(3) = Format_Date_Str(CStr(DateValue2), "")
            ColumnStr(4) = "#"
            DateStr = String.Concat(ColumnStr)

            If CheckMonth.Checked Then
                Headstr = "SELECT strftime('%Y%m', Income_Date) AS Income_Month, Sum(Amt * Amount) AS Amount FROM M_Income WHERE Income_Date IS NOT NULL"
                Endstr = " GROUP BY strftime('%Y%m', Income_Date) ORDER BY 1"
                SQLstr = Headstr & DateStr & Wherestr & Endstr
            ElseIf Check3Month.Checked Then
                ' The quarter key is the year, a dash and the quarter number; month 05 gives (5 +
                ' 2) / 3 = 2 by integer division, so the key ends in "-2".
                Headstr = "SELECT strftime('%Y', Income_Date) || '-' || ((strftime('%m', Income_Date) + 2) / 3) AS Income_Quarter, Sum(Amt * Amount) AS Amount FROM M_Income WHERE Income_Date IS NOT NULL"
                Endstr = " GROUP BY strftime('%Y', Income_Date) || '-' || ((strftime('%m', Income_Date) + 2) / 3) ORDER BY 1"
                SQLstr = Headstr & DateStr & Wherestr & Endstr
            Else
                Headstr = "SELECT strftime('%Y', Income_Date) AS Income_Year, Sum(Amt * Amount) AS Amount FROM M_Income WHERE Income_Date IS NOT NULL"
                Endstr = " GROUP BY strftime('%Y', Income_Date) ORDER BY 1"
                SQLstr = Headstr & DateStr & Wherestr & Endstr
            End If

            '当期数据
            DbInUse = True
            Public_Rs = Public_Db.QueryExt(SQLstr)
            ' One extra row is reserved for the totals, so rows run from the header at 0 through
            ' the totals at index RowsCount.
            RowsCount = Public_Rs.RecordCount + 1
            ' The query returns 2 fields, so year mode gets columns 0 to 3 and the other modes get
            ' columns 0 to 5 for the year-earlier amount and ratio.
            If CheckYear.Checked Then
                ColsCount = Public_Rs.Fields.Count + 1
            Else
                ColsCount = Public_Rs.Fields.Count + 3
            End If
            ReDim TMPData(RowsCount, ColsCount)

            ' Row 0 briefly holds the field names and is overwritten by the header texts further
            ' down.
            For i = 0 To Public_Rs.Fields.Count - 1
                TMPData(0, i) = Public_Rs.Fields(i).Name
            Next

            ' Reads exactly RecordCount records in query order, which is ascending by period key.
            For RecRow = 1 To RowsCount - 1
                For j = 0 To Public_Rs.Fields.Count - 1
                    TMPData(RecRow, j) = Public_Rs.Fields(j).Value
                Next
                Public_Rs.MoveNext()
            Next

            '对比数据
            If Not Is_Null_Or_Empty(Wherestr) Then
                Wherestr = Strings.Right(Wherestr, Len(Wherestr) - 5)
                Wherestr = " and " & Wherestr
            End If
            ' DateStr is left out so that earlier periods outside the selected range can still be
            ' found.
            SQLstr = Headstr & Wherestr & Endstr
            Public_Rs = Public_Db.QueryExt(SQLstr)

            For CmpRow = 1 To RowsCount - 1
                PeriodStr = TMPData(CmpRow, 0)
                If CheckMonth.Checked Then
                    ADYears = Strings.Left(PeriodStr, 4)
                    ' For month keys the previous month is found with DateAdd, so month 01 rolls
                    ' back to 12 of the prior year, and the year-earlier key keeps the same month
                    ' with the year minus one.
                    ADmonth = CDbl(Strings.Right(PeriodStr, 2)) * 1
                    CmpDate = DateAdd(DateInterval.Month, -1, DateSerial(ADYears, ADmonth, 1))
                    PrevStr = Year(CDate(CmpDate)) & Format(Month(CDate(CmpDate)), "00")
                    CmpDate = DateAdd(DateInterval.Year, -1, DateSerial(ADYears, ADmonth, 1))
                    YearStr = Year(CDate(CmpDate)) & Format(Month(CDate(CmpDate)), "00")

                    Public_Rs.Filter = "Income_Month = " & PrevStr
                    ' When the filter leaves no matching record, the comparison amount is 0, and a
                    ' zero comparison amount also gives a ratio of 0 instead of dividing by zero.
                    If Public_Rs.EOF Then
                        TMPData(CmpRow, 2) = 0
                    Else
                        TMPData(CmpRow, 2) = Public_Rs.Fields(1).Value
                    End If
                    If TMPData(CmpRow, 2) = 0 Then
                        TMPData(CmpRow, 3) = 0
                    Else
                        ' The ratio is the change over the earlier amount, so 120 against 100
                        ' gives (120 - 100) / 100 = 0.2.
                        TMPData(CmpRow, 3) = (TMPData(CmpRow, 1) - TMPData(CmpRow, 2)) / TMPData(CmpRow, 2)
                    End If

                    Public_Rs.Filter = "Income_Month = " & YearStr
                    If Public_Rs.EOF Then
                        TMPData(CmpRow, 4) = 0
                    Else
                        TMPData(CmpRow, 4) = Public_Rs.Fields(1).Value
                    End If
                    If TMPData(CmpRow, 4) = 0 Then
                        TMPData(CmpRow, 5) = 0
                    Else
                        TMPData(CmpRow, 5) = (TMPData(CmpRow, 1) - TMPData(CmpRow, 4)) / TMPData(CmpRow, 4)
                    End If

                ElseIf Check3Month.Checked Then
                    ADYears = Strings.Left(PeriodStr, 4)
                    ' Character 6 of a key shaped as year, dash, digit is the quarter digit, and
                    ' the Select maps it to its first month, so 3 becomes month 7.
                    SeasonStr = Mid(PeriodStr, 6, 1)
                    ADmonth = 0
                    Select Case SeasonStr
                        Case 1
                            ADmonth = 1
                        Case 2
                            ADmonth = 4
                        Case 3
                            ADmonth = 7
                        Case 4
                            ADmonth = 10
                    End Select
                    ' Going back one quarter from quarter 1 lands in quarter 4 of the prior year,
                    ' and DatePart("q") rebuilds the same key shape as the query.
                    CmpDate = DateAdd(DateInterval.Quarter, -1, DateSerial(ADYears, ADmonth, 1))
                    PrevStr = Year(CDate(CmpDate)) & "-" & DatePart("q", CmpDate) & ""
                    CmpDate = DateAdd(DateInterval.Year, -1, DateSerial(ADYears, ADmonth, 1))
                    YearStr = Year(CDate(CmpDate)) & "-" & DatePart("q", CmpDate) & ""

                    Public_Rs.Filter = "Income_Quarter = " & PrevStr
                    If Public_Rs.EOF Then
                        TMPData(CmpRow, 2) = 0
                    Else
                        TMPData(CmpRow, 2) = Public_Rs.Fields(1).Value
                    End If
                    If TMPData(CmpRow, 2) = 0 Then
                        TMPData(CmpRow, 3) = 0
                    Else
                        TMPData(CmpRow, 3) = (TMPData(CmpRow, 1) - TMPData(CmpRow, 2)) / TMPData(CmpRow, 2)
                    End If

                    Public_Rs.Filter = "Income_Quarter = " & YearStr
                    If Public_Rs.EOF Then
                        TMPData(CmpRow, 4) = 0
                    Else
                        TMPData(CmpRow, 4) = Public_Rs.Fields(1).Value
                    End If
                    If TMPData(CmpRow, 4) = 0 Then
                        TMPData(CmpRow, 5) = 0
                    Else
                        TMPData(CmpRow, 5) = (TMPData(CmpRow, 1) - TMPData(CmpRow, 4)) / TMPData(CmpRow, 4)
                    End If

                Else
                    ' Year mode only compares with the prior year, filling columns 2 and 3.
                    ADYears = Strings.Left(PeriodStr, 4)
                    CmpDate = DateAdd(DateInterval.Year, -1, DateSerial(ADYears, 1, 1))
                    PrevStr = Year(CDate(CmpDate)) & ""

                    Public_Rs.Filter = "Income_Year = " & PrevStr
                    If Public_Rs.EOF Then
                        TMPData(CmpRow, 2) = 0
                    Else
                        TMPData(CmpRow, 2) = Public_Rs.Fields(1).Value
                    End If
                    If TMPData(CmpRow, 2) = 0 Then
                        TMPData(CmpRow, 3) = 0
                    Else
                        TMPData(CmpRow, 3) = (TMPData(CmpRow, 1) - TMPData(CmpRow, 2)) / TMPData(CmpRow, 2)
                    End If
                End If
            Next

            '表头
            If CheckMonth.Checked Then
                TMPData(0, 0) = ""
                TMPData(0, 1) = ""
                TMPData(0, 2) = ""
                TMPData(0, 3) = ""
                TMPData(0, 4) = ""
                TMPData(0, 5) = ""
            ElseIf Check3Month.Checked Then
                TMPData(0, 0) = ""
                TMPData(0, 1) = ""
                TMPData(0, 2) = ""
                TMPData(0, 3) = ""
                TMPData(0, 4) = ""
                TMPData(0, 5) = ""
            Else
                TMPData(0, 0) = ""
                TMPData(0, 1) = ""
                TMPData(0, 2) = ""
                TMPData(0, 3) = ""
            End If

            '合计行
            TMPData(UBound(TMPData, 1), 0) = ""
            ' The totals row sums every numeric column, including the ratio columns, whose sums
            ' are then blanked because a sum of ratios has no use here.
            For RowID = 1 To UBound(TMPData, 1) - 1
                For ColID = 1 To UBound(TMPData, 2)
                    TMPData(UBound(TMPData, 1), ColID) += TMPData(RowID, ColID)
                Next
            Next
            TMPData(UBound(TMPData, 1), 3) = ""
            If Not CheckYear.Checked Then
                TMPData(UBound(TMPData, 1), 5) = ""
            End If

            ' The connection is released before the grid work, so the handler below only runs the
            ' cleanup if a failure happens earlier.
            Public_Rs.Close()
            Public_Rs = Nothing
            Public_Db.DbDisconnect()
            DbInUse = False

            With DataGridView1
                ' The grid rows are the data rows plus the totals row, because array row 0 becomes
                ' the column headers instead.
                .RowCount = UBound(TMPData, 1)
                .ColumnCount = UBound(TMPData, 2) + 1
                For ColIndex = 0 To .ColumnCount - 1
                    .Columns(ColIndex).HeaderCell.Value = TMPData(0, ColIndex)
                Next
                For RowIndex = 0 To .RowCount - 1
                    For CellCol = 0 To .ColumnCount - 1
                        CellValue = TMPData(RowIndex + 1, CellCol)
                        ' Empty or null cells are shown as an empty string.
                        If Is_Null_Or_Empty(CellValue) Then
                            CellValue = ""
                        End If
                        .Rows(RowIndex).Cells(CellCol).Value = CellValue
                    Next
                Next
                ' Columns 0 to 3 stay in view during horizontal scrolling.
                .Columns(3).Frozen = True
                For SortCol = 0 To .ColumnCount - 1
                    .Columns(SortCol).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                If Check3Month.Checked Then
                    .Columns(.ColumnCount - 1).Width = 150
                End If
            End With

            DataGridView_Set = Public_DataGridView_Set
            DGV = DataGridView1
            DataGridView_Set.DataGridViewFormatSetting(DGV, "", False, -1, "")
            DataGridView_Set.DataGridViewColFormat(DGV, "", 1, 2)
            DataGridView_Set.DataGridViewColFormat(DGV, "", 3, -1)
            ' Columns 4 and 5 exist only in month and quarter mode, so year mode skips their
            ' format calls.
            If Not CheckYear.Checked Then
                DataGridView_Set.DataGridViewColFormat(DGV, "", 4, -1)
                DataGridView_Set.DataGridViewColFormat(DGV, "", 5, -1)
            End If
            DataGridView_Set.Data_Table_Set_Format_CRB_For_Cell(DGV, "电量增减", 0, False)
            DataGridView_Set.Set_Number_Right_Display(DGV, 1, DGV.ColumnCount - 1)
            DataGridView_Set.setFuValueCellColorDataTable(DGV, 3, DGV.ColumnCount - 1, "")
            DataGridView_Set = Nothing

        Catch ex As Exception
            If DbInUse Then
                ' A State of 0 means the recordset is already closed, so Close is called only when
                ' it is still open.
                If Public_Rs IsNot Nothing AndAlso Public_Rs.State <> 0 Then
                    Public_Rs.Close()
                End If
                Public_Rs = Nothing
                Public_Db.DbDisconnect()
            End If
            MsgBox("表面数据加载出错：" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")

        End Try

    End Sub

End Class
