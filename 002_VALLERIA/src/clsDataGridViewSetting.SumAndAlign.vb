' Adds a totals row to a grid and sets the alignment and currency formatting of its cells. Each
' method takes the grid as Object and uses late binding, so any object with RowCount, Rows and
' Columns members can be passed in. Get_Sum_At_End_Row appends the totals row.
' Set_Number_Right_Display and Data_Table_Set_Format_Currency run on every row, so when they are
' called afterwards they also reach that totals row. All column ranges include both ends.
Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink


    Public Sub Get_Sum_At_End_Row(ByVal Data_Table_Obj As Object, ByVal start_column As Integer, ByVal end_column As Integer)
        Dim Sum As Object
        Dim Data_Grid_View_Obj As Object
        Dim Data_Table_Index As Object
        Dim Data_Table_Column_Index As Object
        Dim Cell_Obj As Object
        Dim Cell_Value As Object
        '-----
        Dim Is_Number As Boolean

        Data_Grid_View_Obj = Data_Table_Obj
        ' The new last row holds the totals, and its first cell is blanked. Calling this method
        ' twice also adds the earlier totals row into the new sums.
        Data_Grid_View_Obj.RowCount = Data_Grid_View_Obj.RowCount + 1
        Data_Grid_View_Obj.Rows(Data_Grid_View_Obj.RowCount - 1).Cells(0).Value = ""

        For Data_Table_Column_Index = start_column To end_column Step 1
            Sum = 0
            ' The loop stops at RowCount - 2 so the new totals row is left out. Numeric text also
            ' passes IsNumeric, so cells holding "3" and 4.5 add up to 7.5.
            For Data_Table_Index = 0 To Data_Grid_View_Obj.RowCount - 2 Step 1
                Cell_Obj = Data_Grid_View_Obj.Rows(Data_Table_Index).Cells(Data_Table_Column_Index)
                Cell_Value = Cell_Obj.Value

                Is_Number = IsNumeric(Cell_Value)
                If Is_Number = True Then
                    Sum = Sum + Cell_Value
                End If
            Next Data_Table_Index
            Data_Grid_View_Obj.Rows(Data_Grid_View_Obj.RowCount - 1).Cells(Data_Table_Column_Index).Value = Sum
        Next Data_Table_Column_Index


        Data_Grid_View_Obj = Nothing
    End Sub
    Public Sub Set_Number_Right_Display(ByVal Data_Table_Obj As Object, ByVal start_column As Integer, ByVal end_column As Integer)
        Dim Column_Index As Object
        Dim a As Integer
        Dim Data_Grid_View_Obj As Object

        Data_Grid_View_Obj = Data_Table_Obj

        ' The outer loop walks rows and sets alignment cell by cell. A cell's own style takes
        ' precedence over a column's default style.
        For Column_Index = 0 To Data_Grid_View_Obj.RowCount - 1 Step 1
            For a = start_column To end_column Step 1
                Data_Grid_View_Obj.Rows(Column_Index).Cells(a).Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Next a
        Next Column_Index

        Data_Grid_View_Obj = Nothing
    End Sub
    Public Sub Set_Data_Left_Display(ByVal Data_Table_Obj As Object, ByVal start_column As Integer, ByVal end_column As Integer)
        Dim Table_Raw_Obj As Object
        '----
        Dim a As Integer

        Table_Raw_Obj = Data_Table_Obj
        ' A grid with exactly one row is left unchanged. The column default applies only to cells
        ' without their own alignment.
        If Table_Raw_Obj.RowCount <> 1 Then
            For a = start_column To end_column Step 1
                Table_Raw_Obj.Columns(a).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Next a
        End If


        Table_Raw_Obj = Nothing
    End Sub

    Public Sub Data_Table_Set_Format_Currency(ByVal Data_Table_Obj As Object, ByVal c_column As Integer)
        Dim Data_Table_Index As Object
        '------
        Dim Data_Grid_View_Obj As Object
        Dim Rows_Obj As Object
        Dim Cell_Obj As Object
        Dim Cell_Value As Object

        Data_Grid_View_Obj = Data_Table_Obj

        For Data_Table_Index = 0 To Data_Grid_View_Obj.RowCount - 1 Step 1
            Rows_Obj = Data_Grid_View_Obj.Rows(Data_Table_Index)
            Cell_Obj = Rows_Obj.Cells(c_column)
            Cell_Value = Cell_Obj.Value
            ' Replaces the value with a string formatted with the current culture's currency
            ' settings, so this column no longer holds numbers.
            Cell_Obj.Value = FormatCurrency(Cell_Value)
        Next Data_Table_Index

        Data_Grid_View_Obj = Nothing
    End Sub

End Class
