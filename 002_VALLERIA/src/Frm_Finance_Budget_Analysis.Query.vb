' Builds a budget-versus-actual report on this form. It reads budget rows from M_Budget_Info,
' totals the matching payouts or income inside each budget's date range, fills a nine-column grid,
' and draws the budget, actual and difference figures as a column, spline or three-pie chart. Data
' moves through btn_Query_Click in one pass: recordset into the array Data_Arr, array into
' DataGridView_List, grid cells into Chart_Arr, and Chart_Arr into three series on Chart_Budget.
' The shared recordset Modules.RecordsetID.rsDAT is reused for each query, then closed and
' disconnected before the grid is filled, so later steps read only arrays and grid cells.
Imports ADODB
Imports VALLERIA.正则类
Imports VALLERIA.clsDataGridViewSetting
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Finance_Budget_Analysis
    Inherits Form

    ''' <summary>
    ''' Runs the whole query-and-draw cycle. SEL is concatenated straight after the table name in
    ''' the budget SQL, so a caller must pass a string that starts with a space and forms a valid
    ''' trailing clause, for example a where condition. The default empty string selects every
    ''' budget row.
    ''' </summary>
    Private Sub btn_Query_Click(Optional ByVal SEL As String = "")
        Dim Chart_Mode As Object
        Dim Chart_DataGridView As Object
        Dim SQL As Object
        Dim Rec_Count As Object, Field_Count As Object
        Dim Data_Arr(,) As Object
        Dim Chart_Arr(,) As Object
        Dim i As Object, j As Object
        Dim Total As Object, Cell_Value As Object, Cell_Data As Object
        Dim Row_Count As Object, Col_Count As Object
        Dim Cnt As Integer
        Dim Num As Object
        Dim Arr_X() As Object
        Dim Arr_Y1() As Object
        Dim Arr_Y2() As Object
        Dim Arr_Y3() As Object
        Dim Series_Names() As Object
        Dim Series_Type As Object
        Dim Is3D As Boolean
        Dim Area1 As ChartArea, Area2 As ChartArea, Area3 As ChartArea
        Dim Font_Label As Font, Font_Title As Font, Font_Legend As Font
        Dim Series1 As Series, Series2 As Series, Series3 As Series
        Dim Title1 As Title, Title2 As Title, Title3 As Title
        Dim Legend1 As Legend, Legend2 As Legend, Legend3 As Legend
        Dim Tip_Text As String, Label_Tip As String
        Dim Area_Color As Color
        Dim Area_Gradient As GradientStyle

        DataViewTable()

        Select Case True
            Case RadioButton_Pie.Checked
                Chart_Mode = 2
            Case RadioButton_Line.Checked
                Chart_Mode = 3
            Case Else
                Chart_Mode = 1
        End Select

        Try
            Chart_DataGridView = DataGridView_List
            Chart_DataGridView.RowCount = 0

            ' Item_Id is aliased PurchaseType and Budget_Name is aliased MEMO. Later lines read
            ' the fields by these alias names, so renaming an alias here also means changing the
            ' Fields(...) lookups below.
            SQL = "select Item_Id as PurchaseType, Budget_Name as MEMO, Start_Date, End_Date, Period, Amt from M_Budget_Info" & SEL
            Modules.RecordsetID.rsDAT = Modules.RecordsetID.DB.QueryExt(SQL)
            Modules.RecordsetID.rsDAT.Sort = " Order by PurchaseType ,MEMO"

            Rec_Count = Modules.RecordsetID.rsDAT.RecordCount
            Field_Count = Modules.RecordsetID.rsDAT.Fields.Count

            ' Both arrays are sized from the record count. Row 0 holds header labels and rows
            ' 1..Rec_Count hold one budget each. Column 0 is never filled, so data columns are
            ' 1..9. With 3 budget rows, Data_Arr is 4 by 10.
            ReDim Data_Arr(Rec_Count, 9)
            ReDim Chart_Arr(Rec_Count, 4)

            Data_Arr(0, 1) = "科目编号"
            Data_Arr(0, 2) = "科目名称"
            Data_Arr(0, 3) = "开始日期"
            Data_Arr(0, 4) = "结束日期"
            Data_Arr(0, 5) = "预算周期"
            Data_Arr(0, 6) = "预算金额"
            Data_Arr(0, 7) = "实际金额"
            Data_Arr(0, 8) = "差额"
            Data_Arr(0, 9) = "差额比率"

            ' Copies the budget fields into columns 1 and 3 to 6, one recordset row per array row,
            ' advancing with MoveNext. Column 2 (name) is filled afterwards. Columns 7 to 9 are
            ' left empty until the payout/income passes below.
            For i = 1 To Rec_Count
                Data_Arr(i, 1) = Modules.RecordsetID.rsDAT.Fields("PurchaseType").Value
                Data_Arr(i, 3) = Modules.RecordsetID.rsDAT.Fields("Start_Date").Value
                Data_Arr(i, 4) = Modules.RecordsetID.rsDAT.Fields("End_Date").Value
                Data_Arr(i, 5) = Modules.RecordsetID.rsDAT.Fields("Period").Value
                Data_Arr(i, 6) = Modules.RecordsetID.rsDAT.Fields("Amt").Value
                Modules.RecordsetID.rsDAT.MoveNext()
            Next

            ' Item names are resolved from the item id after the recordset loop, so the lookup
            ' does not interfere with the recordset cursor.
            For i = 1 To Rec_Count
                Data_Arr(i, 2) = ItemTable.Get_Item_Name(Data_Arr(i, 1))
            Next

            ' The full payout table is loaded once. Each budget row is then narrowed with the ADO
            ' Filter property instead of issuing one query per budget.
            SQL = "select Item_Id, Payout_Date, Amt, Amount from M_Payout"
            Modules.RecordsetID.rsDAT = Modules.RecordsetID.DB.QueryExt(SQL)
            For i = 1 To Rec_Count
                ' Only item ids beginning with "ZC" are matched against payouts. Ids starting with
                ' "SR" are handled in the income pass. Rows with any other prefix keep columns 7
                ' to 9 empty and appear blank in the grid.
                If Strings.Left(Data_Arr(i, 1), 2) = "ZC" Then
                    Total = 0
                    ' The filter matches the item id and keeps dates between the budget's start
                    ' and end dates inclusive, using # as the ADO date delimiter. Setting Filter
                    ' moves the cursor to the first matching record, so each budget row starts its
                    ' scan from the beginning of its own subset.
                    Modules.RecordsetID.rsDAT.Filter = "Item_Id = '" & Data_Arr(i, 1) & "' and Payout_Date >= #" & Tools.StringTool.FormatValue(Data_Arr(i, 3), "") & "# and Payout_Date <= #" & Tools.StringTool.FormatValue(Data_Arr(i, 4), "") & "#"
                    Do While Not Modules.RecordsetID.rsDAT.EOF
                        ' Actual spending is the sum of Amt times Amount over the filtered
                        ' records. Example: records (10, 3) and (5, 2) give 30 + 10 = 40.
                        Total = Total + Modules.RecordsetID.rsDAT.Fields("Amt").Value * Modules.RecordsetID.rsDAT.Fields("Amount").Value
                        Modules.RecordsetID.rsDAT.MoveNext()
                    Loop
                    Data_Arr(i, 7) = Total
                    ' Difference is actual minus budget, and the ratio is that difference divided
                    ' by the budget. Continuing the example with a budget of 50: the difference is
                    ' 40 - 50 = -10 and the ratio is -10 / 50 = -0.2. Positive values therefore
                    ' mean the actual exceeded the budget.
                    Data_Arr(i, 8) = Total - Data_Arr(i, 6)
                    Data_Arr(i, 9) = Data_Arr(i, 8) / Data_Arr(i, 6)
                End If
            Next

            ' Same procedure as the payout pass, but against the income table. The date field is
            ' Income_Date and only "SR" item ids are matched.
            SQL = "select Item_Id, Income_Date, Amt, Amount from M_Income"
            Modules.RecordsetID.rsDAT = Modules.RecordsetID.DB.QueryExt(SQL)
            For i = 1 To Rec_Count
                If Strings.Left(Data_Arr(i, 1), 2) = "SR" Then
                    Total = 0
                    Modules.RecordsetID.rsDAT.Filter = "Item_Id = '" & Data_Arr(i, 1) & "' and Income_Date >= #" & Tools.StringTool.FormatValue(Data_Arr(i, 3), "") & "# and Income_Date <= #" & Tools.StringTool.FormatValue(Data_Arr(i, 4), "") & "#"
                    Do While Not Modules.RecordsetID.rsDAT.EOF
                        Total = Total + Modules.RecordsetID.rsDAT.Fields("Amt").Value * Modules.RecordsetID.rsDAT.Fields("Amount").Value
                        Modules.RecordsetID.rsDAT.MoveNext()
                    Loop
                    Data_Arr(i, 7) = Total
                    Data_Arr(i, 8) = Total - Data_Arr(i, 6)
                    Data_Arr(i, 9) = Data_Arr(i, 8) / Data_Arr(i, 6)
                End If
            Next

            ' Releases the shared recordset and disconnects. Everything after this point works
            ' only from Data_Arr and the grid, so no further database access is possible in this
            ' method.
            Modules.RecordsetID.rsDAT.Close()
            Modules.RecordsetID.rsDAT = Nothing
            Modules.RecordsetID.DB.DbDisconnect()

            For i = 0 To Rec_Count
                Chart_Arr(i, 1) = Data_Arr(i, 2)
                Chart_Arr(i, 2) = Data_Arr(i, 6)
                Chart_Arr(i, 3) = Data_Arr(i, 7)
                Chart_Arr(i, 4) = Data_Arr(i, 8)
            Next

            With Chart_DataGridView
                ' Row count equals the upper bound of the first dimension, which is Rec_Count, so
                ' the header row 0 is not counted. Grid column j shows Data_Arr column j+1, and
                ' grid row i shows Data_Arr row i+1.
                .RowCount = UBound(Data_Arr, 1)
                .ColumnCount = 9
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderCell.Value = Data_Arr(0, i + 1)
                Next
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        Cell_Data = Data_Arr(i + 1, j + 1)
                        ' Grid columns 5 to 8 (budget, actual, difference, ratio) are converted to
                        ' Double when numeric, so formatting and the later numeric checks treat
                        ' them as numbers. Empty cells for unmatched prefixes stay as they are.
                        If IsNumeric(Cell_Data) And j >= 5 Then
                            Cell_Data = CDbl(Cell_Data)
                        End If
                        .Rows(i).Cells(j).Value = Cell_Data
                    Next
                Next
            End With

            With Modules.RecordsetID.DGV_Setting
                ' Widths are set for grid columns 0 to 8, matching the nine data columns. Index 1
                ' (the name) gets the widest fixed width except column 6.
                .Set_Display_Column_Width(Chart_DataGridView, 0, 100)
                .Set_Display_Column_Width(Chart_DataGridView, 1, 180)
                .Set_Display_Column_Width(Chart_DataGridView, 2, 100)
                .Set_Display_Column_Width(Chart_DataGridView, 3, 100)
                .Set_Display_Column_Width(Chart_DataGridView, 4, 80)
                .Set_Display_Column_Width(Chart_DataGridView, 5, 100)
                .Set_Display_Column_Width(Chart_DataGridView, 6, 150)
                .Set_Display_Column_Width(Chart_DataGridView, 7, 100)
                .Set_Display_Column_Width(Chart_DataGridView, 8, 100)
            End With

            Modules.RecordsetID.DGV_Setting.DataGridViewFormatSetting(Chart_DataGridView, "", False, -1, "")

            With Chart_DataGridView
                ' Highlights grid columns 7 and 8 (difference and ratio) in red when the value is
                ' positive, which marks rows whose actual figure is above the budget. Non-numeric
                ' or empty cells are skipped by the IsNumeric check.
                For i = 0 To .RowCount - 1
                    For j = 7 To 8
                        Cell_Value = .Rows(i).Cells(j).Value
                        If IsNumeric(Cell_Value) Then
                            If Cell_Value * 1 > 0 Then
                                .Rows(i).Cells(j).Style.ForeColor = Color.Red
                            End If
                        End If
                    Next
                Next
            End With

            With Modules.RecordsetID.DGV_Setting
                .DataGridViewColFormat(Chart_DataGridView, "", 2, -1)
                .DataGridViewColFormat(Chart_DataGridView, "", 3, -1)
                .DataGridViewColFormat(Chart_DataGridView, "", 5, -1)
                .DataGridViewColFormat(Chart_DataGridView, "", 6, -1)
                .DataGridViewColFormat(Chart_DataGridView, "", 7, -1)
                .DataGridViewColFormat(Chart_DataGridView, "", 8, -1)
                ' Right-aligns the numeric range from column 5 up to the last column, 8.
                .Set_Number_Right_Display(Chart_DataGridView, 5, Chart_DataGridView.ColumnCount - 1)
            End With

            With Chart_DataGridView
                Row_Count = .RowCount
                Col_Count = 3
                ' Chart_Arr is redimensioned without Preserve and rebuilt from the grid. Its row 0
                ' holds the header texts of grid columns 1, 5, 6 and 7 (name, budget, actual,
                ' difference), and rows 1..RowCount hold the cell values. The chart therefore
                ' reflects the values as they sit in the grid.
                ReDim Chart_Arr(Row_Count, Col_Count)
                Chart_Arr(0, 0) = .Columns(1).HeaderCell.Value
                Chart_Arr(0, 1) = .Columns(5).HeaderCell.Value
                Chart_Arr(0, 2) = .Columns(6).HeaderCell.Value
                Chart_Arr(0, 3) = .Columns(7).HeaderCell.Value
                For i = 0 To .RowCount - 1
                    Chart_Arr(i + 1, 0) = .Rows(i).Cells(1).Value
                    Chart_Arr(i + 1, 1) = .Rows(i).Cells(5).Value
                    Chart_Arr(i + 1, 2) = .Rows(i).Cells(6).Value
                    Chart_Arr(i + 1, 3) = .Rows(i).Cells(7).Value
                Next
            End With

            ' When the query returned no rows, the chart areas and titles are removed one at a
            ' time at index 0 and the method returns early. Series and legends are left as they
            ' were, and nothing below this point runs.
            If Chart_DataGridView.RowCount = 0 Then
                Cnt = Chart_Budget.ChartAreas.Count
                For i = 0 To Cnt - 1
                    Chart_Budget.ChartAreas.RemoveAt(0)
                Next
                Cnt = Chart_Budget.Titles.Count
                For i = 0 To Cnt - 1
                    Chart_Budget.Titles.RemoveAt(0)
                Next
                Exit Sub
            End If

            With Chart_Budget
                ' Num equals the grid row count. Each Arr_* array spans 0..Num, with index 0
                ' holding header text. Index 0 is skipped when points are added later, so only
                ' indexes 1..Num become chart points.
                Num = UBound(Chart_Arr, 1)
                ReDim Arr_X(Num)
                ReDim Arr_Y1(Num)
                ReDim Arr_Y2(Num)
                ReDim Arr_Y3(Num)
                For i = 0 To Num
                    Arr_X(i) = Chart_Arr(i, 0)
                    Arr_Y1(i) = Chart_Arr(i, 1)
                    Arr_Y2(i) = Chart_Arr(i, 2)
                    Arr_Y3(i) = Chart_Arr(i, 3)
                Next

                ' Series are named after the header texts of the budget, actual and difference
                ' columns, so the legend shows those captions.
                ReDim Series_Names(2)
                Series_Names(0) = Chart_Arr(0, 1)
                Series_Names(1) = Chart_Arr(0, 2)
                Series_Names(2) = Chart_Arr(0, 3)

                ' Areas, titles, series and legends are each cleared before being rebuilt, so
                ' repeated queries replace the chart instead of stacking new elements onto it.
                .ChartAreas.Clear()
                Font_Label = New Font("", 10, FontStyle.Bold)
                Area1 = New ChartArea("ChartArea1")
                ' The 3D check box drives Enable3D on every chart area created below, including
                ' the two extra pie areas.
                If CheckBox_3D.Checked Then
                    Is3D = True
                Else
                    Is3D = False
                End If
                .ChartAreas.Add(Area1)

                .BackColor = Color.FromName("WhiteSmoke")
                .BackSecondaryColor = Color.White
                .BackImageTransparentColor = Color.White
                .BorderlineColor = Color.ForestGreen
                .BorderlineDashStyle = ChartDashStyle.Solid
                .BorderlineWidth = 2

                Area_Color = Color.FromName("White")
                Area_Gradient = GradientStyle.HorizontalCenter
                ' Pie charts get a transparent, ungraded area background. Other chart types get a
                ' white background with a horizontal-center gradient.
                If RadioButton_Pie.Checked Then
                    Area_Color = Color.Transparent
                    Area_Gradient = GradientStyle.None
                End If

                .ChartAreas("ChartArea1").BackColor = Area_Color
                .ChartAreas("ChartArea1").BackGradientStyle = Area_Gradient
                .ChartAreas("ChartArea1").AxisX.IsMarginVisible = True
                .ChartAreas("ChartArea1").Area3DStyle.Enable3D = Is3D
                .ChartAreas("ChartArea1").AxisX.IsLabelAutoFit = False

                .Titles.Clear()
                Font_Title = New Font("", 16, FontStyle.Bold)
                Title1 = New Title("", Docking.Top, Font_Title, Color.Red)
                .Titles.Add(Title1)

                ' For pie mode, two more areas are created so each measure (budget, actual,
                ' difference) gets its own pie. Each title is docked inside its own area.
                ' AlignmentOrientation is assigned twice for areas 2 and 3, and only the later
                ' Horizontal value remains.
                If RadioButton_Pie.Checked Then
                    Title1.Text = ""
                    Title1.IsDockedInsideChartArea = True
                    Title1.DockedToChartArea = "ChartArea1"

                    Area2 = New ChartArea("ChartArea2")
                    .ChartAreas.Add(Area2)
                    .ChartAreas("ChartArea2").BackColor = Area_Color
                    .ChartAreas("ChartArea2").BackGradientStyle = Area_Gradient
                    .ChartAreas("ChartArea2").AxisX.IsMarginVisible = True
                    .ChartAreas("ChartArea2").Area3DStyle.Enable3D = Is3D
                    .ChartAreas("ChartArea2").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title2 = New Title("", Docking.Top, Font_Title, Color.Red)
                    .Titles.Add(Title2)
                    Title2.IsDockedInsideChartArea = True
                    Title2.DockedToChartArea = "ChartArea2"
                    .ChartAreas("ChartArea2").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                    Area3 = New ChartArea("ChartArea3")
                    .ChartAreas.Add(Area3)
                    .ChartAreas("ChartArea3").BackColor = Area_Color
                    .ChartAreas("ChartArea3").BackGradientStyle = Area_Gradient
                    .ChartAreas("ChartArea3").AxisX.IsMarginVisible = True
                    .ChartAreas("ChartArea3").Area3DStyle.Enable3D = Is3D
                    .ChartAreas("ChartArea3").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title3 = New Title("", Docking.Top, Font_Title, Color.Red)
                    .Titles.Add(Title3)
                    Title3.IsDockedInsideChartArea = True
                    Title3.DockedToChartArea = "ChartArea3"
                    .ChartAreas("ChartArea3").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                    ' Positions are percentages of the chart. The three areas are each 32 wide, at
                    ' X = 1.5, 33.5 and 65.5, so they tile side by side from 1.5 to 97.5. Each
                    ' inner plot uses 80 percent of its area, starting 20 percent down to leave
                    ' room for the title band, which is 10 high.
                    .ChartAreas("ChartArea1").Position.X = 1.5
                    .ChartAreas("ChartArea1").Position.Y = 5
                    .ChartAreas("ChartArea1").Position.Width = 32
                    .ChartAreas("ChartArea1").Position.Height = 90
                    .ChartAreas("ChartArea1").InnerPlotPosition.X = 1.5
                    .ChartAreas("ChartArea1").InnerPlotPosition.Y = 20
                    .ChartAreas("ChartArea1").InnerPlotPosition.Width = 80
                    .ChartAreas("ChartArea1").InnerPlotPosition.Height = 80
                    Title1.Position.Auto = False
                    Title1.Position.X = 1.5
                    Title1.Position.Y = 5
                    Title1.Position.Width = 32
                    Title1.Position.Height = 10

                    .ChartAreas("ChartArea2").Position.X = 33.5
                    .ChartAreas("ChartArea2").Position.Y = 5
                    .ChartAreas("ChartArea2").Position.Width = 32
                    .ChartAreas("ChartArea2").Position.Height = 90
                    .ChartAreas("ChartArea2").InnerPlotPosition.X = 1.5
                    .ChartAreas("ChartArea2").InnerPlotPosition.Y = 20
                    .ChartAreas("ChartArea2").InnerPlotPosition.Width = 80
                    .ChartAreas("ChartArea2").InnerPlotPosition.Height = 80
                    Title2.Position.X = 33.5
                    Title2.Position.Y = 5
                    Title2.Position.Width = 32
                    Title2.Position.Height = 10

                    .ChartAreas("ChartArea3").Position.X = 65.5
                    .ChartAreas("ChartArea3").Position.Y = 5
                    .ChartAreas("ChartArea3").Position.Width = 32
                    .ChartAreas("ChartArea3").Position.Height = 90
                    .ChartAreas("ChartArea3").InnerPlotPosition.X = 1.5
                    .ChartAreas("ChartArea3").InnerPlotPosition.Y = 20
                    .ChartAreas("ChartArea3").InnerPlotPosition.Width = 80
                    .ChartAreas("ChartArea3").InnerPlotPosition.Height = 80
                    Title3.Position.X = 65.5
                    Title3.Position.Y = 5
                    Title3.Position.Width = 32
                    Title3.Position.Height = 10
                End If

                .Series.Clear()
                Series1 = New Series(Series_Names(0))
                Series2 = New Series(Series_Names(1))
                Series3 = New Series(Series_Names(2))

                ' The Line option draws thick smooth splines in red, blue and green. The Pie
                ' option binds each series to its own area. Any other state, including the Column
                ' option, falls through to grouped columns.
                If RadioButton_Line.Checked Then
                    Series_Type = SeriesChartType.Spline
                    With Series1
                        .BorderWidth = 4
                        .Color = Color.Red
                    End With
                    With Series2
                        .BorderWidth = 4
                        .Color = Color.Blue
                    End With
                    With Series3
                        .BorderWidth = 4
                        .Color = Color.Green
                    End With
                ElseIf RadioButton_Pie.Checked Then
                    Series_Type = SeriesChartType.Pie
                    With Series1
                        .BorderWidth = 1
                        .Color = Color.SkyBlue
                        .ChartArea = "ChartArea1"
                    End With
                    With Series2
                        .BorderWidth = 1
                        .Color = Color.Green
                        .ChartArea = "ChartArea2"
                    End With
                    With Series3
                        .BorderWidth = 1
                        .Color = Color.Pink
                        .ChartArea = "ChartArea3"
                    End With
                    Series1("") = ""
                    Series1("") = ""
                    Series2("") = ""
                    Series2("") = ""
                    Series3("") = ""
                    Series3("") = ""
                Else
                    Series_Type = SeriesChartType.Column
                    Series1("") = ""
                    Series2("") = ""
                    Series3("") = ""
                    With Series1
                        .BorderWidth = 1
                        .Color = Color.YellowGreen
                    End With
                    With Series2
                        .BorderWidth = 1
                        .Color = Color.Blue
                    End With
                    With Series3
                        .BorderWidth = 1
                        .Color = Color.Purple
                    End With
                End If

                ' Cursor selection, zooming and an inside scroll bar on the X axis are enabled
                ' only for axis-based charts. Pie charts have no usable X axis.
                If Not RadioButton_Pie.Checked Then
                    .ChartAreas("ChartArea1").CursorX.IsUserEnabled = True
                    .ChartAreas("ChartArea1").CursorX.IsUserSelectionEnabled = True
                    .ChartAreas("ChartArea1").AxisX.ScaleView.Zoomable = True
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.IsPositionedInside = True
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.BackColor = Color.White
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.LineColor = Color.DarkGreen
                End If

                ' All three series share the chart type chosen above and show their values as red
                ' labels in the bold label font.
                With Series1
                    .ChartType = Series_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Font_Label
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Series2
                    .ChartType = Series_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Font_Label
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Series3
                    .ChartType = Series_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Font_Label
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With

                Legend1 = New Legend("Legend1")
                Legend2 = New Legend("Legend2")
                Legend3 = New Legend("Legend3")
                Font_Legend = New Font("", 9, FontStyle.Regular)

                ' Pie mode uses one legend per series, each docked inside its own area. The X
                ' positions 25, 58.5 and 89 place each 8-wide legend near the right edge of its
                ' pie's 32-wide area; for example, area 1 spans 1.5 to 33.5 and legend 1 spans 25
                ' to 33.
                If RadioButton_Pie.Checked Then
                    .Legends.Clear()
                    .Legends.Add(Legend1)
                    .Legends.Add(Legend2)
                    .Legends.Add(Legend3)
                    Series1.Legend = "Legend1"
                    Series2.Legend = "Legend2"
                    Series3.Legend = "Legend3"

                    Legend1.IsDockedInsideChartArea = True
                    Legend1.DockedToChartArea = "ChartArea1"
                    Legend1.BackColor = Color.Transparent
                    Legend1.Position.X = 25
                    Legend1.Position.Y = 10
                    Legend1.Position.Width = 8
                    Legend1.Position.Height = 80
                    Legend1.Font = Font_Legend

                    Legend2.IsDockedInsideChartArea = True
                    Legend2.DockedToChartArea = "ChartArea2"
                    Legend2.Alignment = StringAlignment.Near
                    Legend2.BackColor = Color.Transparent
                    Legend2.Position.X = 58.5
                    Legend2.Position.Y = 10
                    Legend2.Position.Width = 8
                    Legend2.Position.Height = 80
                    Legend2.Font = Font_Legend

                    Legend3.IsDockedInsideChartArea = True
                    Legend3.DockedToChartArea = "ChartArea3"
                    Legend3.Alignment = StringAlignment.Near
                    Legend3.BackColor = Color.Transparent
                    Legend3.Position.X = 89
                    Legend3.Position.Y = 10
                    Legend3.Position.Width = 8
                    Legend3.Position.Height = 80
                    Legend3.Font = Font_Legend
                Else
                    ' Column and spline modes share one column-style legend, docked on the right
                    ' inside ChartArea1, listing all three series.
                    .Legends.Clear()
                    .Legends.Add(Legend1)
                    Series1.Legend = "Legend1"
                    Series2.Legend = "Legend1"
                    Series3.Legend = "Legend1"

                    Legend1.IsDockedInsideChartArea = True
                    Legend1.DockedToChartArea = "ChartArea1"
                    Legend1.LegendStyle = LegendStyle.Column
                    Legend1.Docking = Docking.Right
                    Legend1.Alignment = StringAlignment.Near
                    Legend1.InsideChartArea = "ChartArea1"
                    Legend1.BackColor = Color.Transparent
                End If

                ' Starts at 1 to skip the header entry at index 0. Each grid row becomes one X
                ' category, with the item name as the X value and budget, actual and difference as
                ' the Y values of the three series.
                For i = 1 To Num
                    Series1.Points.AddXY(Arr_X(i), Arr_Y1(i))
                    Series2.Points.AddXY(Arr_X(i), Arr_Y2(i))
                    Series3.Points.AddXY(Arr_X(i), Arr_Y3(i))
                Next

                ' Series are added to the chart only after their points, area and legend bindings
                ' are set.
                .Series.Add(Series1)
                .Series.Add(Series2)
                .Series.Add(Series3)

                Series1.LabelFormat = ""
                Series2.LabelFormat = ""
                Series3.LabelFormat = ""

                Tip_Text = ""
                Label_Tip = ""

                With Series1
                    .ToolTip = Tip_Text
                    If RadioButton_Pie.Checked Then
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip
                End With
                With Series2
                    .ToolTip = Tip_Text
                    If RadioButton_Pie.Checked Then
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip
                End With
                With Series3
                    .ToolTip = Tip_Text
                    If RadioButton_Pie.Checked Then
                        .LegendToolTip = Tip_Text
                    End If
                    .LabelToolTip = Label_Tip
                End With
            End With

        Catch ex As Exception
            ' Any failure in the query, filtering or charting ends up here and only shows the
            ' message. The grid and chart may already be partly rebuilt at that point, and the
            ' recordset may still be open.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub
End Class
