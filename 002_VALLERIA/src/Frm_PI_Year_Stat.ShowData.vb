Imports System.Text
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Interaction

Partial Public Class Frm_PI_Year_Stat
    Inherits Form

    ''' <summary>
    ''' Builds the yearly income and payout report. It runs one grouped payout query and one grouped
    ''' income query, adds row and column totals to each, and merges them into Rpt with income
    ''' first, payout next and a difference row last. It then writes a fixed-width text report into
    ''' RtbData and styles its headings.
    ''' </summary>
    Public Sub Show_Data()
        Dim Kl As Date
        Dim Year_1 As Integer
        Dim StartDate, EndDate As Object
        Dim SqlHead, SqlDate, SqlTail, SqlText As Object
        Dim RowCnt, ColCnt As Object
        Dim Data1(,), Data2(,), Rpt(,) As Object
        Dim Rows1, Rows2, TotRow, ColMax, ColIdx, Cell As Object
        Dim I, J As Object
        Dim C, R, K As Integer
        Dim Enc As Encoding
        Dim VLine, Sep, Lf, HLine, Title, TitlePad, DateText, YearText, Gap, HeadLine As Object
        Dim Col1W, ColW, TotW, Pad, Txt As Object

        Try
            ' Only the year of this date is used, so any day in the year gives the same report.
            Kl = Vou_Date.Value
            Year_1 = Year(Kl)
            ' For 2024 the range runs from 2024-01-01 to 2024-12-31.
            StartDate = DateSerial(Year_1, 1, 1)
            EndDate = DateSerial(Year_1, 12, 31)

            '查询本年数据
            SqlDate = "Payout_Date >= #" & FormatDate(StartDate, "") & "# and date(Payout_Date) <= #" & FormatDate(EndDate, "") & "#"
            ' The radio buttons set the query shape: month gives twelve period columns, quarter
            ' gives four, and any other choice gives a count and a sum.
            If Opt_Month.Checked Then
                ' Each period column sums (p.M = n) * p.V, where the comparison evaluates to 1 or
                ' 0, so only amounts from month n are added. Through LIKE Item_Id || '%', each
                ' item under 'ZC' collects every payout whose Item_Id begins with its own. The
                ' INNER JOIN leaves out items with no payouts in the year.
                SqlHead = "SELECT i.Item_Name AS Item_Name, Sum((p.M = 1) * p.V) AS [1], Sum((p.M = 2) * p.V) AS [2], Sum((p.M = 3) * p.V) AS [3], Sum((p.M = 4) * p.V) AS [4], Sum((p.M = 5) * p.V) AS [5], Sum((p.M = 6) * p.V) AS [6], Sum((p.M = 7) * p.V) AS [7], Sum((p.M = 8) * p.V) AS [8], Sum((p.M = 9) * p.V) AS [9], Sum((p.M = 10) * p.V) AS [10], Sum((p.M = 11) * p.V) AS [11], Sum((p.M = 12) * p.V) AS [12] FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, CAST(strftime('%m', Payout_Date) AS INTEGER) AS M, Amt * Amount AS V FROM M_Payout WHERE "
                SqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'ZC' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
                SqlText = SqlHead & SqlDate & SqlTail
            ElseIf Opt_Quarter.Checked Then
                ' Integer division by 3 maps months to quarters: month 8 gives (8 + 2) / 3 = 3,
                ' and month 12 gives 14 / 3 = 4.
                SqlHead = "SELECT i.Item_Name AS Item_Name, Sum((p.M = 1) * p.V) AS [1], Sum((p.M = 2) * p.V) AS [2], Sum((p.M = 3) * p.V) AS [3], Sum((p.M = 4) * p.V) AS [4] FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, (CAST(strftime('%m', Payout_Date) AS INTEGER) + 2) / 3 AS M, Amt * Amount AS V FROM M_Payout WHERE "
                SqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'ZC' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
                SqlText = SqlHead & SqlDate & SqlTail
            Else
                ' Field [1] is the number of payout rows and [2] their total amount; ratio mode
                ' later takes shares from [2].
                SqlHead = "SELECT i.Item_Name AS Item_Name, Count(p.V) AS [1], Sum(p.V) AS [2] FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, 1 AS M, Amt * Amount AS V FROM M_Payout WHERE "
                SqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'ZC' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
                SqlText = SqlHead & SqlDate & SqlTail
            End If
            Rs = DB.QueryExt(SqlText)
            ' Relies on RecordCount giving the real record count; the extra 1 is the field-name
            ' row. With no records the totals row keeps only its label.
            RowCnt = Rs.RecordCount + 1
            ' ColCnt counts Item_Name too, so month mode gives 13 fields and quarter mode 5.
            ColCnt = Rs.Fields.Count
            ' Bounds are upper limits, so there is one spare row and one spare column. Row 0 holds
            ' the field names, the last row the column totals and the last column the row totals.
            ' For example, 3 records and 4 fields give a 5 x 5 array.
            ReDim Data1(RowCnt, ColCnt)
            For I = 0 To ColCnt - 1
                ' Besides the label, the field names are the period numbers "1", "2" and so on,
                ' which the merge step later uses as report column indexes.
                Data1(0, I) = Rs.Fields(I).Name
            Next
            For I = 1 To RowCnt - 1
                For J = 0 To ColCnt - 1
                    Data1(I, J) = Rs.Fields(J).Value
                Next
                Rs.MoveNext()
            Next
            ' The totals row shares column 0 with the item names, so its label prints in the name
            ' column.
            Data1(RowCnt, 0) = "合计"

            '计算行合计
            For I = 0 To RowCnt - 1
                For J = 1 To ColCnt - 1
                    Cell = Data1(I, J)
                    ' Nulls and text count as 0 so a missing value does not break the sum.
                    If Not IsNumeric(Cell) Then Cell = 0
                    ' The total cell starts empty, and the first addition treats that as zero.
                    Data1(I, ColCnt) += Cell
                Next
            Next

            '计算列合计
            For I = 1 To ColCnt
                ' Runs through column ColCnt, so the row totals are summed as well and the
                ' bottom-right cell ends up as the grand total.
                For J = 1 To RowCnt - 1
                    Cell = Data1(J, I)
                    If Not IsNumeric(Cell) Then Cell = 0
                    ' Stops before row RowCnt, so the totals row never adds to itself.
                    Data1(RowCnt, I) += Cell
                Next
            Next
            ' Blanks the header row's total cell, which the row-total loop filled because that
            ' loop starts at row 0.
            Data1(0, ColCnt) = ""

            ' Same year range as the first query; only the query text differs.
            SqlDate = "Income_Date >= #" & FormatDate(StartDate, "") & "# and date(Income_Date) <= #" & FormatDate(EndDate, "") & "#"
            ' Same three query shapes as for payouts, but over M_Income and the items under 'SR'.
            If Opt_Month.Checked Then
                SqlHead = "SELECT i.Item_Name AS Item_Name, Sum((p.M = 1) * p.V) AS [1], Sum((p.M = 2) * p.V) AS [2], Sum((p.M = 3) * p.V) AS [3], Sum((p.M = 4) * p.V) AS [4], Sum((p.M = 5) * p.V) AS [5], Sum((p.M = 6) * p.V) AS [6], Sum((p.M = 7) * p.V) AS [7], Sum((p.M = 8) * p.V) AS [8], Sum((p.M = 9) * p.V) AS [9], Sum((p.M = 10) * p.V) AS [10], Sum((p.M = 11) * p.V) AS [11], Sum((p.M = 12) * p.V) AS [12] FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, CAST(strftime('%m', Income_Date) AS INTEGER) AS M, Amt * Amount AS V FROM M_Income WHERE "
                SqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'SR' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
                SqlText = SqlHead & SqlDate & SqlTail
            ElseIf Opt_Quarter.Checked Then
                SqlHead = "SELECT i.Item_Name AS Item_Name, Sum((p.M = 1) * p.V) AS [1], Sum((p.M = 2) * p.V) AS [2], Sum((p.M = 3) * p.V) AS [3], Sum((p.M = 4) * p.V) AS [4] FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, (CAST(strftime('%m', Income_Date) AS INTEGER) + 2) / 3 AS M, Amt * Amount AS V FROM M_Income WHERE "
                SqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'SR' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
                SqlText = SqlHead & SqlDate & SqlTail
            Else
                SqlHead = "SELECT i.Item_Name AS Item_Name, Count(p.V) AS [1], Sum(p.V) AS [2] FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, 1 AS M, Amt * Amount AS V FROM M_Income WHERE "
                SqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'SR' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
                SqlText = SqlHead & SqlDate & SqlTail
            End If
            Rs = DB.QueryExt(SqlText)
            RowCnt = Rs.RecordCount + 1
            ColCnt = Rs.Fields.Count
            ReDim Data2(RowCnt, ColCnt)
            For I = 0 To ColCnt - 1
                Data2(0, I) = Rs.Fields(I).Name
            Next
            For I = 1 To RowCnt - 1
                For J = 0 To ColCnt - 1
                    Data2(I, J) = Rs.Fields(J).Value
                Next
                Rs.MoveNext()
            Next
            Data2(RowCnt, 0) = "合计"

            '计算行合计
            For I = 1 To RowCnt - 1
                ' This row-total loop starts at row 1, so the header row's total cell stays empty
                ' until it is set below.
                For J = 1 To ColCnt - 1
                    Cell = Data2(I, J)
                    If Not IsNumeric(Cell) Then Cell = 0
                    Data2(I, ColCnt) += Cell
                Next
            Next

            '计算列合计
            For I = 1 To ColCnt
                For J = 1 To RowCnt - 1
                    Cell = Data2(J, I)
                    If Not IsNumeric(Cell) Then Cell = 0
                    Data2(RowCnt, I) += Cell
                Next
            Next
            Data2(0, ColCnt) = ""

            '合并两组数据
            Rows2 = UBound(Data2, 1)
            ' Each UBound is the index of that set's totals row, one past its last record.
            Rows1 = UBound(Data1, 1)
            ' Rows 1 to Rows2 take the second set including its totals row, the next Rows1 rows
            ' take the first set, and TotRow holds the difference. For example, Rows2 = 4 and
            ' Rows1 = 4 give TotRow = 9.
            TotRow = Rows2 + Rows1 + 1
            ' Column 0 is the label and ColMax the row total, so month mode needs 12 + 2 columns,
            ' quarter 4 + 2, and year mode count and sum + 2.
            If Opt_Month.Checked Then
                ColMax = 13
            ElseIf Opt_Quarter.Checked Then
                ColMax = 5
            Else
                ColMax = 3
            End If
            ' Rows run from 0, the header, to TotRow, the difference row.
            ReDim Rpt(TotRow, ColMax)
            Rpt(0, 0) = ""
            ' The header of the row-total column stays blank in every mode.
            Rpt(0, ColMax) = ""

            ' Ratio layout: column 1 is the count, column 2 the share of the year's amount, and
            ' column 3 the amount.
            If Chk_Ratio.Checked Then
                Rpt(0, 1) = ""
                Rpt(0, 2) = ""
                ' Each row's share is its column 2 value over the column 2 total, and a zero total
                ' shows 0%. The totals row itself comes out as 100%.
                Cell = Data2(Rows2, 2)
                ' Runs through Rows2, so the income totals row is copied too and gets the 100%
                ' share.
                For I = 1 To Rows2
                    Rpt(I, 0) = Data2(I, 0)
                    Rpt(I, 1) = Data2(I, 1)
                    If Cell <> 0 AndAlso IsNumeric(Data2(I, 2)) Then
                        Rpt(I, 2) = FormatPercent(Data2(I, 2) / Cell, 4)
                    Else
                        Rpt(I, 2) = FormatPercent(0, 4)
                    End If
                    Rpt(I, 3) = Data2(I, 2)
                Next
                ' The payout shares are taken over the payout total, not the income total.
                Cell = Data1(Rows1, 2) * 1
                For J = 1 To Rows1
                    ' Payout rows sit below all income rows, offset by Rows2.
                    Rpt(Rows2 + J, 0) = Data1(J, 0)
                    Rpt(Rows2 + J, 1) = Data1(J, 1)
                    If Cell <> 0 AndAlso IsNumeric(Data1(J, 2)) Then
                        Rpt(Rows2 + J, 2) = FormatPercent(Data1(J, 2) / Cell, 4)
                    Else
                        Rpt(Rows2 + J, 2) = FormatPercent(0, 4)
                    End If
                    Rpt(Rows2 + J, 3) = Data1(J, 2)
                Next
            Else
                ' Period headers are the numbers 1 to ColMax - 1, matching the field names used as
                ' column indexes below.
                For I = 1 To ColMax - 1
                    Rpt(0, I) = I
                Next
                For C = 0 To UBound(Data2, 2)
                    ' Inner field names must be period numbers from 1 to ColMax - 1, because each
                    ' name becomes the report column index. The last data column, holding the row
                    ' totals, always goes to ColMax.
                    If C > 0 And C < UBound(Data2, 2) Then
                        ' In month mode the field named "3" goes to report column 3.
                        ColIdx = Data2(0, C)
                    ElseIf C = 0 Then
                        ColIdx = C
                    Else
                        ' The last column of Data2 holds the row totals computed above.
                        ColIdx = ColMax
                    End If
                    For I = 1 To Rows2
                        Rpt(I, ColIdx) = Data2(I, C)
                    Next
                Next
                For C = 0 To UBound(Data1, 2)
                    If C > 0 And C < UBound(Data1, 2) Then
                        ColIdx = Data1(0, C)
                    ElseIf C = 0 Then
                        ColIdx = C
                    Else
                        ColIdx = ColMax
                    End If
                    For J = 1 To Rows1
                        ' Rows2 + Rows1 equals TotRow - 1, so the payout totals row lands just
                        ' above the difference row.
                        Rpt(Rows2 + J, ColIdx) = Data1(J, C)
                    Next
                Next
                ' With Rows2 = 4 and Rows1 = 4, income totals are in row 4, payout totals in row 8
                ' and the difference in row 9.
                Rpt(TotRow, 0) = "差额"
                For I = 1 To ColMax
                    ' The difference is the second set's totals row minus the first set's totals
                    ' row, column by column.
                    Rpt(TotRow, I) = Rpt(Rows2, I) - Rpt(TotRow - 1, I)
                Next
            End If
            ' The ratio branch fills no difference row of its own, so it is labelled and filled
            ' here.
            If Chk_Ratio.Checked Then
                Rpt(TotRow, 0) = "差额"
                ' In ratio mode only the amount column gets a difference; shares are not
                ' subtracted.
                Rpt(TotRow, 3) = Rpt(Rows2, 3) - Rpt(TotRow - 1, 3)
            End If

            '格式化数值
            For R = 1 To UBound(Rpt, 1)
                ' Starts at row 1, so the header row keeps its raw period numbers.
                For K = 0 To UBound(Rpt, 2)
                    Cell = Rpt(R, K)
                    ' Empty periods become 0 here, so they print as a formatted zero rather than a
                    ' blank.
                    If IsNullValue(Cell) Then Cell = 0
                    If IsNumeric(Cell) Then
                        If Chk_Ratio.Checked Then
                            ' In ratio mode the label and count columns keep their raw values, and
                            ' only columns 2 and 3 pass through Format.
                            If K > 1 Then
                                Rpt(R, K) = Format(Cell, "")
                            End If
                        Else
                            Rpt(R, K) = Format(Cell, "")
                        End If
                    End If
                    ' This runs for every cell, so the last row's columns 1 and 2 end up blank
                    ' even after this pass formats them.
                    If Chk_Ratio.Checked Then
                        Rpt(UBound(Rpt, 1), 1) = ""
                        Rpt(UBound(Rpt, 1), 2) = ""
                    End If
                Next
            Next

            '生成报表文本
            Enc = Encoding.Default
            VLine = ""
            Sep = ""
            Lf = vbCrLf
            HLine = ""
            If Opt_Month.Checked Then
                ' Month mode needs 13 value columns, so they are narrower than in the other
                ' layouts.
                ColW = 15
                Col1W = 30
            Else
                ColW = 22
                Col1W = 35
            End If
            ' Month gives 30 + 15 * 13 = 225 characters, quarter 35 + 22 * 5 = 145, and ratio 35 +
            ' 22 * 3 = 101.
            TotW = Col1W + ColW * UBound(Rpt, 2)
            Title = "年度收支统计表"
            ' Centres the title, shifted 3 to the left. For example, TotW 225 and a title width of
            ' 20 give Int(205 / 2) - 3 = 99.
            TitlePad = Int((TotW - StrWidth(Title)) / 2) - 3
            Title = Space(TitlePad) & Title
            DateText = "" & Format(Today, "")
            YearText = "" & Year_1 & ""
            ' The date is printed at the left and the year at the right of one line TotW wide.
            Gap = TotW - StrWidth(DateText) - StrWidth(YearText)
            ' Clamped because Space rejects a negative count.
            If Gap < 0 Then Gap = 0
            HeadLine = DateText & Space(Gap) & YearText
            ' The rule line is exactly TotW dashes, matching the width of the rows.
            For I = 1 To TotW
                HLine = HLine & "-"
            Next

            Txt = ""
            Txt &= Lf
            Txt &= Title
            Txt &= Lf
            Txt &= Lf
            Txt &= VLine
            Txt &= HeadLine
            Txt &= Lf
            Txt &= VLine
            Txt &= HLine
            Txt &= Lf
            Txt &= VLine
            Cell = ""
            ' Pads the empty corner cell to the label column's width, so the period headers start
            ' above the first value column.
            Pad = Col1W - StrWidth(Cell)
            If Pad < 0 Then Pad = 0
            Cell = Cell & Space(Pad)
            Txt &= Cell

            '表头
            For K = 1 To UBound(Rpt, 2) - 1
                ' Each header is right-aligned in ColW characters, the same way as the numbers
                ' below it.
                If Opt_Month.Checked Then
                    Cell = Rpt(0, K) & ""
                    Pad = ColW - StrWidth(Cell)
                    If Pad < 0 Then Pad = 0
                    Cell = Space(Pad) & Cell
                    Txt &= Cell
                ElseIf Opt_Quarter.Checked Then
                    Cell = Rpt(0, K) & ""
                    Pad = ColW - StrWidth(Cell)
                    If Pad < 0 Then Pad = 0
                    Cell = Space(Pad) & Cell
                    Txt &= Cell
                Else
                    Cell = Rpt(0, K)
                    Pad = ColW - StrWidth(Cell)
                    If Pad < 0 Then Pad = 0
                    Cell = Space(Pad) & Cell
                    Txt &= Cell
                End If
            Next
            ' The header of the row-total column, blank in every mode.
            Cell = Rpt(0, UBound(Rpt, 2))
            Pad = ColW - StrWidth(Cell)
            If Pad < 0 Then Pad = 0
            Cell = Space(Pad) & Cell
            Txt &= Cell
            Txt &= Lf
            Txt &= VLine
            Txt &= HLine
            Txt &= Lf
            Txt &= VLine
            ' Income rows come first, under this label.
            Txt &= "本年度收入"
            Txt &= Lf

            '本年数据行
            For R = 1 To UBound(Data2, 1)
                ' Covers income rows 1 to Rows2, ending with the income totals row.
                Txt &= VLine
                ' Every row except the section's totals row gets the Sep prefix; its width comes
                ' off the padding so the number columns stay aligned.
                If R < UBound(Data2, 1) Then Txt &= Sep
                Cell = Rpt(R, 0)
                If IsNullValue(Cell) Then Cell = ""
                ' Long labels keep their first 12 characters plus a marker; the check counts
                ' characters, not StrWidth.
                If Len(Cell) > 13 Then Cell = Mid(Cell, 1, 12) & ""
                If R < UBound(Data2, 1) Then
                    Pad = Col1W - StrWidth(Sep) - StrWidth(Cell)
                Else
                    Pad = Col1W - StrWidth(Cell)
                End If
                If Pad < 0 Then Pad = 0
                Txt &= Cell & Space(Pad)
                ' Values are right-aligned by left padding to ColW, so the digits line up under
                ' the headers.
                For K = 1 To UBound(Rpt, 2)
                    Cell = Rpt(R, K)
                    If IsNullValue(Cell) Then Cell = ""
                    Pad = ColW - StrWidth(Cell)
                    If Pad < 0 Then Pad = 0
                    Txt &= Space(Pad) & Cell
                Next
                Txt &= Lf
            Next
            Txt &= VLine
            Txt &= HLine
            Txt &= Lf
            Txt &= VLine
            Txt &= "本年度支出"
            Txt &= Lf

            '对比数据行
            For R = UBound(Data2, 1) + 1 To UBound(Rpt, 1) - 1
                ' Covers rows Rows2 + 1 to TotRow - 1, the payout records followed by the payout
                ' totals row.
                Txt &= VLine
                ' TotRow - 1 is the payout totals row, so as in the income section only the totals
                ' row goes without Sep.
                If R < UBound(Rpt, 1) - 1 Then Txt &= Sep
                Cell = Rpt(R, 0)
                If IsNullValue(Cell) Then Cell = ""
                If Len(Cell) > 13 Then Cell = Mid(Cell, 1, 12) & ""
                If R < UBound(Rpt, 1) - 1 Then
                    Pad = Col1W - StrWidth(Sep) - StrWidth(Cell)
                Else
                    Pad = Col1W - StrWidth(Cell)
                End If
                If Pad < 0 Then Pad = 0
                Txt &= Cell & Space(Pad)
                For K = 1 To UBound(Rpt, 2)
                    Cell = Rpt(R, K)
                    If IsNullValue(Cell) Then Cell = ""
                    Pad = ColW - StrWidth(Cell)
                    If Pad < 0 Then Pad = 0
                    Txt &= Space(Pad) & Cell
                Next
                Txt &= Lf
            Next

            '差额行
            Txt &= VLine
            Txt &= HLine
            Txt &= Lf
            Txt &= VLine & Sep
            ' The difference row is always laid out with Sep, whichever layout is active.
            Cell = Rpt(UBound(Rpt, 1), 0)
            Pad = Col1W - StrWidth(Sep) - StrWidth(Cell)
            If Pad < 0 Then Pad = 0
            Cell = Cell & Space(Pad)
            Txt &= Cell
            For K = 1 To UBound(Rpt, 2)
                Cell = Rpt(UBound(Rpt, 1), K)
                If IsNullValue(Cell) Then Cell = ""
                Pad = ColW - StrWidth(Cell)
                If Pad < 0 Then Pad = 0
                Txt &= Space(Pad) & Cell
            Next
            Txt &= Lf
            Txt &= VLine
            Txt &= HLine
            Txt &= Lf
            ' The whole report is assigned at once, which replaces any earlier report and its
            ' formatting.
            RtbData.Text = Txt

            '设置显示格式
            Cell = RtbData.Find("年度收支统计表")
            ' Find returns the start of the first match; the selection length of 7 is the title's
            ' character count.
            RtbData.SelectionStart = Cell
            RtbData.SelectionLength = 7
            RtbData.SelectionFont = New Font("", 18, FontStyle.Bold)
            ' A length of 5 covers the income section label.
            Cell = RtbData.Find("本年度收入")
            RtbData.SelectionStart = Cell
            RtbData.SelectionLength = 5
            RtbData.SelectionFont = New Font("仿宋体", 9, FontStyle.Bold)
            RtbData.SelectionColor = Color.Blue
            Cell = RtbData.Find("本年度支出")
            RtbData.SelectionStart = Cell
            RtbData.SelectionLength = 5
            RtbData.SelectionFont = New Font("仿宋体", 9, FontStyle.Bold)
            RtbData.SelectionColor = Color.Blue
            ' Find takes the first occurrence of this text, which is the difference row label
            ' unless an item name earlier in the report contains it.
            Cell = RtbData.Find("差额")
            RtbData.SelectionStart = Cell
            RtbData.SelectionLength = 2
            RtbData.SelectionFont = New Font("仿宋体", 9, FontStyle.Bold)
            RtbData.SelectionColor = Color.Red

            ' Reached only when every step succeeds; an exception skips straight to the catch.
            Rs.Close()
            Rs = Nothing
            DB.DbDisconnect()
        Catch ex As Exception
            ' Any failure ends here with a message; if it happens before the text is set, RtbData
            ' keeps its previous contents.
            MsgBox("数据计算错误: " & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

End Class
