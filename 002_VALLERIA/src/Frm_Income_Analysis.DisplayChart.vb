' Loads income-analysis rows into the MSHFlex_Data grid and redraws Chart_Income from the grid's
' first two columns. Display_Chart runs the query from Recordset_Query, copies each record into
' the grid and then copies the formatted grid into a two-dimensional array whose row 0 holds the
' headers. From that array, the first column becomes the point labels and the second column
' becomes the values of a single series. The series is drawn as a spline, a pie or cylinder
' columns, depending on the radio buttons. An empty result strips the chart areas and titles and
' returns early, and any exception is shown in a message box.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The argument d is passed only to Recordset_Query, which builds the SQL.
    ''' </summary>
    Private Sub Display_Chart(Optional d As String = "")
        Dim v, mm_Array(,)
        Dim Text_X, Text_Y
        Dim Sql_Text, Status_Text, Cell_Value
        Dim Col_I, Row_I, Col_J, Col_K, Row_K, Col_L
        Dim Item_Count, Name_Array(), Value_Array(), Series_Name
        Dim I, J
        Dim Area_Count, A_I, T_I As Integer
        Dim Chart_Type
        Dim Legend_1 As Legend
        Dim Is_3D As Boolean
        Dim Area_1 As ChartArea
        Dim Label_Font, Title_Font As Font
        Dim Series_1 As Series
        Dim Title_1 As Title
        Dim Tip_Text, Label_Tip As String
        Dim Area_BackColor As Color
        Dim Area_Gradient As GradientStyle
        Dim s
        Dim rs_S As New ADODB.RecordsetClass

        DataViewTable()
        If RB_Chart_Pie.Checked = True Then
            s = 2
        ElseIf RB_Chart_Line.Checked = True Then
            s = 3
        Else
            s = 1
        End If

        Try
            v = MSHFlex_Data
            With Mod_Public.IncomeInfo
                ' The status label is shown only when the status text is neither null nor empty.
                Status_Text = .Get_Analysis_On_Status_In_Income_Analysis()
                If Not Mod_Function.IsNullOrEmptyValue(Status_Text) Then
                    Lbl_Analysis_Status.Text = Status_Text
                    Lbl_Analysis_Status.Visible = True
                Else
                    Lbl_Analysis_Status.Text = ""
                    Lbl_Analysis_Status.Visible = False
                End If
            End With

            Sql_Text = Recordset_Query(d)
            rs_S = Mod_Public.DB.QueryExt(Sql_Text)
            ' Sorting on the second field means the grid receives rows in ascending order of that
            ' field.
            rs_S.Sort = rs_S.Fields(1).Name & " ASC"
            ' The grid is sized from RecordCount, and the row loop below advances the recordset
            ' with exactly one MoveNext per grid row.
            v.RowCount = rs_S.RecordCount
            v.ColumnCount = rs_S.Fields.Count
            With v
                For Col_I = 0 To .ColumnCount - 1
                    .Columns(Col_I).HeaderCell.Value = rs_S.Fields(Col_I).Name
                Next
                For Row_I = 0 To .RowCount - 1
                    For Col_J = 0 To .ColumnCount - 1
                        Cell_Value = rs_S.Fields(Col_J).Value
                        If Mod_Function.IsNullOrEmptyValue(Cell_Value) Then
                            ' Null cells become an empty string, so the IsNumeric check below
                            ' fails and the cell stays blank text.
                            Cell_Value = ""
                        End If
                        ' Column 0 is never converted, so a label such as "12" stays text, while
                        ' "1500.5" in a later column becomes the Double 1500.5.
                        If IsNumeric(Cell_Value) And Col_J >= 1 Then
                            Cell_Value = CDbl(Cell_Value)
                        End If
                        .Rows(Row_I).Cells(Col_J).Value = Cell_Value
                    Next
                    rs_S.MoveNext()
                Next
            End With

            ' The recordset is re-sorted and returned to its first record before the total label
            ' is filled and the recordset is closed.
            rs_S.Sort = rs_S.Fields(1).Name & " ASC"
            If Not rs_S.EOF Then
                rs_S.MoveFirst()
            End If
            Lbl_Total.Text = Get_Total_Income()
            rs_S.Close()
            rs_S = Nothing
            ' The connection is dropped only after the recordset has been closed.
            Mod_Public.DB.DbDisconnect()

            With Mod_Public.DGV_Setting
                .DataGridViewFormatSetting(v, "Income_Analysis", False, -1, "收入")
                ' Numeric cells display with thousands separators and two decimals, so 1234.5
                ' appears as 1,234.50.
                .DataGridViewColFormat(v, "#,##0.00", 1, -1)
            End With

            With v
                Text_X = .RowCount
                Text_Y = .ColumnCount - 1
                ' VB upper bounds are inclusive, so 5 grid rows by 3 columns gives mm_Array(5,2),
                ' which is 6 rows by 3 columns: row 0 for headers and rows 1 to 5 for data.
                ReDim mm_Array(Text_X, Text_Y)
                For Col_K = 0 To .ColumnCount - 1
                    mm_Array(0, Col_K) = .Columns(Col_K).HeaderCell.Value
                Next
                For Row_K = 0 To .RowCount - 1
                    For Col_L = 0 To .ColumnCount - 1
                        mm_Array(Row_K + 1, Col_L) = .Rows(Row_K).Cells(Col_L).Value
                    Next
                Next
            End With

            ' When there are no rows, every area and title is removed by repeatedly deleting index
            ' 0, while the existing series and legends are left in place.
            If v.RowCount = 0 Then
                Area_Count = Chart_Income.ChartAreas.Count
                For A_I = 0 To Area_Count - 1
                    Chart_Income.ChartAreas.RemoveAt(0)
                Next
                Area_Count = Chart_Income.Titles.Count
                For T_I = 0 To Area_Count - 1
                    Chart_Income.Titles.RemoveAt(0)
                Next
                Exit Sub
            End If

            With Chart_Income
                ' Item_Count is the last zero-based point index; for 5 data rows, UBound is 5, so
                ' Item_Count is 4 and both arrays hold 5 entries.
                Item_Count = UBound(mm_Array, 1) - 1
                ReDim Name_Array(Item_Count)
                ReDim Value_Array(Item_Count)
                For I = 1 To Item_Count + 1
                    Name_Array(I - 1) = mm_Array(I, 0)
                    Value_Array(I - 1) = mm_Array(I, 1)
                Next
                ReDim Series_Name(0)
                ' The series takes its name from the header of the grid's second column.
                Series_Name(0) = mm_Array(0, 1)

                ' Areas, titles, series and legends are all cleared below, so each call rebuilds
                ' the chart from scratch.
                .ChartAreas.Clear()
                Label_Font = New Font("宋体", 10, FontStyle.Bold)
                Area_1 = New ChartArea("Income")
                If CB_Chart_3D.Checked = True Then
                    Is_3D = True
                Else
                    Is_3D = False
                End If
                .ChartAreas.Add(Area_1)
                .BackColor = Color.FromName("WhiteSmoke")
                .BackSecondaryColor = Color.White
                .BackImageTransparentColor = Color.White
                .BorderlineColor = Color.ForestGreen
                .BorderlineDashStyle = ChartDashStyle.Solid
                .BorderlineWidth = 2
                Area_BackColor = Color.FromName("AliceBlue")
                Area_Gradient = GradientStyle.HorizontalCenter
                ' A pie chart gets a transparent area background with no gradient instead of the
                ' AliceBlue centre gradient.
                If RB_Chart_Pie.Checked = True Then
                    Area_BackColor = Color.Transparent
                    Area_Gradient = GradientStyle.None
                End If
                .ChartAreas("Income").BackColor = Area_BackColor
                .ChartAreas("Income").BackGradientStyle = Area_Gradient
                .ChartAreas("Income").AxisX.IsMarginVisible = True
                .ChartAreas("Income").Area3DStyle.Enable3D = Is_3D
                .Palette = ChartColorPalette.BrightPastel
                .Titles.Clear()
                Title_Font = New Font("宋体", 16, FontStyle.Bold)
                Title_1 = New Title("收入分析统计", Docking.Top, Title_Font, Color.Red)
                .Titles.Add(Title_1)
                .Series.Clear()

                Series_1 = New Series(Series_Name(0))
                ' Only the pie chart shows its series in the legend; the line and column charts
                ' hide it.
                If RB_Chart_Line.Checked = True Then
                    Chart_Type = SeriesChartType.Spline
                    Series_1.BorderWidth = 4
                    Series_1.Color = Color.Red
                    Series_1.IsVisibleInLegend = False
                ElseIf RB_Chart_Pie.Checked = True Then
                    Chart_Type = SeriesChartType.Pie
                    Series_1.BorderWidth = 1
                    Series_1.Color = Color.SkyBlue
                    Series_1.IsVisibleInLegend = True
                    Series_1("PieLabelStyle") = "Outside"
                    Series_1("PieDrawingStyle") = "SoftEdge"
                Else
                    Chart_Type = SeriesChartType.Column
                    Series_1("DrawingStyle") = "Cylinder"
                    Series_1.BorderWidth = 1
                    Series_1.Color = Color.YellowGreen
                    Series_1.IsVisibleInLegend = False
                End If
                Series_1.ChartType = Chart_Type
                Series_1.XValueType = ChartValueType.Auto
                Series_1.Font = Label_Font
                Series_1.IsValueShownAsLabel = True
                Series_1.LabelForeColor = Color.Red

                Legend_1 = New Legend("Legend1")
                .Legends.Clear()
                .Legends.Add(Legend_1)
                ' The legend is linked by name, so this string must match the name given to
                ' Legend_1.
                Series_1.Legend = "Legend1"
                Legend_1.IsDockedInsideChartArea = False
                ' Docking refers to the area by name, so it must match the "Income" name used when
                ' the area was created.
                Legend_1.DockedToChartArea = "Income"
                Legend_1.Alignment = StringAlignment.Near
                Legend_1.BackColor = Color.Transparent

                ' Cursor selection, zooming and scrolling are enabled only for the axis-based
                ' charts, not for pie.
                If Not RB_Chart_Pie.Checked Then
                    .ChartAreas("Income").CursorX.IsUserEnabled = True
                    .ChartAreas("Income").CursorX.IsUserSelectionEnabled = True
                    .ChartAreas("Income").AxisX.ScaleView.Zoomable = True
                    .ChartAreas("Income").AxisX.ScrollBar.IsPositionedInside = True
                    .ChartAreas("Income").AxisX.ScrollBar.BackColor = Color.White
                    .ChartAreas("Income").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                    .ChartAreas("Income").AxisX.ScrollBar.LineColor = Color.DarkGreen
                End If

                ' Each point pairs a label from column 0 with its value from column 1, in the
                ' grid's sorted order.
                For J = 1 To Item_Count + 1
                    Series_1.Points.AddXY(Name_Array(J - 1), Value_Array(J - 1))
                Next
                .Series.Add(Series_1)
                ' N2 labels show 1234.5 as 1,234.50.
                Series_1.LabelFormat = "N2"
                ' Chart keywords fill the tips: #VALX is the label, #VAL{N2} is the value, and
                ' #PERCENT{P2} is the point's share of the series total, so 250 out of 1000 shows
                ' as 25.00%.
                Tip_Text = "#VALX：#VAL{N2}"
                Label_Tip = "#VALX：#PERCENT{P2}"
                With Series_1
                    .ToolTip = Tip_Text
                    If RB_Chart_Pie.Checked = True Then
                        ' The legend tooltip is set only for pie, the only case where the series
                        ' appears in the legend.
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip
                End With
            End With
        Catch ex As Exception
            ' Any exception ends the rebuild at the point where it was thrown, so the chart can be
            ' left partly configured.
            MsgBox("图表显示错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

End Class
