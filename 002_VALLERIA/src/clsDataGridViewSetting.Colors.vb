' Formats a grid object passed in late-bound: centres one column, paints background colour over an
' inclusive stretch of one column or one row, and sets the text colour of numeric cells by sign.
' Each method acts only on the object it is given and keeps no state between calls.
Imports ADODB
Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink

    ''' <summary>
    ''' Changing the column's default style aligns every cell in that column, including rows added
    ''' later.
    ''' </summary>
    Public Sub DataGridViewColCenter(Data_Table_Obj As Object, ByVal Col_Num As Integer)
        With Data_Table_Obj
            .Columns(Col_Num).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
    End Sub

    Public Sub Data_Table_Set_Format_Color_Column(ByVal Data_Table_Obj, ByVal c_Col, ByVal sRow, ByVal eRow, ByVal myColor)
        With Data_Table_Obj
            ' Both bounds are inclusive, so rows 2 to 4 paint three cells; if sRow is greater than
            ' eRow nothing is painted.
            For i = sRow To eRow Step 1
                .Rows(i).Cells(c_Col).Style.BackColor = myColor
            Next
        End With
    End Sub


    Public Sub Data_Table_Set_Format_Color_Row(ByVal Data_Table_Obj, ByVal c_row, ByVal sCol, ByVal eCol, ByVal myColor)
        With Data_Table_Obj
            ' Same inclusive range as the column version, here running across cells of a single
            ' row.
            For i = sCol To eCol Step 1
                .Rows(c_row).Cells(i).Style.BackColor = myColor
            Next
        End With
    End Sub


    '設定該數值欄位顯示顏色 tmpColorStr = Blue, Red
    Public Sub setFuValueCellColorDataTable(ByVal Data_Table_Obj As Object, ByVal ColStart As Integer, Optional ColEnd As Integer = -1, Optional ByVal tmpColorStr As String = "Red")
        ' Any colour string other than "Blue" keeps red.
        Dim myColor As Color = Color.Red
        Dim cellValue As Object
        Dim j As Integer

        If tmpColorStr = "Blue" Then
            myColor = Color.Blue
        End If

        With Data_Table_Obj
            For i = 0 To .RowCount - 1
                ' The default ColEnd of -1 means only the ColStart column is checked.
                If ColEnd = -1 Then
                    cellValue = .Rows(i).Cells(ColStart).Value
                    ' Cells that fail IsNumeric keep their current text colour; numeric cells are
                    ' set either way, so "-3" gets myColor and "0" goes back to black.
                    If IsNumeric(cellValue) Then
                        ' Multiplying by 1 makes a numeric string such as "-5" compare as a
                        ' number.
                        If cellValue * 1 < 0 Then
                            .Rows(i).Cells(ColStart).Style.ForeColor = myColor
                        Else
                            .Rows(i).Cells(ColStart).Style.ForeColor = Color.Black
                        End If
                    End If
                Else
                    For j = ColStart To ColEnd
                        cellValue = .Rows(i).Cells(j).Value
                        If IsNumeric(cellValue) Then
                            If cellValue * 1 < 0 Then
                                .Rows(i).Cells(j).Style.ForeColor = myColor
                            Else
                                .Rows(i).Cells(j).Style.ForeColor = Color.Black
                            End If
                        End If
                    Next
                End If
            Next
        End With
    End Sub
End Class
