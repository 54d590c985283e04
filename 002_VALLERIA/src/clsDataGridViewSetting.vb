' Colours, sizes and fills grid controls that are passed in as late-bound objects, loading their
' data from ADODB recordsets. The copy routine puts field names in row 0 and records in rows 1
' onward, and the colouring routine reads that same layout from row 1. Both recordset routines
' close the recordset they are given. The copy routine also calls the inherited DbDisconnect, so
' the caller must reconnect before running the next query.
Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink


    Public Sub SubjectGridBackColorSetting(ByVal DataGrid As Object)
        Dim colorBackForSubjectGrid As Color
        Dim varStartColforSubjectGrid As Object
        Dim strFullName As String
        Dim i As Object
        With DataGrid '设定科目选择表格背景色
            ' The loop starts at row 1 because row 0 holds field names.
            For i = 1 To .RowCount - 1
                strFullName = .Rows(i).Cells(1).Value
                varStartColforSubjectGrid = Left(strFullName, 2)
                Select Case varStartColforSubjectGrid
                    Case ""
                        colorBackForSubjectGrid = Color.Orange
                    Case "TV"
                        '为趋势图表列赋予特殊的颜色标记
                        colorBackForSubjectGrid = Color.GreenYellow
                    Case Else
                        colorBackForSubjectGrid = Color.White
                End Select
                ' Only five-character names get a colour: for example, "TV123" turns GreenYellow
                ' and "AB123" turns White.
                If Len(strFullName) = 5 Then
                    .Rows(i).DefaultCellStyle.BackColor = colorBackForSubjectGrid
                End If
            Next
        End With
    End Sub


    Public Sub DataGridViewColWidthSetting(ByVal DataGrid As Object, ByVal ColWidth As Integer, Optional ByVal StartCol As Integer = -1, Optional ByVal EndCol As Integer = -1)


        With DataGrid
            Dim i As Integer
            ' When both bounds are omitted, no column is changed.
            If EndCol = -1 And StartCol = -1 Then Exit Sub
            ' When only StartCol is given, that single column is set, and its index is not limited
            ' to the column count.
            If EndCol = -1 Then
                .Columns(StartCol).Width = ColWidth
                Exit Sub
            End If
            ' A reversed range, or EndCol given alone, shrinks to the single column EndCol.
            If StartCol > EndCol Or StartCol = -1 Then StartCol = EndCol
            ' The end is clamped to the last column: with 10 columns, an EndCol of 15 becomes 9.
            If EndCol > .ColumnCount - 1 Then EndCol = .ColumnCount - 1
            For i = StartCol To EndCol
                .Columns(i).Width = ColWidth
            Next
        End With

    End Sub


    Public Sub GetDataResourceFromRecordset(ByVal DataGrid As Object, ByVal rsTmp As ADODB.Recordset)
        With DataGrid
            .DataSource = rsTmp.DataSource
        End With
        ' The caller must not use rsTmp after this returns.
        rsTmp.Close()
    End Sub


    Public Sub GetDataFromRecordset(ByVal DataGrid As Object, ByVal rst As ADODB.Recordset)
        Dim i As Integer
        Dim j As Integer
        Dim lngMaxCol As Integer
        Dim lngMaxRow As Integer
        Dim strFieldName As String
        Dim varFieldValue As Object
        Dim Rst_Subjects As ADODB.Recordset = rst

        ' For example, 3 fields and 4 records give 4 columns and 5 rows.
        lngMaxRow = Rst_Subjects.RecordCount
        lngMaxCol = Rst_Subjects.Fields.Count
        With DataGrid
            .ColumnCount = lngMaxCol + 1
            .RowCount = lngMaxRow + 1
            .Rows(0).Cells(0).Value = ""
            For j = 1 To lngMaxCol
                strFieldName = Rst_Subjects.Fields(j - 1).Name
                .Rows(0).Cells(j).Value = strFieldName
            Next
            For i = 1 To lngMaxRow
                .Rows(i).HeaderCell.Value = CStr(i)
                For j = 1 To lngMaxCol
                    varFieldValue = Rst_Subjects.Fields(j - 1).Value
                    ' Null fields are skipped, which leaves their cells unset.
                    If Not IsDBNull(varFieldValue) Then
                        .Rows(i).Cells(j).Value = varFieldValue
                    End If
                Next

                ' Reading starts at the recordset's current position.
                Rst_Subjects.MoveNext()
            Next
        End With
        Rst_Subjects.Close()
        Rst_Subjects = Nothing
        ' DbDisconnect closes the inherited connection.
        DbDisconnect()
    End Sub

End Class
