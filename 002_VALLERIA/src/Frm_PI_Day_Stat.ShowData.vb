' Builds an income-and-expenditure summary report for the date range picked on the form and shows
' it as fixed-width text in RtbEditor. Two grouped queries run, one for payouts under top-level
' items with parent 'ZC' and one for incomes under parent 'SR'. Each result is copied into an
' array with a header row, a row-total column and a column-total row. Both arrays are merged into
' one output table of name, count, share of total and amount, with a difference row at the end.
' That table is then padded into aligned text, and the labels are restyled.
Imports System.Text

Partial Public Class Frm_PI_Day_Stat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses AccessDB.PubRs as its single recordset for both queries in turn, and the Qfwx
    ''' connection, and disconnects on success and on error; the two reads must stay in sequence
    ''' because the second query reuses PubRs after the first is closed.
    ''' </summary>
    Sub Show_Data()
        Try
            ' All working values are typed Object, so the sums, comparisons and string padding
            ' below rely on late binding to pick numeric or string behaviour at run time.
            Dim Tempdate1, tmpdate2 As Object
            Dim tmpRows, tmpCols As Object
            Dim shValueArray(,), shValueArray2(,), shOutArray(,) As Object
            Dim shRows1, shRows2, shAllRows, shAllCols As Object
            Dim tmpSqlHead, tmpSqlWhere, tmpSqlTail, tmpSql As Object
            Dim shRow, shCol As Object
            Dim TempVal, shLen As Object
            Dim tmpEncoding As Encoding
            Dim shLeft, shSplit, shCrLf, shLine As Object
            Dim shColWidth, shFirstWidth, shTotalWidth As Object
            Dim shTitle, shTitleSpace, shPrintDate, shDateRange, shSpace, shSubTitle As Object
            Dim shOutString As Object
            Dim i, j As Integer

            Tempdate1 = kssj_kssk.Value
            tmpdate2 = kssj_jssk.Value
            ' DateDiff(Day, end, start) is positive only when the start date is after the end
            ' date; equal dates pass.
            If DateDiff(DateInterval.Day, tmpdate2, Tempdate1) > 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ' An inverted range is replaced by the twelve months up to today, and the user
                ' must run the report again.
                kssj_kssk.Value = DateAdd(DateInterval.Month, -12, Today)
                kssj_jssk.Value = Today
                Exit Sub
            End If

            '第一次查询
            tmpSqlWhere = "Payout_Date >= #" & PubModule.DateToStr(Tempdate1, "") & "# and date(Payout_Date) <= #" & PubModule.DateToStr(tmpdate2, "") & "#"
            ' The prefix match p.Item_Id LIKE i.Item_Id || '%' rolls every sub-item's rows up into
            ' its top-level item, and Amt * Amount gives each row's value, so Times counts rows
            ' and Amount sums values per item.
            tmpSqlHead = "SELECT i.Item_Name AS Item_Name, Count(p.V) AS Times, Sum(p.V) AS Amount FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, Amt * Amount AS V FROM M_Payout WHERE "
            tmpSqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'ZC' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
            tmpSql = tmpSqlHead & tmpSqlWhere & tmpSqlTail
            AccessDB.PubRs = AccessDB.Qfwx.QueryExt(tmpSql)
            ' The array is sized (RecordCount + 1, field count): row 0 holds field names, rows
            ' 1..RecordCount hold records, row tmpRows is the totals row, and column tmpCols is an
            ' extra row-total column.
            tmpRows = AccessDB.PubRs.RecordCount + 1
            tmpCols = AccessDB.PubRs.Fields.Count
            ReDim shValueArray(tmpRows, tmpCols)

            For shCol = 0 To tmpCols - 1
                shValueArray(0, shCol) = AccessDB.PubRs.Fields(shCol).Name
            Next shCol

            For shRow = 1 To tmpRows - 1
                For shCol = 0 To tmpCols - 1
                    shValueArray(shRow, shCol) = AccessDB.PubRs.Fields(shCol).Value
                Next shCol
                AccessDB.PubRs.MoveNext() '移动到下一条记录
            Next shRow

            ' Labels the totals row; its numeric cells are filled by the column-sum loop below.
            shValueArray(tmpRows, 0) = ""

            ' The row-total column adds every numeric cell in the row and counts non-numeric ones,
            ' such as names or nulls, as zero; in practice this is Times plus Amount.
            For shRow = 0 To tmpRows - 1
                For shCol = 0 To tmpCols - 1
                    TempVal = shValueArray(shRow, shCol)
                    If Not IsNumeric(TempVal) Then
                        TempVal = 0
                    End If
                    shValueArray(shRow, tmpCols) += TempVal
                Next shCol
            Next shRow

            ' Sums each numeric column, the row-total column included, over the data rows only,
            ' into the last row. Example: Amount values 100 and 300 give 400 in the totals row.
            For shCol = 1 To tmpCols
                For shRow = 1 To tmpRows - 1
                    TempVal = shValueArray(shRow, shCol)
                    If Not IsNumeric(TempVal) Then
                        TempVal = 0
                    End If
                    shValueArray(tmpRows, shCol) += TempVal
                Next shRow
            Next shCol

            ' The header row had picked up a zero from the row-total pass, so it is blanked here.
            shValueArray(0, tmpCols) = ""
            ' The first recordset must be closed here because PubRs is reassigned by the next
            ' query.
            AccessDB.PubRs.Close()

            '第二次查询
            tmpSqlWhere = "Income_Date >= #" & PubModule.DateToStr(Tempdate1, "") & "# and date(Income_Date) <= #" & PubModule.DateToStr(tmpdate2, "") & "#"
            ' The income query has the same shape as the payout one but reads M_Income and the
            ' 'SR' item tree, so the same column positions apply.
            tmpSqlHead = "SELECT i.Item_Name AS Item_Name, Count(p.V) AS Times, Sum(p.V) AS Amount FROM M_Sys_Item i INNER JOIN (SELECT Item_Id, Amt * Amount AS V FROM M_Income WHERE "
            tmpSqlTail = ") p ON p.Item_Id LIKE i.Item_Id || '%' WHERE i.Parent_Item_Id = 'SR' GROUP BY i.Item_Id, i.Item_Name ORDER BY i.Sort_Height, i.Item_Id"
            tmpSql = tmpSqlHead & tmpSqlWhere & tmpSqlTail
            AccessDB.PubRs = AccessDB.Qfwx.QueryExt(tmpSql)
            tmpRows = AccessDB.PubRs.RecordCount + 1
            tmpCols = AccessDB.PubRs.Fields.Count
            ReDim shValueArray2(tmpRows, tmpCols)

            For shCol = 0 To tmpCols - 1
                shValueArray2(0, shCol) = AccessDB.PubRs.Fields(shCol).Name
            Next shCol

            For shRow = 1 To tmpRows - 1
                For shCol = 0 To tmpCols - 1
                    shValueArray2(shRow, shCol) = AccessDB.PubRs.Fields(shCol).Value
                Next shCol
                AccessDB.PubRs.MoveNext() '移动到下一条记录
            Next shRow

            shValueArray2(tmpRows, 0) = ""

            ' Unlike the payout pass, this starts at row 1, so the header cell of the row-total
            ' column is never summed before it is blanked.
            For shRow = 1 To tmpRows - 1
                For shCol = 0 To tmpCols - 1
                    TempVal = shValueArray2(shRow, shCol)
                    If Not IsNumeric(TempVal) Then
                        TempVal = 0
                    End If
                    shValueArray2(shRow, tmpCols) += TempVal
                Next shCol
            Next shRow

            For shCol = 1 To tmpCols
                For shRow = 1 To tmpRows - 1
                    TempVal = shValueArray2(shRow, shCol)
                    If Not IsNumeric(TempVal) Then
                        TempVal = 0
                    End If
                    shValueArray2(tmpRows, shCol) += TempVal
                Next shRow
            Next shCol

            shValueArray2(0, tmpCols) = ""

            '合并结果
            shRows2 = UBound(shValueArray2, 1)
            ' UBound gives each array's totals-row index, which is also the count of data rows
            ' plus one.
            shRows1 = UBound(shValueArray, 1)
            ' Layout: row 0 header, then income rows plus income total, then payout rows plus
            ' payout total, then one difference row. Example: 2 income items give shRows2 = 3, and
            ' 3 payout items give shRows1 = 4, so shAllRows = 8 and payouts occupy rows 4..7.
            shAllRows = shRows2 + shRows1 + 1
            shAllCols = 3
            ReDim shOutArray(shAllRows, shAllCols)
            shOutArray(0, 0) = ""
            shOutArray(0, shAllCols) = ""
            shOutArray(0, 1) = ""
            shOutArray(0, 2) = ""

            ' Each income amount is shown as a share of the income total, with four decimals; a
            ' zero total shows zero instead of dividing. Example: 250 of 1000 gives 25.0000
            ' percent, and the totals row gets 100 percent.
            TempVal = shValueArray2(shRows2, 2)
            For shRow = 1 To shRows2
                shOutArray(shRow, 0) = shValueArray2(shRow, 0)
                shOutArray(shRow, 1) = shValueArray2(shRow, 1)
                If TempVal <> 0 Then
                    shOutArray(shRow, 2) = FormatPercent(If(PubModule.IsNullValue(shValueArray2(shRow, 2)), 0, shValueArray2(shRow, 2)) / TempVal, 4)
                Else
                    shOutArray(shRow, 2) = FormatPercent(0, 4)
                End If
                shOutArray(shRow, 3) = shValueArray2(shRow, 2)
            Next shRow

            ' Multiplying by 1 forces the payout total to a number before it is compared with
            ' zero; payout rows are shifted down by shRows2 to follow the income block.
            TempVal = shValueArray(shRows1, 2) * 1
            For shRow = 1 To shRows1
                shOutArray(shRows2 + shRow, 0) = shValueArray(shRow, 0)
                shOutArray(shRows2 + shRow, 1) = shValueArray(shRow, 1)
                If TempVal <> 0 Then
                    shOutArray(shRows2 + shRow, 2) = FormatPercent(If(PubModule.IsNullValue(shValueArray(shRow, 2)), 0, shValueArray(shRow, 2)) / TempVal, 4)
                Else
                    shOutArray(shRows2 + shRow, 2) = FormatPercent(0, 4)
                End If
                shOutArray(shRows2 + shRow, 3) = shValueArray(shRow, 2)
            Next shRow

            ' The difference row is the income total minus the payout total, read from the two
            ' totals rows already copied into column 3.
            shOutArray(shAllRows, 0) = "差额"
            shOutArray(shAllRows, 3) = shOutArray(shRows2, 3) - shOutArray(shAllRows - 1, 3)

            ' Null cells count as zero, and only the percent and amount columns are reformatted;
            ' names and counts stay as they are.
            For i = 1 To UBound(shOutArray, 1)
                For j = 0 To UBound(shOutArray, 2)
                    TempVal = shOutArray(i, j)
                    If PubModule.IsNullValue(TempVal) Then
                        TempVal = 0
                    End If
                    If IsNumeric(TempVal) Then
                        If j > 1 Then
                            shOutArray(i, j) = Format(TempVal, "")
                        End If
                    End If
                    ' The difference row keeps only its label and amount, so its count and percent
                    ' cells are cleared.
                    shOutArray(UBound(shOutArray, 1), 1) = ""
                    shOutArray(UBound(shOutArray, 1), 2) = ""
                Next j
            Next i

            '生成报表文本
            tmpEncoding = System.Text.Encoding.Default
            shLeft = ""
            shSplit = ""
            shCrLf = vbCrLf
            shLine = ""
            ' Total line width is the first column plus one fixed-width column per output column
            ' after the first: 30 + 20 * 3 = 90.
            shColWidth = 20
            shFirstWidth = 30
            shTotalWidth = shFirstWidth + shColWidth * UBound(shOutArray, 2)

            shTitle = "收支日报统计表"
            ' Centres the title using the width that StrLenB reports; for example, a reported
            ' width of 14 gives Int(76 / 2) - 3 = 35 leading spaces.
            shTitleSpace = Int((shTotalWidth - PubModule.StrLenB(shTitle)) / 2) - 3
            shTitle = Space(shTitleSpace) & shTitle

            shPrintDate = "" & Format(Today, "")
            shDateRange = "" & Format(kssj_kssk.Value, "") & "" & Format(kssj_jssk.Value, "")
            ' Puts the print date on the left and the date range on the right edge of the line; if
            ' the two do not fit, they are joined with no gap.
            shSpace = shTotalWidth - PubModule.StrLenB(shPrintDate) - PubModule.StrLenB(shDateRange)
            If shSpace < 0 Then
                shSpace = 0
            End If
            shSubTitle = shPrintDate & Space(shSpace) & shDateRange

            ' Builds the horizontal rule one dash per column of total width.
            For shCol = 1 To shTotalWidth
                shLine = shLine & "-"
            Next shCol

            shOutString = ""
            shOutString &= shCrLf
            shOutString &= shTitle
            shOutString &= shCrLf
            shOutString &= shCrLf
            shOutString &= shLeft
            shOutString &= shSubTitle
            shOutString &= shCrLf
            shOutString &= shLeft
            shOutString &= shLine
            shOutString &= shCrLf
            shOutString &= shLeft

            '表头
            TempVal = ""
            ' Every cell is padded with a clamped space count, so text longer than its width
            ' simply overflows rather than raising an error.
            shLen = shFirstWidth - PubModule.StrLenB(TempVal)
            If shLen < 0 Then
                shLen = 0
            End If
            TempVal = TempVal & Space(shLen)
            shOutString &= TempVal

            ' The header cells after the first are right-aligned in their columns, matching the
            ' numbers beneath them.
            For i = 1 To UBound(shOutArray, 2) - 1
                TempVal = shOutArray(0, i)
                shLen = shColWidth - PubModule.StrLenB(TempVal)
                If shLen < 0 Then
                    shLen = 0
                End If
                TempVal = Space(shLen) & TempVal
                shOutString &= TempVal
            Next i

            TempVal = shOutArray(0, UBound(shOutArray, 2))
            shLen = shColWidth - PubModule.StrLenB(TempVal)
            If shLen < 0 Then
                shLen = 0
            End If
            TempVal = Space(shLen) & TempVal
            shOutString &= TempVal
            shOutString &= shCrLf
            shOutString &= shLeft
            shOutString &= shLine
            shOutString &= shCrLf
            shOutString &= shLeft
            shOutString &= "本期间收入"
            shOutString &= shCrLf

            '第二次查询的数据行
            For i = 1 To UBound(shValueArray2, 1)
                shOutString &= shLeft
                ' Income item rows get the shSplit prefix, and their name width shrinks by its
                ' length so the columns stay aligned; the last row, the income total, is printed
                ' without it.
                If i < UBound(shValueArray2, 1) Then
                    shOutString &= shSplit
                End If
                TempVal = shOutArray(i, 0)
                If PubModule.IsNullValue(TempVal) Then
                    TempVal = ""
                End If
                ' Len counts characters while padding uses StrLenB, so names over 13 characters
                ' are cut to their first 12 before the width is measured.
                If Len(TempVal) > 13 Then
                    TempVal = Mid(TempVal, 1, 12) & ""
                End If
                If i < UBound(shValueArray2, 1) Then
                    shLen = shFirstWidth - PubModule.StrLenB(shSplit) - PubModule.StrLenB(TempVal)
                Else
                    shLen = shFirstWidth - PubModule.StrLenB(TempVal)
                End If
                If shLen < 0 Then
                    shLen = 0
                End If
                shOutString &= TempVal & Space(shLen)
                ' Columns 1 to 3 are right-aligned in 20-wide cells; nulls print as blanks here
                ' rather than zero.
                For j = 1 To UBound(shOutArray, 2)
                    TempVal = shOutArray(i, j)
                    If PubModule.IsNullValue(TempVal) Then
                        TempVal = ""
                    End If
                    shLen = shColWidth - PubModule.StrLenB(TempVal)
                    If shLen < 0 Then
                        shLen = 0
                    End If
                    shOutString &= Space(shLen) & TempVal
                Next j
                shOutString &= shCrLf
            Next i

            shOutString &= shLeft
            shOutString &= shLine
            shOutString &= shCrLf
            shOutString &= shLeft
            shOutString &= "本期间支出"
            shOutString &= shCrLf

            '第一次查询的数据行
            For i = UBound(shValueArray2, 1) + 1 To UBound(shOutArray, 1) - 1
                ' This range covers the payout items and the payout total, stopping before the
                ' difference row, which is written separately below.
                shOutString &= shLeft
                ' The payout total row, at UBound - 1, is the one printed without the shSplit
                ' prefix.
                If i < UBound(shOutArray, 1) - 1 Then
                    shOutString &= shSplit
                End If
                TempVal = shOutArray(i, 0)
                If PubModule.IsNullValue(TempVal) Then
                    TempVal = ""
                End If
                If Len(TempVal) > 13 Then
                    TempVal = Mid(TempVal, 1, 12) & ""
                End If
                If i < UBound(shOutArray, 1) - 1 Then
                    shLen = shFirstWidth - PubModule.StrLenB(shSplit) - PubModule.StrLenB(TempVal)
                Else
                    shLen = shFirstWidth - PubModule.StrLenB(TempVal)
                End If
                If shLen < 0 Then
                    shLen = 0
                End If
                shOutString &= TempVal & Space(shLen)
                For j = 1 To UBound(shOutArray, 2)
                    TempVal = shOutArray(i, j)
                    If PubModule.IsNullValue(TempVal) Then
                        TempVal = ""
                    End If
                    shLen = shColWidth - PubModule.StrLenB(TempVal)
                    If shLen < 0 Then
                        shLen = 0
                    End If
                    shOutString &= Space(shLen) & TempVal
                Next j
                shOutString &= shCrLf
            Next i

            shOutString &= shLeft
            shOutString &= shLine
            shOutString &= shCrLf

            '最后一行
            shOutString &= shLeft & shSplit
            ' The difference row always takes the prefix, and its cleared count and percent cells
            ' pad out to blank columns.
            TempVal = shOutArray(UBound(shOutArray, 1), 0)
            shLen = shFirstWidth - PubModule.StrLenB(shSplit) - PubModule.StrLenB(TempVal)
            If shLen < 0 Then
                shLen = 0
            End If
            TempVal = TempVal & Space(shLen)
            shOutString &= TempVal
            For i = 1 To UBound(shOutArray, 2)
                TempVal = shOutArray(UBound(shOutArray, 1), i)
                If PubModule.IsNullValue(TempVal) Then
                    TempVal = ""
                End If
                shLen = shColWidth - PubModule.StrLenB(TempVal)
                If shLen < 0 Then
                    shLen = 0
                End If
                shOutString &= Space(shLen) & TempVal
            Next i

            shOutString &= shCrLf
            shOutString &= shLeft
            shOutString &= shLine
            shOutString &= shCrLf

            With RtbEditor
                .Text = shOutString

                ' Find returns the first match's character index in the text just set; the
                ' selection length equals the label's character count, and the label is then
                ' restyled.
                TempVal = .Find("收支日报统计表")
                .SelectionStart = TempVal
                .SelectionLength = 7
                .SelectionFont = New Font("", 18, FontStyle.Bold)

                TempVal = .Find("本期间收入")
                .SelectionStart = TempVal
                .SelectionLength = 5
                .SelectionFont = New Font("", 9, FontStyle.Bold)
                .SelectionColor = Color.Blue

                TempVal = .Find("本期间支出")
                .SelectionStart = TempVal
                .SelectionLength = 5
                .SelectionFont = New Font("", 9, FontStyle.Bold)
                .SelectionColor = Color.Blue

                TempVal = .Find("差额")
                .SelectionStart = TempVal
                .SelectionLength = 2
                .SelectionFont = New Font("", 9, FontStyle.Bold)
                .SelectionColor = Color.Red
            End With

            ' Closes the income recordset and clears PubRs before disconnecting, so later callers
            ' find no open recordset left behind.
            AccessDB.PubRs.Close()
            AccessDB.PubRs = Nothing
            AccessDB.Qfwx.DbDisconnect()
        Catch ex As Exception
            ' On error, PubRs may be unset or already closed, so it is closed only when it exists
            ' and its State is not zero; the connection is then released before the message is
            ' shown.
            If AccessDB.PubRs IsNot Nothing Then
                If AccessDB.PubRs.State <> 0 Then AccessDB.PubRs.Close()
                AccessDB.PubRs = Nothing
            End If
            AccessDB.Qfwx.DbDisconnect()
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
            Exit Sub
        End Try
    End Sub

End Class
