' Formats the salary-line grid, colours rows by the length of one cell's value, and works out the
' personal income tax threshold from the selected tax item. Data_Table_Set_Format rewrites column
' 5 in place and then passes three columns to DataGridViewColFormat. Deduct_Tax reads the income
' and deduction boxes and the "name|code" text in Cmb_Tax_Item, shows or hides the deduction
' controls, and writes the threshold to Txt_Threshold. Each method reports errors raised inside
' its Try block with a message box.
Imports System.Math
Imports ADODB
Imports System.Threading.Thread

Partial Public Class Frm_Personnel_Tax_Caculate
    Inherits Form

#Region "设置表格格式"
    Public Function Data_Table_Set_Format() As Object
        Dim Row_Index
        Dim cellValue
        Dim Data_Table As DataGridView
        Try
            Data_Table = 工资行列表
            ' The return value is set before the loop, so a successful run returns an empty
            ' string.
            Data_Table_Set_Format = ""
            For Row_Index = 0 To Data_Table.RowCount - 1
                Data_Table.Rows(Row_Index).Height = 20
                cellValue = Data_Table.Rows(Row_Index).Cells(5).Value
                '如果单元格为数值型
                If IsNumeric(cellValue) Then
                    ' Values strictly between 0 and 1 are shown as percentages with four decimals,
                    ' so 0.035 becomes 3.5000%. Every other number, including 0, 1 and negatives,
                    ' goes through Num_Format with four decimals.
                    If cellValue * 1 > 0 And cellValue * 1 < 1 Then
                        Data_Table.Rows(Row_Index).Cells(5).Value = FormatPercent(cellValue, 4)
                    Else
                        Data_Table.Rows(Row_Index).Cells(5).Value = Num_Format(cellValue, 4)
                    End If
                End If
            Next Row_Index
            DataGridViewColFormat(工资行列表, "函数数量", 2, -1)
            DataGridViewColFormat(工资行列表, "每行公式数量", 3, -1)   '每行有多少个公式
            DataGridViewColFormat(工资行列表, "函数个数", 4, -1)
            Exit Function
        Catch ex As Exception
            MsgBox("工资类别管理：发错错误，请联系管理员！！！设置表格格式出错!" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End Try
    End Function
#End Region


#Region "选中行染色"
    Private Sub Data_Table_Set_Backcolor(ByVal sender As Object, ByVal indexColm As Integer)
        Dim BackColor As Color
        Dim ForeColor As Color
        Dim Row_Index
        Dim Data_Table As Object
        Dim sign As Boolean
        '选中的行高亮
        Try
            With sender
                For Row_Index = 0 To .RowCount - 1
                    Data_Table = .Rows(Row_Index).Cells(indexColm).Value
                    ' Only the value's length minus 2 chooses the colour. A 2-character value
                    ' gives green with red text, a 5-character value gives NavajoWhite, and any
                    ' other length gives white.
                    Select Case Len(Data_Table) - 2
                        Case 0
                            BackColor = Color.SpringGreen
                            ForeColor = Color.Red
                            sign = True
                        Case 3
                            BackColor = Color.NavajoWhite
                            ForeColor = Color.Black
                            sign = False
                        Case Else
                            BackColor = Color.White
                            ForeColor = Color.Black
                            sign = False
                    End Select
                    '设置背景色
                    .Rows(Row_Index).DefaultCellStyle.BackColor = BackColor
                    .Rows(Row_Index).DefaultCellStyle.ForeColor = ForeColor
                Next
            End With
        Catch ex As Exception
            MsgBox("发错错误，请联系管理员！！！选中行染色出错" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End Try
    End Sub
#End Region

#Region "个税起征点确定和个税签字栏隐藏"
    Private Sub Deduct_Tax()
        Dim tmp_Str As Object(), tax_Deduct_Str As Object, Data_Count As Object, Deduct_Amount As Object, Start_Point As Object
        Data_Count = Txt_Income.Text
        Deduct_Amount = Txt_Deduct.Text
        tax_Deduct_Str = Cmb_Tax_Item.Text
        Try
            If Is_Empty_Value(tax_Deduct_Str) Then
                Exit Sub
            End If
            ' The item text must contain "|", because the code after it is read from index 1.
            ' Without it the index fails and the Catch shows the tax-rate error.
            tmp_Str = Split(tax_Deduct_Str, "|")
            tax_Deduct_Str = tmp_Str(1)
            If InStr(tmp_Str(0), "工资和薪金促廉洁") > 0 Then
                Txt_Deduct.Visible = True
                Lbl_Deduct.Visible = True
                Lbl_Deduct_Unit.Visible = True
            Else
                ' Items other than the matching wage item reset the deduction to zero, so it does
                ' not reduce income.
                Txt_Deduct.Text = Num_Format(0, 4)
                Deduct_Amount = 0
                Txt_Deduct.Visible = False
                Lbl_Deduct.Visible = False
                Lbl_Deduct_Unit.Visible = False
            End If

            ' If either text is non-numeric, the method stops and Txt_Threshold keeps its previous
            ' value.
            If Not IsNumeric(Data_Count) Or Not IsNumeric(Deduct_Amount) Then
                Exit Sub
            End If
            ' The threshold is based on income minus the deduction, for example 5000 - 500 = 4500.
            Data_Count = CDbl(Data_Count - Deduct_Amount)

            If tax_Deduct_Str = "税目1" Or tax_Deduct_Str = "税目2" Then
                Start_Point = 3500
            ElseIf tax_Deduct_Str = "税目3" Or tax_Deduct_Str = "税目4" Then
                Start_Point = 42000
            ElseIf tax_Deduct_Str = "扣除起征点(1-2级)      款项:" Or tax_Deduct_Str = "工资及劳务报酬所得(1-2级）" Or tax_Deduct_Str = "工资及劳务报酬所得(3-9级）" Or tax_Deduct_Str = "工资及劳务报酬所得(10-11级）" Or tax_Deduct_Str = "工资及劳务报酬所得(12-13级）" Then
                ' For these items, amounts up to 4000 get a fixed 800, and larger amounts get 20
                ' percent. So 3000 gives 800 and 4500 gives 900.
                If Data_Count <= 4000 Then
                    Start_Point = 800
                Else
                    Start_Point = Data_Count * 0.2
                End If
            Else
                ' Any code not listed above gives a threshold of zero.
                Start_Point = 0
            End If
            Txt_Threshold.Text = Num_Format(Start_Point, 4)

        Catch ex As Exception
            MsgBox("个税税率设置出错，原因：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End Try
    End Sub
#End Region
End Class
