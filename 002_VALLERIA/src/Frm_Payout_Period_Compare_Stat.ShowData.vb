' Builds a payout comparison grid by month, quarter or year. Show_Data reads the date range,
' category and keyword controls and runs a date-limited aggregate query. It copies the result into
' an object matrix with a header row, the data rows and a trailing totals row. It then reruns the
' query without date bounds to look up each period's previous period and same period a year
' earlier, and computes growth ratios from them. Finally it writes the matrix into
' Data_Show_DataGV and formats it through a clsDataGridViewSetting, closing the shared
' rsCHARTSOURCE recordset and the database connection on both the normal and the error path.
Partial Public Class Frm_Payout_Period_Compare_Stat
    Inherits Form

    Public Sub Show_Data()
        Dim Tbegin_Date As Object
        Dim Tend_Date As Object
        Dim Keyword_Str As Object
        Dim Exact_Match As Object
        Dim Category_Str As Object
        Dim TEMP_Str As Object
        Dim TEMP_Str_Date As Object
        Dim TEMP_Str_Head As Object
        Dim TEMP_Str_Tail As Object
        Dim Sql_Str As Object
        Dim For_Count As Object
        Dim Column_Count As Object
        Dim Stat_Data_Matrix(,) As Object
        Dim Row_i As Object
        Dim Record_i As Object
        Dim Period_Key As Object
        Dim Year_Str As Object
        Dim Quarter_Str As Object
        Dim Month_Value As Object
        Dim tmp_Date_1 As Object
        Dim Prev_Key As Object
        Dim Last_Year_Key As Object
        Dim Cell_Value As Object
        Dim Field_i As Integer
        Dim Field_j As Integer
        Dim Sum_Row_i As Integer
        Dim Sum_Col_j As Integer
        Dim Header_i As Integer
        Dim Grid_Row_i As Integer
        Dim Grid_Col_j As Integer
        Dim Sort_Col_i As Integer
        Dim Datagrid_Media_Table As DataGridView
        Dim Check_Data_Table_Setting As clsDataGridViewSetting

        Try
            Tbegin_Date = Pic_Begin_Date.Value
            Tend_Date = Pic_End_Date.Value
            ' Doubling each single quote lets the keyword sit inside a quoted SQL literal below.
            Keyword_Str = Replace(Txt_Keyword.Text, "'", "''")
            Exact_Match = Chk_Exact_Match.Checked
            Category_Str = Get_Selected_Code(Cmb_Category)

            ' A positive day difference means the begin date is after the end date; the pickers
            ' are reset to a twelve-month window ending today and nothing is queried.
            If DateDiff(DateInterval.Day, Tend_Date, Tbegin_Date) > 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Pic_Begin_Date.Value = DateAdd(DateInterval.Month, -12, Today)
                Pic_End_Date.Value = Today
                Exit Sub
            End If

            ' TEMP_Str collects optional filter clauses, each ending in " and ".
            TEMP_Str = ""
            If Not Is_Empty_Str(Category_Str) Then
                TEMP_Str &= Get_Condition_String("Occur_Source = ", Category_Str) & " and "
            End If

            If Not Is_Empty_Str(Keyword_Str) Then
                If Exact_Match Then
                    ' A trailing * is appended to the keyword inside a like comparison, while the
                    ' other branch compares Item_Id with plain equality.
                    TEMP_Str &= "Item_Id like '" & Keyword_Str & "*' and "
                Else
                    TEMP_Str &= "Item_Id = '" & Keyword_Str & "' and "
                End If
            End If

            ' Cuts the final five characters " and " and moves the joiner to the front, so
            ' "Occur_Source = 'A' and " becomes " and Occur_Source = 'A'", ready to follow the
            ' WHERE clause.
            If Not Is_Empty_Str(TEMP_Str) Then
                TEMP_Str = Strings.Left(TEMP_Str, Len(TEMP_Str) - 5)
                TEMP_Str = " and " & TEMP_Str
            End If

            ' Month mode snaps the begin date to day 1 of its month and the end date to day 1 of
            ' the following month, so a range from day 15 of month 3 to day 10 of month 5 becomes
            ' 1 March up to 1 June, and the whole end month falls inside.
            If Rdo_Month.Checked Then
                Tbegin_Date = DateSerial(Year(Tbegin_Date), Month(Tbegin_Date), 1)
                Tend_Date = DateSerial(Year(Tend_Date), Month(Tend_Date), 1)
                Tend_Date = DateAdd(DateInterval.Month, 1, Tend_Date)
            End If

            ' Quarter and year modes widen the range to whole calendar years, so no quarter or
            ' year is counted partially.
            If Rdo_Quarter.Checked Or Rdo_Year.Checked Then
                Tbegin_Date = DateSerial(Year(Tbegin_Date), 1, 1)
                Tend_Date = DateSerial(Year(Tend_Date), 1, 1)
                Tend_Date = DateAdd(DateInterval.Year, 1, Tend_Date)
            End If

            ' The range is half-open: rows on the upper bound belong to the next period.
            TEMP_Str_Date = " and Payout_Date >= #" & Format_Date_Str(Tbegin_Date, "") & "# and Payout_Date < #" & Format_Date_Str(Tend_Date, "") & "#"

            If Rdo_Month.Checked Then
                ' Groups by a six-character year-and-month key and sums Amt * Amount per group;
                ' ORDER BY 1 sorts by that key.
                TEMP_Str_Head = "SELECT strftime('%Y%m', Payout_Date) AS Payout_Month, Sum(Amt * Amount) AS Amount FROM M_Payout WHERE Payout_Date IS NOT NULL"
                TEMP_Str_Tail = " GROUP BY strftime('%Y%m', Payout_Date) ORDER BY 1"
                Sql_Str = TEMP_Str_Head & TEMP_Str_Date & TEMP_Str & TEMP_Str_Tail
            ElseIf Rdo_Quarter.Checked Then
                ' The quarter key is year, a dash and (month + 2) / 3 with integer division: month
                ' 8 gives (8 + 2) / 3 = 3, and months 1–3 give 1.
                TEMP_Str_Head = "SELECT strftime('%Y', Payout_Date) || '-' || ((strftime('%m', Payout_Date) + 2) / 3) AS Payout_Quarter, Sum(Amt * Amount) AS Amount FROM M_Payout WHERE Payout_Date IS NOT NULL"
                TEMP_Str_Tail = " GROUP BY strftime('%Y', Payout_Date) || '-' || ((strftime('%m', Payout_Date) + 2) / 3) ORDER BY 1"
                Sql_Str = TEMP_Str_Head & TEMP_Str_Date & TEMP_Str & TEMP_Str_Tail
            Else
                TEMP_Str_Head = "SELECT strftime('%Y', Payout_Date) AS Payout_Year, Sum(Amt * Amount) AS Amount FROM M_Payout WHERE Payout_Date IS NOT NULL"
                TEMP_Str_Tail = " GROUP BY strftime('%Y', Payout_Date) ORDER BY 1"
                Sql_Str = TEMP_Str_Head & TEMP_Str_Date & TEMP_Str & TEMP_Str_Tail
            End If

            ' This first result decides which periods appear as grid rows.
            rsCHARTSOURCE = Db_Access.QueryExt(Sql_Str)

            ' For_Count is one past the record count, so matrix row 0 holds headers, rows 1 to
            ' RecordCount hold data and row For_Count is left for totals. With two query fields,
            ' year mode gets column bounds 0–3 (key, amount, previous, ratio), and the other modes
            ' get 0–5 with a year-earlier pair.
            For_Count = rsCHARTSOURCE.RecordCount + 1
            If Rdo_Year.Checked Then
                Column_Count = rsCHARTSOURCE.Fields.Count + 1
            Else
                Column_Count = rsCHARTSOURCE.Fields.Count + 3
            End If

            ReDim Stat_Data_Matrix(For_Count, Column_Count)

            ' Field names fill the header row temporarily; it is overwritten further down.
            For Field_i = 0 To rsCHARTSOURCE.Fields.Count - 1
                Stat_Data_Matrix(0, Field_i) = rsCHARTSOURCE.Fields(Field_i).Name
            Next

            For Record_i = 1 To For_Count - 1
                For Field_j = 0 To rsCHARTSOURCE.Fields.Count - 1
                    Stat_Data_Matrix(Record_i, Field_j) = rsCHARTSOURCE.Fields(Field_j).Value
                Next
                rsCHARTSOURCE.MoveNext()
            Next

            ' TEMP_Str already starts with " and " here, so stripping five characters and
            ' re-adding them leaves the same text.
            If Not Is_Empty_Str(TEMP_Str) Then
                TEMP_Str = Strings.Right(TEMP_Str, Len(TEMP_Str) - 5)
                TEMP_Str = " and " & TEMP_Str
            End If

            ' The second query drops the date clause, so a lookup can find periods before the
            ' begin date; the first row in range still gets its prior period.
            Sql_Str = TEMP_Str_Head & TEMP_Str & TEMP_Str_Tail
            rsCHARTSOURCE.Close()
            rsCHARTSOURCE = Nothing
            rsCHARTSOURCE = Db_Access.QueryExt(Sql_Str)

            For Row_i = 1 To For_Count - 1
                Period_Key = Stat_Data_Matrix(Row_i, 0)

                If Rdo_Month.Checked Then
                    Year_Str = Strings.Left(Period_Key, 4)
                    ' Multiplying by 1 turns the two-character month text into a number for
                    ' DateSerial.
                    Month_Value = Strings.Right(Period_Key, 2) * 1
                    ' For January of year Y, the previous key is December of Y-1 and the
                    ' year-earlier key is January of Y-1, both formatted the same way as the
                    ' query's month key.
                    tmp_Date_1 = DateAdd(DateInterval.Month, -1, DateSerial(Year_Str, Month_Value, 1))
                    Prev_Key = Year(tmp_Date_1) & Format(Month(tmp_Date_1), "00")
                    tmp_Date_1 = DateAdd(DateInterval.Year, -1, DateSerial(Year_Str, Month_Value, 1))
                    Last_Year_Key = Year(tmp_Date_1) & Format(Month(tmp_Date_1), "00")

                    ' When no row matches the filter, EOF is true and the comparison value becomes
                    ' 0.
                    rsCHARTSOURCE.Filter = "Payout_Month = " & Prev_Key
                    If rsCHARTSOURCE.EOF Then
                        Stat_Data_Matrix(Row_i, 2) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 2) = rsCHARTSOURCE.Fields(1).Value
                    End If

                    ' The ratio is (current - previous) / previous, so 120 against 100 gives 0.2;
                    ' a zero previous value gives a ratio of 0 instead of dividing by zero.
                    If Stat_Data_Matrix(Row_i, 2) = 0 Then
                        Stat_Data_Matrix(Row_i, 3) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 3) = (Stat_Data_Matrix(Row_i, 1) - Stat_Data_Matrix(Row_i, 2)) / Stat_Data_Matrix(Row_i, 2)
                    End If

                    rsCHARTSOURCE.Filter = "Payout_Month = " & Last_Year_Key
                    If rsCHARTSOURCE.EOF Then
                        Stat_Data_Matrix(Row_i, 4) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 4) = rsCHARTSOURCE.Fields(1).Value
                    End If

                    If Stat_Data_Matrix(Row_i, 4) = 0 Then
                        Stat_Data_Matrix(Row_i, 5) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 5) = (Stat_Data_Matrix(Row_i, 1) - Stat_Data_Matrix(Row_i, 4)) / Stat_Data_Matrix(Row_i, 4)
                    End If

                ElseIf Rdo_Quarter.Checked Then
                    Year_Str = Strings.Left(Period_Key, 4)
                    ' The character after "YYYY-" is the quarter digit.
                    Quarter_Str = Mid(Period_Key, 6, 1)
                    Month_Value = 0
                    ' Maps the quarter to its first month so DateSerial can build a date; an
                    ' unmatched value leaves Month_Value at 0.
                    Select Case Quarter_Str
                        Case 1
                            Month_Value = 1
                        Case 2
                            Month_Value = 4
                        Case 3
                            Month_Value = 7
                        Case 4
                            Month_Value = 10
                    End Select

                    ' Quarter 1 of year Y steps back to Y-1 quarter 4, and its year-earlier key is
                    ' Y-1 quarter 1; DatePart "q" yields 1–4 to match the query key.
                    tmp_Date_1 = DateAdd(DateInterval.Quarter, -1, DateSerial(Year_Str, Month_Value, 1))
                    Prev_Key = Year(tmp_Date_1) & "-" & DatePart("q", tmp_Date_1) & ""
                    tmp_Date_1 = DateAdd(DateInterval.Year, -1, DateSerial(Year_Str, Month_Value, 1))
                    Last_Year_Key = Year(tmp_Date_1) & "-" & DatePart("q", tmp_Date_1) & ""

                    rsCHARTSOURCE.Filter = "Payout_Quarter = " & Prev_Key
                    If rsCHARTSOURCE.EOF Then
                        Stat_Data_Matrix(Row_i, 2) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 2) = rsCHARTSOURCE.Fields(1).Value
                    End If

                    If Stat_Data_Matrix(Row_i, 2) = 0 Then
                        Stat_Data_Matrix(Row_i, 3) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 3) = (Stat_Data_Matrix(Row_i, 1) - Stat_Data_Matrix(Row_i, 2)) / Stat_Data_Matrix(Row_i, 2)
                    End If

                    rsCHARTSOURCE.Filter = "Payout_Quarter = " & Last_Year_Key
                    If rsCHARTSOURCE.EOF Then
                        Stat_Data_Matrix(Row_i, 4) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 4) = rsCHARTSOURCE.Fields(1).Value
                    End If

                    If Stat_Data_Matrix(Row_i, 4) = 0 Then
                        Stat_Data_Matrix(Row_i, 5) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 5) = (Stat_Data_Matrix(Row_i, 1) - Stat_Data_Matrix(Row_i, 4)) / Stat_Data_Matrix(Row_i, 4)
                    End If

                Else
                    ' Year mode has only the previous-year pair, since its matrix has no columns 4
                    ' and 5.
                    Year_Str = Strings.Left(Period_Key, 4)
                    tmp_Date_1 = DateAdd(DateInterval.Year, -1, DateSerial(Year_Str, 1, 1))
                    Prev_Key = Year(tmp_Date_1) & ""

                    rsCHARTSOURCE.Filter = "Payout_Year = " & Prev_Key
                    If rsCHARTSOURCE.EOF Then
                        Stat_Data_Matrix(Row_i, 2) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 2) = rsCHARTSOURCE.Fields(1).Value
                    End If

                    If Stat_Data_Matrix(Row_i, 2) = 0 Then
                        Stat_Data_Matrix(Row_i, 3) = 0
                    Else
                        Stat_Data_Matrix(Row_i, 3) = (Stat_Data_Matrix(Row_i, 1) - Stat_Data_Matrix(Row_i, 2)) / Stat_Data_Matrix(Row_i, 2)
                    End If
                End If
            Next

            If Rdo_Month.Checked Then
                Stat_Data_Matrix(0, 0) = ""
                Stat_Data_Matrix(0, 1) = ""
                Stat_Data_Matrix(0, 2) = ""
                Stat_Data_Matrix(0, 3) = ""
                Stat_Data_Matrix(0, 4) = ""
                Stat_Data_Matrix(0, 5) = ""
            ElseIf Rdo_Quarter.Checked Then
                Stat_Data_Matrix(0, 0) = ""
                Stat_Data_Matrix(0, 1) = ""
                Stat_Data_Matrix(0, 2) = ""
                Stat_Data_Matrix(0, 3) = ""
                Stat_Data_Matrix(0, 4) = ""
                Stat_Data_Matrix(0, 5) = ""
            Else
                Stat_Data_Matrix(0, 0) = ""
                Stat_Data_Matrix(0, 1) = ""
                Stat_Data_Matrix(0, 2) = ""
                Stat_Data_Matrix(0, 3) = ""
            End If

            ' The last matrix row becomes the totals row: each column from 1 upward is summed over
            ' the data rows.
            Stat_Data_Matrix(UBound(Stat_Data_Matrix, 1), 0) = ""
            For Sum_Row_i = 1 To UBound(Stat_Data_Matrix, 1) - 1
                For Sum_Col_j = 1 To UBound(Stat_Data_Matrix, 2)
                    Stat_Data_Matrix(UBound(Stat_Data_Matrix, 1), Sum_Col_j) += Stat_Data_Matrix(Sum_Row_i, Sum_Col_j)
                Next
            Next

            ' Sums of ratio columns are cleared, leaving only the amount totals.
            Stat_Data_Matrix(UBound(Stat_Data_Matrix, 1), 3) = ""
            If Not Rdo_Year.Checked Then
                Stat_Data_Matrix(UBound(Stat_Data_Matrix, 1), 5) = ""
            End If

            ' The recordset and connection are released before the grid is filled from the
            ' in-memory matrix.
            rsCHARTSOURCE.Close()
            rsCHARTSOURCE = Nothing
            Db_Access.DbDisconnect()

            With Data_Show_DataGV
                ' RowCount equals the matrix's upper row bound, so grid rows take matrix rows 1
                ' onward, including the totals row, while row 0 supplies the headers.
                .RowCount = UBound(Stat_Data_Matrix, 1)
                .ColumnCount = UBound(Stat_Data_Matrix, 2) + 1

                For Header_i = 0 To .ColumnCount - 1
                    .Columns(Header_i).HeaderCell.Value = Stat_Data_Matrix(0, Header_i)
                Next

                For Grid_Row_i = 0 To .RowCount - 1
                    For Grid_Col_j = 0 To .ColumnCount - 1
                        Cell_Value = Stat_Data_Matrix(Grid_Row_i + 1, Grid_Col_j)
                        ' Empty or unset matrix cells are shown as blank text.
                        If Is_Empty_Str(Cell_Value) Then
                            Cell_Value = ""
                        End If
                        .Rows(Grid_Row_i).Cells(Grid_Col_j).Value = Cell_Value
                    Next
                Next

                ' Freezing column 3 keeps it and every column left of it in place during
                ' horizontal scrolling.
                .Columns(3).Frozen = True

                ' Sorting is disabled so the totals row stays at the bottom.
                For Sort_Col_i = 0 To .ColumnCount - 1
                    .Columns(Sort_Col_i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                If Rdo_Quarter.Checked Then
                    .Columns(.ColumnCount - 1).Width = 150
                End If
            End With

            Check_Data_Table_Setting = Report_Data_Table_Setting
            Datagrid_Media_Table = Data_Show_DataGV
            Check_Data_Table_Setting.DataGridViewFormatSetting(Datagrid_Media_Table, "", False, -1, "")
            Check_Data_Table_Setting.DataGridViewColFormat(Datagrid_Media_Table, "", 1, 2)
            Check_Data_Table_Setting.DataGridViewColFormat(Datagrid_Media_Table, "", 3, -1)
            ' Columns 4 and 5 exist only in month and quarter modes, so they are formatted only
            ' then.
            If Not Rdo_Year.Checked Then
                Check_Data_Table_Setting.DataGridViewColFormat(Datagrid_Media_Table, "", 4, -1)
                Check_Data_Table_Setting.DataGridViewColFormat(Datagrid_Media_Table, "", 5, -1)
            End If
            Check_Data_Table_Setting.Data_Table_Set_Format_CRB_For_Cell(Datagrid_Media_Table, "累計值 : 終止月以前, 起算月份當年度", 0, False)
            Check_Data_Table_Setting.Set_Number_Right_Display(Datagrid_Media_Table, 1, Datagrid_Media_Table.ColumnCount - 1)
            Check_Data_Table_Setting.setFuValueCellColorDataTable(Datagrid_Media_Table, 3, Datagrid_Media_Table.ColumnCount - 1, "")
            Check_Data_Table_Setting = Nothing
        Catch ex As Exception
            ' On failure the recordset is closed only when it exists and is still open, then the
            ' connection is dropped and the error text is shown.
            If rsCHARTSOURCE IsNot Nothing AndAlso rsCHARTSOURCE.State <> 0 Then
                rsCHARTSOURCE.Close()
                rsCHARTSOURCE = Nothing
            End If
            Db_Access.DbDisconnect()
            MsgBox("顯示資料錯誤:" & ex.Message, MsgBoxStyle.Exclamation, "資料顯示表錯誤")
        End Try

    End Sub

End Class
