' Fills the dgvList grid from the integrated account-information view. It first checks the date
' range and the two search boxes, then runs a query built from Get_Query_Text plus
' Get_Filter_Condition. The form-level RsSearch recordset is read one row at a time into the grid,
' then closed and the connection dropped, and the Catch block does the same cleanup. After the
' copy, the code reformats column 11, applies grid formats, saves the sorted query, computes
' totals and writes the status label.
Partial Public Class Frm_Bank_Withdraw_Mgr
    Inherits Form

    Public Sub GetDataFromDb()
        Try

            Dim Filter_Condition As String
            Dim TextRowValue As String
            Dim StatusTail As String
            Dim StatusText As String
            Dim CellValue As Object
            ' startDay reads the To picker and endDay reads the From picker. So the DateDiff below
            ' is positive only when From is later than To, and then the load is cancelled.
            Dim startDay As Date = dtpToDate.Value
            Dim endDay As Date = dtpFromDate.Value
            Dim SearchType As String
            Dim SearchText As String
            Dim icnt As Integer
            Dim jcnt As Integer
            Dim kcnt As Integer
            Dim rcnt As Integer

            SearchText = txSearch_Cont.Text
            SearchType = txSearch_Company.Text
            If DateDiff(DateInterval.Day, startDay, endDay) > 0 Then
                MsgBox("개시일이 종료일보다 큽니다.", MsgBoxStyle.Exclamation, "알림")
                ' On a bad range, the pickers are reset to a six-month window ending today.
                dtpFromDate.Value = DateAdd(DateInterval.Month, -6, Today)
                dtpToDate.Value = Today
                Exit Sub
            Else

                ' Each search box is optional, but if it is filled it must be numeric. Otherwise
                ' it is cleared and focused, and the load stops before any query runs.
                If Not IsEmptyValue(SearchText) Then '검색내용이 있으면
                    If Not IsNumeric(SearchText) Then
                        MsgBox("", MsgBoxStyle.Exclamation, "")
                        txSearch_Cont.Text = ""
                        txSearch_Cont.Focus()
                        Exit Sub
                    End If
                End If

                If Not IsEmptyValue(SearchType) Then '검색내용이 있으면
                    If Not IsNumeric(SearchType) Then
                        MsgBox("", MsgBoxStyle.Exclamation, "")
                        txSearch_Company.Text = ""
                        txSearch_Company.Focus()
                        Exit Sub
                    End If
                End If

                Filter_Condition = Get_Filter_Condition()

                ' The constant "1=1" condition lets the filter text be appended with no WHERE
                ' handling of its own.
                TextRowValue = Get_Query_Text("SELECT Distinct * FROM vIEW계좌통합_계좌정보통합 where 1=1 ") + Filter_Condition

                RsSearch = DbConn.QueryExt(TextRowValue)
                ' Sorting the recordset before reading makes the rows land in the grid in CUST_NO
                ' order.
                RsSearch.Sort = "CUST_NO"

                ' The grid is sized up front from RecordCount and Fields.Count, then filled cell
                ' by cell.
                dgvList.RowCount = RsSearch.RecordCount
                dgvList.ColumnCount = RsSearch.Fields.Count

                With dgvList
                    For icnt = 0 To .ColumnCount - 1

                        .Columns(icnt).HeaderCell.Value = RsSearch.Fields(icnt).Name

                    Next

                    For jcnt = 0 To .RowCount - 1

                        For kcnt = 0 To .ColumnCount - 1
                            CellValue = RsSearch.Fields(kcnt).Value
                            ' Values that IsEmptyValue reports as empty are stored as empty
                            ' strings.
                            If IsEmptyValue(CellValue) Then
                                CellValue = ""
                            End If
                            .Rows(jcnt).Cells(kcnt).Value = CellValue
                        Next kcnt

                        ' The recordset advances once per grid row, after all of that row's
                        ' columns have been copied.
                        RsSearch.MoveNext()

                    Next jcnt

                    ' The recordset and connection are released here, because the steps below only
                    ' touch the grid.
                    RsSearch.Close()
                    RsSearch = Nothing
                    DbConn.DbDisconnect()

                    For rcnt = 0 To .RowCount - 1
                        ' Column 11 is passed through AccountUtil.Get_Account_No. Empty cells are
                        ' left unchanged, and the result depends on the view's column order.
                        CellValue = .Rows(rcnt).Cells(11).Value
                        If Not IsEmptyValue(CellValue) Then
                            CellValue = AccountUtil.Get_Account_No(CellValue)
                        End If
                        .Rows(rcnt).Cells(11).Value = CellValue
                    Next rcnt
                End With

                With GridSetting
                    .DataGridViewFormatSetting(dgvList, "Frm_Bank_Withdraw_Mgr", False, -1, "宋体")
                    ' Column 16 gets a two-decimal amount format and right alignment, and column 1
                    ' gets a date format.
                    .DataGridViewColFormat(dgvList, "#,##0.00", 16)
                    .Set_Number_Right_Display(dgvList, 16, 16)
                    .DataGridViewColFormat(dgvList, "yyyy-MM-dd", 1)
                End With

                If IsEmptyValue(Filter_Condition) Then
                    TextRowValue += ""
                Else
                    TextRowValue += ""
                End If
                ' The saved query matches the one that ran, plus the same CUST_NO ordering.
                TextRowValue += " Order By CUST_NO"
                Save_Grid_Query(dgvList, TextRowValue, False)

                With dgvList
                    ' Freezing column 3 keeps the first four columns visible during horizontal
                    ' scrolling.
                    .Columns(3).Frozen = True
                    .Columns(.ColumnCount - 1).Width = 160
                End With

                ' Totals are computed before the status text is built, since Get_Total_Text is
                ' appended to it.
                Calc_Grid_Total()

                StatusTail = ""
                StatusText = AnalysisStatus.Get_Analysis_On_Status() & StatusTail
                StatusText = StatusText & Get_Total_Text()
                lblStatus.Text = StatusText

            End If
        Catch ex As Exception
            If RsSearch IsNot Nothing AndAlso RsSearch.State = ADODB.ObjectStateEnum.adStateOpen Then
                RsSearch.Close()
                RsSearch = Nothing
                DbConn.DbDisconnect()
            End If
            MsgBox("조회처리중 오류가 발생하였습니다" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "오류 알림")
        End Try

    End Sub

End Class
