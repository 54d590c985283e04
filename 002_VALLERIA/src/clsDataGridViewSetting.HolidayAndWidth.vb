' Styles and summarizes grid rows: it colors each row from a holiday lookup and a flag cell,
' totals and averages one column into a comma-joined string, resets row colors and alignment, and
' sets a column width. Every method takes the grid as Object, so RowCount, Rows and Columns are
' resolved by late binding at run time.
Option Explicit On

Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink
    '----------------------------------------------------------------
    '假日設定顏色
    '----------------------------------------------------------------
    Sub Set_Table_For_Today_Holiday(ByVal Data_Table_Obj As Object)
        Dim rCount As Object, Data_Flag As Object
        Dim Is_Holiday_Flag As Boolean
        Dim Data_MM As Object, Data_YYY As Object
        Dim Return_bg_color As System.Drawing.Color

        With Data_Table_Obj
            For rCount = 0 To .RowCount - 1
                Data_MM = .Rows(rCount).Cells(2).Value
                Data_YYY = .Rows(rCount).Cells(5).Value
                Data_Flag = .Rows(rCount).Cells(7).Value
                ' Cells 2 and 5 feed the holiday check, whose result outranks the flag, so a
                ' holiday row is red even when cell 7 is set.
                Is_Holiday_Flag = cv_Business.IV_Holidy.Today_Is_Holiday(Data_MM, Data_YYY)
                If Is_Holiday_Flag = True Then
                    Return_bg_color = System.Drawing.Color.Red
                ElseIf Data_Flag Then
                    Return_bg_color = System.Drawing.Color.Lime
                Else
                    Return_bg_color = System.Drawing.Color.White
                End If
                .Rows(rCount).DefaultCellStyle.BackColor = Return_bg_color
            Next
        End With

    End Sub

    Function Get_return_info(ByVal Data_Table_Obj As Object, ByVal c_column As Integer) As Object
        Dim avg_value As Object, add_value As Object, return_str As Object
        Dim Data_k As Object, Data_Row_count As Object
        Dim add_obj_value As Object
        add_value = 0
        avg_value = 0
        With Data_Table_Obj
            Data_Row_count = .RowCount

            For Data_k = 0 To Data_Row_count - 1
                add_obj_value = .Rows(Data_k).Cells(c_column).Value
                ' Empty cells add zero but still count as rows, so values 2, empty, 4 give sum 6
                ' over 3 rows and average 2.
                If Return_Is_Empty_String_Flag(add_obj_value) Then
                    add_obj_value = 0
                End If
                ' Multiplying by 1 forces numeric addition instead of string concatenation under
                ' late binding.
                add_value = (add_value * 1) + (add_obj_value * 1)
            Next
            ' With no rows the average stays 0 instead of dividing by zero.
            If Data_Row_count <> 0 Then
                avg_value = add_value / Data_Row_count
            End If
        End With
        ' The result has the form count,sum,average, for example 3,6,2 from the case above.
        return_str = Data_Row_count & "," & add_value & "," & avg_value
        Return return_str
    End Function

    Sub Clear_Vsflexgrid_Format(ByVal Data_Table_Obj As Object, ByVal c_column As Integer)
        '----------------------------------------------------------------
        '將列印出不要的顏色 清掉 bg_color white fg_color black 
        '----------------------------------------------------------------
        Dim i
        With Data_Table_Obj
            ' The loop starts at row 1, so row 0 keeps its existing style.
            For i = 1 To .RowCount - 1

                .Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.White
                .Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
                .Rows(i).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

            Next
        End With
    End Sub


    Sub Set_Display_Column_Width(ByVal Data_Table_Obj As Object, ByVal disp_column As Integer, ByVal disp_width As Integer)
        With Data_Table_Obj
            .Columns(disp_column).Width = disp_width
        End With
    End Sub
End Class
