' Loads deposit records, derives extra figures for each record, totals them by a grouping picked
' with radio buttons, and shows the totals in a grid and a chart. Data moves from a detail query
' into a 29-column working array, then through a grouping query into a four-column summary array.
' That summary array feeds both the grid and three chart series. Both queries share the same
' where-clause, and both use the record set Data_Rec, which is held outside the routine. The group
' query replaces Data_Rec, so the detail pass must finish first. Check boxes choose a column,
' spline or three-pie layout, and 3D rendering.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Bank_Save_Analysis
    Inherits Form

    ''' <summary>
    ''' Rebuilds the grid, the total text box and Chart1 from the current filter and check-box
    ''' state. A second call replaces what is shown rather than adding to it, because chart areas,
    ''' titles, series and legends are cleared before they are rebuilt. Any exception is caught at
    ''' the end and shown in a message box, and the controls stay as far as they had got.
    ''' </summary>
    Private Sub Show_Product_Report(Optional ByVal Code As String = "")
        ' Most locals are Object, so the comparisons, DateAdd calls and += below work through late
        ' binding. For example, adding a numeric field to a SummArray cell that was never set
        ' starts from Nothing, which counts as zero.
        Dim i, j As Object
        Dim Field_No As Object
        Dim Rec_Max As Object
        Dim Data_Max As Object
        Dim Show_Type As Object
        Dim strSQL As Object
        Dim strSumSQL As Object
        Dim Row_Max As Object
        Dim Cell_Value As Object
        Dim Chart_Type As Object
        Dim Grid As Object
        Dim Date_Col As Integer
        Dim Col_Width As Integer
        Dim Item_Count As Integer
        Dim Is3D As Boolean
        Dim Rec_Array(,) As Object
        Dim SumArray(,) As Object
        Dim TitleAry() As Object
        Dim SeriersName() As Object
        Dim Array_Time() As Object
        Dim Array_Principal() As Object
        Dim Array_Interest() As Object
        Dim Array_Rate() As Object
        Dim Tip_Text As String
        Dim Label_Tip_Text As String
        Dim Area_Color As Color
        Dim Area_Gradient As GradientStyle
        Dim Label_Font As Font
        Dim Title_Font As Font
        Dim Legend_Font As Font

        Dim Seriers1 As Series
        Dim Seriers2 As Series
        Dim Seriers3 As Series

        Dim Area2D As ChartArea
        Dim Area2D1 As ChartArea
        Dim Area2D2 As ChartArea

        Dim Legend2D As Legend
        Dim Legend2D1 As Legend
        Dim Legend2D2 As Legend

        Dim Title3 As Title
        Dim Title7 As Title
        Dim Title10 As Title

        ' TitleAry holds four header texts, one for each SumArray column. Index 0 depends on the
        ' grouping and indexes 1 to 3 are fixed.
        ReDim TitleAry(3)
        Show_Type = 1
        DataViewTable()
        ' SumArray starts as one empty row so that the grid check further down has a row 0 to test
        ' when the detail query returns nothing.
        ReDim SumArray(0, 3)

        Try
            ' Show_Type is picked here first so that the header Select further down still works
            ' when the detail query is empty and the second radio-button test is skipped.
            If rdbStatistics5.Checked Then
                Show_Type = 5
            ElseIf rdbStatistics2.Checked Then
                Show_Type = 2
            ElseIf rdbStatistics3.Checked Then
                Show_Type = 3
            ElseIf rdbStatistics4.Checked Then
                Show_Type = 4
            ElseIf rdbStatistics6.Checked Then
                Show_Type = 6
            Else
                Show_Type = 1
            End If
            Grid = Sysalix_DataGridView1
            ' Detail query: a fixed SQL text fetched by key, with the current filter's
            ' where-clause appended.
            strSQL = Get_Sql("BankSaveAnalysis") & Get_Where_Str()
            Data_Rec = Data_Reader.QueryExt(strSQL)
            If Not Data_Rec.EOF Then
                Rec_Max = Data_Rec.RecordCount - 1
                ' Each record becomes 29 columns (0 to 28). Ten columns are computed and the other
                ' 19 are copied from the record's fields in order.
                ReDim Rec_Array(Rec_Max, 28)
                With Bank_Save_Info
                    For i = 0 To Rec_Max
                        j = 1
                        Field_No = 1
                        ' j counts from 1 and writes column j-1. Field_No advances only on the
                        ' Case Else path, so database fields fill the columns that are not
                        ' computed, in sequence. Example: columns 4 and 5 are computed, so field
                        ' index 4 lands in column 6.
                        Do While j <= 29
                            Select Case j
                                Case 5
                                    ' Column 4 adds the month count in column 3 to the date in
                                    ' column 2. For example, a January date with 6 gives the same
                                    ' day in July.
                                    Rec_Array(i, j - 1) = DateAdd(DateInterval.Month, Rec_Array(i, 3), Rec_Array(i, 2))
                                Case 6
                                    ' Column 5 is derived only from the date just written to
                                    ' column 4, so this case must stay after Case 5.
                                    Rec_Array(i, j - 1) = .Get_Count_Down(Rec_Array(i, 4))
                                Case 18
                                    ' Columns 17 to 24 form a chain: each one reads columns filled
                                    ' earlier in the same pass. For example, column 18 needs
                                    ' column 17, which is written one step before. The case order
                                    ' and the column layout must therefore not change.
                                    Rec_Array(i, j - 1) = .Get_Current_FV(Rec_Array(i, 16), Rec_Array(i, 2), Rec_Array(i, 3), Rec_Array(i, 14), Rec_Array(i, 15), Rec_Array(i, 13))
                                Case 19
                                    Rec_Array(i, j - 1) = .Get_Interest(Rec_Array(i, 17), Rec_Array(i, 14))
                                Case 20
                                    Rec_Array(i, j - 1) = .Get_Profit_Rate(Rec_Array(i, 18), Rec_Array(i, 17))
                                Case 21
                                    Rec_Array(i, j - 1) = .Get_Profit_Rate(Rec_Array(i, 18), Rec_Array(i, 14))
                                Case 22
                                    Rec_Array(i, j - 1) = .Get_FV(Rec_Array(i, 16), Rec_Array(i, 3), Rec_Array(i, 14), Rec_Array(i, 15), Rec_Array(i, 13))
                                Case 23
                                    ' Column 22 passes Get_Principal of columns 14, 15 and 3 as
                                    ' its second argument, where column 18 passes column 14
                                    ' directly.
                                    Rec_Array(i, j - 1) = .Get_Interest(Rec_Array(i, 21), .Get_Principal(Rec_Array(i, 14), Rec_Array(i, 15), Rec_Array(i, 3)))
                                Case 24
                                    Rec_Array(i, j - 1) = .Get_Profit_Rate(Rec_Array(i, 22), Rec_Array(i, 21))
                                Case 25
                                    Rec_Array(i, j - 1) = .Get_Profit_Rate(Rec_Array(i, 22), Rec_Array(i, 14))
                                Case Else
                                    Rec_Array(i, j - 1) = Data_Rec.Fields(Field_No - 1).Value
                                    Field_No = Field_No + 1
                            End Select
                            ' Nulls, whether from the record or from a computation, become an
                            ' empty string, so later comparisons and grid values see "" rather
                            ' than a null.
                            If Is_Null_Value(Rec_Array(i, j - 1)) Then
                                Rec_Array(i, j - 1) = ""
                            End If
                            j = j + 1
                        Loop
                        Data_Rec.MoveNext()
                    Next
                End With

                ' The same radio-button test runs again to pick the grouping query and Date_Col,
                ' the Rec_Array column whose value must equal a group key. Types 1 to 6 use
                ' columns 2, 13, 8, 9, 10 and 26.
                If rdbStatistics5.Checked Then
                    Show_Type = 5
                    Date_Col = 10
                    strSumSQL = Get_Sql("BankSaveAnalysisGroup5") & Get_Where_Str()
                ElseIf rdbStatistics2.Checked Then
                    Show_Type = 2
                    Date_Col = 13
                    strSumSQL = Get_Sql("BankSaveAnalysisGroup2") & Get_Where_Str()
                ElseIf rdbStatistics3.Checked Then
                    Show_Type = 3
                    Date_Col = 8
                    strSumSQL = Get_Sql("BankSaveAnalysisGroup3") & Get_Where_Str()
                ElseIf rdbStatistics4.Checked Then
                    Show_Type = 4
                    Date_Col = 9
                    strSumSQL = Get_Sql("BankSaveAnalysisGroup4") & Get_Where_Str()
                ElseIf rdbStatistics6.Checked Then
                    Show_Type = 6
                    Date_Col = 26
                    strSumSQL = Get_Sql("BankSaveAnalysisGroup6") & Get_Where_Str()
                Else
                    Show_Type = 1
                    Date_Col = 2
                    strSumSQL = Get_Sql("BankSaveAnalysisGroup1") & Get_Where_Str()
                End If
                Data_Rec = Data_Reader.QueryExt(strSumSQL)
                ' From here Rec_Max counts group rows, not detail rows. Data_Max keeps the upper
                ' bound of the detail rows.
                Rec_Max = Data_Rec.RecordCount - 1
                Data_Max = UBound(Rec_Array, 1)
                ReDim SumArray(Rec_Max, 3)
                For i = 0 To Rec_Max
                    ' For type 1 the key is turned into text with & "" so it can equal the
                    ' month-number text built in the comparison below.
                    If Show_Type = 1 Then
                        SumArray(i, 0) = Data_Rec.Fields(0).Value & ""
                    Else
                        SumArray(i, 0) = Data_Rec.Fields(0).Value
                        If Is_Null_Value(SumArray(i, 0)) Then
                            SumArray(i, 0) = ""
                        End If
                    End If
                    ' Every group row scans all detail rows, so the cost is groups times records.
                    ' Each match adds detail columns 14, 17 and 21 to summary columns 1, 2 and 3.
                    For j = 0 To Data_Max
                        If Show_Type = 1 Then
                            ' Example: a record whose column 2 is a March date gives Month = 3,
                            ' the text "3", which matches a group key "3". March records from
                            ' different years therefore fall into the same group.
                            If SumArray(i, 0) = Month(Rec_Array(j, Date_Col)) & "" Then
                                SumArray(i, 1) += Rec_Array(j, 14)
                                SumArray(i, 2) += Rec_Array(j, 17)
                                SumArray(i, 3) += Rec_Array(j, 21)
                            End If
                        Else
                            ' Other groupings compare the key directly with the detail value. A
                            ' null key was turned into "" above, so it matches detail rows whose
                            ' value was also null.
                            If SumArray(i, 0) = Rec_Array(j, Date_Col) Then
                                SumArray(i, 1) += Rec_Array(j, 14)
                                SumArray(i, 2) += Rec_Array(j, 17)
                                SumArray(i, 3) += Rec_Array(j, 21)
                            End If
                        End If
                    Next
                    Data_Rec.MoveNext()
                Next
            End If

            ' The first header depends on the grouping. The other three headers are the same for
            ' every grouping and also become the series names.
            Select Case Show_Type
                Case 1
                    TitleAry(0) = "月份"
                Case 2
                    TitleAry(0) = "存款类型"
                Case 3
                    TitleAry(0) = "卡号"
                Case 4
                    TitleAry(0) = "卡类型"
                Case 5
                    TitleAry(0) = "银行名称"
                Case 6
                    TitleAry(0) = "家庭成员"
            End Select
            TitleAry(1) = "本金"
            TitleAry(2) = "利息"
            TitleAry(3) = "收益率"

            With Grid
                ' The grid gets one row per summary row and one column per SumArray column, which
                ' is four.
                .RowCount = UBound(SumArray, 1) + 1
                .ColumnCount = UBound(SumArray, 2) + 1
                ' With no data, SumArray is still the single empty row from the start, so the grid
                ' is emptied. A single group with a real total in column 1 keeps its row.
                If .RowCount < 2 And Is_Null_Value(SumArray(0, 1)) Then
                    .RowCount = 0
                End If
                For j = 0 To .ColumnCount - 1
                    .Columns(j).HeaderCell.Value = TitleAry(j)
                Next
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        Cell_Value = SumArray(i, j)
                        ' Numeric cells in columns 1 to 3 become Double so the "#,##0.00" format
                        ' set below applies to them. Column 0 keys, such as month numbers, are
                        ' left as loaded.
                        If IsNumeric(Cell_Value) And j >= 1 Then
                            Cell_Value = CDbl(Cell_Value)
                        End If
                        .Rows(i).Cells(j).Value = Cell_Value
                    Next
                Next
            End With
            ' The total text box is refilled after the grid is loaded, on every call.
            txtTotal.Text = Get_Sum_Text()

            With Grid_Setting
                .DataGridViewFormatSetting(Grid, "Frm_Bank_Save_Analysis", False, -1, "宋体")
                Col_Width = 110
                ' Groupings of type 3 get a wider first column, 150 instead of 110.
                If Show_Type = 3 Then
                    Col_Width = 150
                End If
                .Set_Display_Column_Width(Grid, 0, Col_Width)
                For i = 1 To Grid.ColumnCount - 1
                    .DataGridViewColFormat(Grid, "#,##0.00", i, -1)
                    .Set_Display_Column_Width(Grid, i, 100)
                Next
                .Set_Number_Right_Display(Grid, 1, Grid.ColumnCount - 1)
            End With

            ' When there are no rows, every chart area and title is removed and the routine
            ' returns. Series and legends are not touched on this path.
            If Grid.RowCount = 0 Then
                Item_Count = Chart1.ChartAreas.Count
                ' The count is read once and index 0 is removed each time, because the collection
                ' shrinks with every removal.
                For i = 0 To Item_Count - 1
                    Chart1.ChartAreas.RemoveAt(0)
                Next
                Item_Count = Chart1.Titles.Count
                For i = 0 To Item_Count - 1
                    Chart1.Titles.RemoveAt(0)
                Next
                Exit Sub
            End If

            With Chart1
                ' The summary columns are copied into four parallel arrays: the group key is used
                ' as X, and the three totals become the Y values of the three series.
                Row_Max = UBound(SumArray, 1)
                ReDim Array_Time(Row_Max)
                ReDim Array_Principal(Row_Max)
                ReDim Array_Interest(Row_Max)
                ReDim Array_Rate(Row_Max)
                For i = 0 To Row_Max
                    Array_Time(i) = SumArray(i, 0)
                    Array_Principal(i) = SumArray(i, 1)
                    Array_Interest(i) = SumArray(i, 2)
                    Array_Rate(i) = SumArray(i, 3)
                Next
                ReDim SeriersName(2)
                SeriersName(0) = TitleAry(1)
                SeriersName(1) = TitleAry(2)
                SeriersName(2) = TitleAry(3)

                ' Areas are cleared and Area1 is recreated. Later code finds areas by the names
                ' "Area1", "Area2" and "Area3", so those names must not change.
                .ChartAreas.Clear()
                Label_Font = New Font("宋体", 10, FontStyle.Bold)
                Area2D = New ChartArea("Area1")
                If chk3D.Checked Then
                    Is3D = True
                Else
                    Is3D = False
                End If
                .ChartAreas.Add(Area2D)
                .BackColor = Color.FromName("WhiteSmoke")
                .BackSecondaryColor = Color.White
                .BackImageTransparentColor = Color.White
                .BorderlineColor = Color.ForestGreen
                .BorderlineDashStyle = ChartDashStyle.Solid
                .BorderlineWidth = 2
                Area_Color = Color.FromName("White")
                Area_Gradient = GradientStyle.HorizontalCenter
                ' In the split layout the area backgrounds are transparent with no gradient.
                ' Otherwise they are white with a horizontal-center gradient.
                If chkSplitChart.Checked Then
                    Area_Color = Color.Transparent
                    Area_Gradient = GradientStyle.None
                End If
                .ChartAreas("Area1").BackColor = Area_Color
                .ChartAreas("Area1").BackGradientStyle = Area_Gradient
                .ChartAreas("Area1").AxisX.IsMarginVisible = True
                .ChartAreas("Area1").Area3DStyle.Enable3D = Is3D
                .ChartAreas("Area1").AxisX.IsLabelAutoFit = False

                ' Titles are cleared each run. Only one title exists unless the split layout adds
                ' two more.
                .Titles.Clear()
                Title_Font = New Font("Trebuchet MS", 16, FontStyle.Bold)
                Title3 = New Title("存款分析", Docking.Top, Title_Font, Color.Red)
                .Titles.Add(Title3)
                ' Split layout: the main title is renamed and docked into Area1, and two more
                ' areas are added, each with its own docked title, one per series.
                If chkSplitChart.Checked Then
                    Title3.Text = "本金"
                    Title3.IsDockedInsideChartArea = True
                    Title3.DockedToChartArea = "Area1"

                    Area2D1 = New ChartArea("Area2")
                    .ChartAreas.Add(Area2D1)
                    .ChartAreas("Area2").BackColor = Area_Color
                    .ChartAreas("Area2").BackGradientStyle = Area_Gradient
                    .ChartAreas("Area2").AxisX.IsMarginVisible = True
                    .ChartAreas("Area2").Area3DStyle.Enable3D = Is3D
                    ' AlignmentOrientation is set to Vertical and then to Horizontal for both
                    ' Area2 and Area3, so only Horizontal takes effect.
                    .ChartAreas("Area2").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title7 = New Title("利息", Docking.Top, Title_Font, Color.Red)
                    .Titles.Add(Title7)
                    Title7.IsDockedInsideChartArea = True
                    Title7.DockedToChartArea = "Area2"
                    .ChartAreas("Area2").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                    Area2D2 = New ChartArea("Area3")
                    .ChartAreas.Add(Area2D2)
                    .ChartAreas("Area3").BackColor = Area_Color
                    .ChartAreas("Area3").BackGradientStyle = Area_Gradient
                    .ChartAreas("Area3").AxisX.IsMarginVisible = True
                    .ChartAreas("Area3").Area3DStyle.Enable3D = Is3D
                    .ChartAreas("Area3").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title10 = New Title("收益率", Docking.Top, Title_Font, Color.Red)
                    .Titles.Add(Title10)
                    Title10.IsDockedInsideChartArea = True
                    Title10.DockedToChartArea = "Area3"
                    .ChartAreas("Area3").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                    ' Positions are percentages of the chart. The three areas are 32 wide at X
                    ' 1.5, 33.5 and 65.5, side by side across 1.5 to 97.5, and each is 90 high
                    ' from Y 5. Each inner plot starts 20 percent down its area, leaving room for
                    ' the title placed in the top 10 of the same strip.
                    .ChartAreas("Area1").Position.X = 1.5
                    .ChartAreas("Area1").Position.Y = 5
                    .ChartAreas("Area1").Position.Width = 32
                    .ChartAreas("Area1").Position.Height = 90
                    .ChartAreas("Area1").InnerPlotPosition.X = 1.5
                    .ChartAreas("Area1").InnerPlotPosition.Y = 20
                    .ChartAreas("Area1").InnerPlotPosition.Width = 80
                    .ChartAreas("Area1").InnerPlotPosition.Height = 80
                    ' Automatic positioning is turned off for the first title so its fixed
                    ' rectangle is used.
                    Title3.Position.Auto = False
                    Title3.Position.X = 1.5
                    Title3.Position.Y = 5
                    Title3.Position.Width = 32
                    Title3.Position.Height = 10

                    .ChartAreas("Area2").Position.X = 33.5
                    .ChartAreas("Area2").Position.Y = 5
                    .ChartAreas("Area2").Position.Width = 32
                    .ChartAreas("Area2").Position.Height = 90
                    .ChartAreas("Area2").InnerPlotPosition.X = 1.5
                    .ChartAreas("Area2").InnerPlotPosition.Y = 20
                    .ChartAreas("Area2").InnerPlotPosition.Width = 80
                    .ChartAreas("Area2").InnerPlotPosition.Height = 80
                    Title7.Position.X = 33.5
                    Title7.Position.Y = 5
                    Title7.Position.Width = 32
                    Title7.Position.Height = 10

                    .ChartAreas("Area3").Position.X = 65.5
                    .ChartAreas("Area3").Position.Y = 5
                    .ChartAreas("Area3").Position.Width = 32
                    .ChartAreas("Area3").Position.Height = 90
                    .ChartAreas("Area3").InnerPlotPosition.X = 1.5
                    .ChartAreas("Area3").InnerPlotPosition.Y = 20
                    .ChartAreas("Area3").InnerPlotPosition.Width = 80
                    .ChartAreas("Area3").InnerPlotPosition.Height = 80
                    Title10.Position.X = 65.5
                    Title10.Position.Y = 5
                    Title10.Position.Width = 32
                    Title10.Position.Height = 10
                End If

                ' Series are cleared and rebuilt from scratch, one for each summary value column.
                .Series.Clear()
                Seriers1 = New Series(SeriersName(0))
                Seriers2 = New Series(SeriersName(1))
                Seriers3 = New Series(SeriersName(2))
                ' The line-chart box is tested before the split box. When both are checked, the
                ' series become splines and are never assigned to Area2 or Area3.
                If chkLineChart.Checked Then
                    Chart_Type = SeriesChartType.Spline
                    With Seriers1
                        .BorderWidth = 4
                        .Color = Color.Red
                    End With
                    With Seriers2
                        .BorderWidth = 4
                        .Color = Color.Blue
                    End With
                    With Seriers3
                        .BorderWidth = 4
                        .Color = Color.Green
                    End With
                ElseIf chkSplitChart.Checked Then
                    Chart_Type = SeriesChartType.Pie
                    With Seriers1
                        .BorderWidth = 1
                        .Color = Color.SkyBlue
                        .ChartArea = "Area1"
                    End With
                    With Seriers2
                        .BorderWidth = 1
                        .Color = Color.Green
                        .ChartArea = "Area2"
                    End With
                    With Seriers3
                        .BorderWidth = 1
                        .Color = Color.Pink
                        .ChartArea = "Area3"
                    End With
                    ' The pie custom properties place labels outside the slices and draw them in
                    ' the concave style.
                    Seriers1("PieLabelStyle") = "Outside"
                    Seriers1("PieDrawingStyle") = "Concave"
                    Seriers2("PieLabelStyle") = "Outside"
                    Seriers2("PieDrawingStyle") = "Concave"
                    Seriers3("PieLabelStyle") = "Outside"
                    Seriers3("PieDrawingStyle") = "Concave"
                Else
                    Chart_Type = SeriesChartType.Column
                    ' Column charts use the cylinder drawing style on all three series.
                    Seriers1("DrawingStyle") = "Cylinder"
                    Seriers2("DrawingStyle") = "Cylinder"
                    Seriers3("DrawingStyle") = "Cylinder"
                    With Seriers1
                        .BorderWidth = 1
                        .Color = Color.YellowGreen
                    End With
                    With Seriers2
                        .BorderWidth = 1
                        .Color = Color.Blue
                    End With
                    With Seriers3
                        .BorderWidth = 1
                        .Color = Color.Purple
                    End With
                End If

                ' Zoom, selection cursor and scroll bar are enabled only in the single-area
                ' layout, where all series share Area1.
                If Not chkSplitChart.Checked Then
                    .ChartAreas("Area1").CursorX.IsUserEnabled = True
                    .ChartAreas("Area1").CursorX.IsUserSelectionEnabled = True
                    .ChartAreas("Area1").AxisX.ScaleView.Zoomable = True
                    .ChartAreas("Area1").AxisX.ScrollBar.IsPositionedInside = True
                    .ChartAreas("Area1").AxisX.ScrollBar.BackColor = Color.White
                    .ChartAreas("Area1").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                    .ChartAreas("Area1").AxisX.ScrollBar.LineColor = Color.DarkGreen
                End If

                ' The three series share a chart type, show their values as red labels and appear
                ' in the legend.
                With Seriers1
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Seriers2
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Seriers3
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With

                ' The legend names Legend1 to Legend3 must match the names assigned to
                ' Series.Legend below.
                Legend2D = New Legend("Legend1")
                Legend2D1 = New Legend("Legend2")
                Legend2D2 = New Legend("Legend3")
                Legend_Font = New Font("宋体", 9, FontStyle.Regular)
                If chkSplitChart.Checked Then
                    .Legends.Clear()
                    .Legends.Add(Legend2D)
                    .Legends.Add(Legend2D1)
                    .Legends.Add(Legend2D2)
                    Seriers1.Legend = "Legend1"
                    Seriers2.Legend = "Legend2"
                    Seriers3.Legend = "Legend3"

                    Legend2D.IsDockedInsideChartArea = True
                    Legend2D.DockedToChartArea = "Area1"
                    Legend2D.BackColor = Color.Transparent
                    ' Each split legend sits near the right edge of its area, at X 25, 58.5 and
                    ' 89, and is 80 high from Y 10.
                    Legend2D.Position.X = 25
                    Legend2D.Position.Y = 10
                    Legend2D.Position.Width = 8
                    Legend2D.Position.Height = 80
                    Legend2D.Font = Legend_Font

                    Legend2D1.IsDockedInsideChartArea = True
                    Legend2D1.DockedToChartArea = "Area2"
                    Legend2D1.Alignment = StringAlignment.Near
                    Legend2D1.BackColor = Color.Transparent
                    Legend2D1.Position.X = 58.5
                    Legend2D1.Position.Y = 10
                    Legend2D1.Position.Width = 8
                    Legend2D1.Position.Height = 80
                    Legend2D1.Font = Legend_Font

                    Legend2D2.IsDockedInsideChartArea = True
                    Legend2D2.DockedToChartArea = "Area3"
                    Legend2D2.Alignment = StringAlignment.Near
                    Legend2D2.BackColor = Color.Transparent
                    Legend2D2.Position.X = 89
                    Legend2D2.Position.Y = 10
                    Legend2D2.Position.Width = 8
                    Legend2D2.Position.Height = 80
                    Legend2D2.Font = Legend_Font
                Else
                    ' In the single-area layout one legend lists all three series as a column
                    ' docked on the right inside Area1.
                    .Legends.Clear()
                    .Legends.Add(Legend2D)
                    Seriers1.Legend = "Legend1"
                    Seriers2.Legend = "Legend1"
                    Seriers3.Legend = "Legend1"
                    Legend2D.IsDockedInsideChartArea = True
                    Legend2D.DockedToChartArea = "Area1"
                    Legend2D.LegendStyle = LegendStyle.Column
                    Legend2D.Docking = Docking.Right
                    Legend2D.Alignment = StringAlignment.Near
                    Legend2D.InsideChartArea = "Area1"
                    Legend2D.BackColor = Color.Transparent
                End If

                ' Each summary row gives one point per series, with the group key as X. The pie
                ' and column layouts both show one slice or bar per group.
                For i = 0 To Row_Max
                    Seriers1.Points.AddXY(Array_Time(i), Array_Principal(i))
                    Seriers2.Points.AddXY(Array_Time(i), Array_Interest(i))
                    Seriers3.Points.AddXY(Array_Time(i), Array_Rate(i))
                Next
                ' Series are added to the chart only after their points are filled.
                .Series.Add(Seriers1)
                .Series.Add(Seriers2)
                .Series.Add(Seriers3)
                Seriers1.LabelFormat = ""
                Seriers2.LabelFormat = ""
                Seriers3.LabelFormat = ""

                ' Tooltip texts are empty strings. The legend tooltip is set only in the split
                ' layout.
                Tip_Text = ""
                Label_Tip_Text = ""
                With Seriers1
                    .ToolTip = Tip_Text
                    If chkSplitChart.Checked Then
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip_Text
                End With
                With Seriers2
                    .ToolTip = Tip_Text
                    If chkSplitChart.Checked Then
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip_Text
                End With
                With Seriers3
                    .ToolTip = Tip_Text
                    If chkSplitChart.Checked Then
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip_Text
                End With
            End With
        Catch ms As Exception
            ' Any error from the queries, the conversions or the chart setup is shown in a message
            ' box, and the routine stops there.
            MsgBox(" 详情：" & ms.Message, vbExclamation, "统计分析")

            Exit Sub
        End Try
    End Sub

End Class
