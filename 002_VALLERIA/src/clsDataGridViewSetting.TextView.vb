' Turns every row of a grid-like object into a plain-text report and writes it to the text
' property of the passed view in one assignment. Each row gets a line joining the top-left header
' with its row header, then one line per column joining the column title and the cell value. When
' a date column is given, a date heading comes before a row only when its date differs from the
' row above. A progress bar on Frm_Main tracks the rows when there are enough of them.
Option Explicit On
Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink

    Sub GetDailyDisplayTextContent(ByVal rtbDataView As Object, ByVal DataGrid As Object, Optional ByVal DateColumn As Integer = -1, Optional ByVal HideColumn As Integer = -1)
        Dim sCRLF As String = ""
        rtbDataView.Text = ""
        Dim sTitleMark As String = ""
        Dim sNewLine As String = vbCrLf & vbCrLf
        Dim sSpacing As String = vbCrLf & vbCrLf
        sCRLF &= sNewLine
        Dim intItemCount As Object
        Dim i As Object
        Dim j As Object
        Dim dCurrentDate As DateTime
        Dim dPreviousDate As DateTime
        Dim sTopLeftTitle As String
        Dim sRowTitle As String
        Dim sColumnTitle As String
        Dim sCellValue As String
        Dim strTextContent() As String

        With DataGrid
            ' intItemCount is RowCount minus one, so the progress bar appears only for three or
            ' more rows; for example, 5 rows give 4, and the bar runs from 1 to 5.
            intItemCount = .RowCount - 1
            If intItemCount > 1 Then
                Frm_Main.ProcessOverallStatus.Minimum = 1 '顯示進度
                Frm_Main.ProcessOverallStatus.Maximum = CInt(.RowCount)
                Frm_Main.ProcessOverallStatus.Visible = True
                Frm_Main.ProcessOverallStatus.Value = 1
            Else
                Frm_Main.ProcessOverallStatus.Visible = False
            End If

            For i = 0 To .RowCount - 1
                ' With no date column, each row is instead preceded by six line breaks.
                If DateColumn = -1 Then
                    sCRLF = sCRLF & sSpacing & sSpacing & sNewLine
                Else
                    dCurrentDate = CDate(.Rows(i).Cells(DateColumn).Value)
                    If i >= 1 Then
                        dPreviousDate = CDate(.Rows(i - 1).Cells(DateColumn).Value)
                        ' Only neighbouring rows are compared, so rows with the same date get a
                        ' single heading only when they sit next to each other.
                        If DateTime.Compare(dCurrentDate, dPreviousDate) = 0 Then
                            GoTo SkipDateTitle
                        End If
                    End If
                    ' The date heading is the date text followed by a fixed divider line, padded
                    ' with blank lines.
                    ReDim strTextContent(5)
                    strTextContent(0) = sCRLF
                    strTextContent(1) = sSpacing
                    strTextContent(2) = CStr(dCurrentDate)
                    strTextContent(3) = vbCrLf & "_______________________________每日紀錄___________________________" & vbCrLf & vbCrLf
                    strTextContent(4) = sSpacing
                    strTextContent(5) = sNewLine
                    sCRLF = String.Concat(strTextContent)
                End If
SkipDateTitle:
                sTopLeftTitle = CStr(.TopLeftHeaderCell.Value)
                sRowTitle = CStr(.Rows(i).HeaderCell.Value)
                ReDim strTextContent(5)
                strTextContent(0) = sCRLF
                strTextContent(1) = sTitleMark
                strTextContent(2) = sTopLeftTitle
                strTextContent(3) = ""
                strTextContent(4) = sRowTitle
                strTextContent(5) = sNewLine
                sCRLF = String.Concat(strTextContent)

                For j = 0 To .ColumnCount - 1
                    ' The default of -1 never equals a column index, so leaving both arguments out
                    ' prints every column.
                    If j <> DateColumn And j <> HideColumn Then
                        sColumnTitle = CStr(.Columns(j).HeaderCell.Value)
                        sCellValue = CStr(.Rows(i).Cells(j).Value)
                        ' Numeric values below 1 in columns whose title contains 率 become
                        ' percentages with four decimals, so 0.05 becomes 5.0000%; values of 1 or
                        ' more are left as they are.
                        If InStr(sColumnTitle, "率") > 0 And IsNumeric(sCellValue) Then
                            If CDbl(sCellValue) * 1 < 1 Then
                                sCellValue = FormatPercent(sCellValue, 4)
                            End If
                        End If
                        ReDim strTextContent(5)
                        strTextContent(0) = sCRLF
                        strTextContent(1) = sTitleMark
                        strTextContent(2) = sColumnTitle
                        strTextContent(3) = ""
                        strTextContent(4) = sCellValue
                        strTextContent(5) = sNewLine
                        sCRLF = String.Concat(strTextContent)
                    End If
                Next
                ' A blank line separates this row's block from the next one.
                sCRLF &= sNewLine
                If intItemCount > 1 Then
                    ' Setting the value to i + 1 brings the bar to its Maximum of RowCount on the
                    ' last row.
                    Frm_Main.ProcessOverallStatus.Value = CInt(i + 1) '顯示進度
                End If
            Next

            ' The bar is hidden and reset to 1 so that the next call starts again from the
            ' beginning.
            If intItemCount > 1 Then
                Frm_Main.ProcessOverallStatus.Visible = False
                Frm_Main.ProcessOverallStatus.Value = 1
            End If
        End With
        '-------------以上可自行更改-------------
        rtbDataView.Text = sCRLF
    End Sub

End Class
