' Builds a grouped summary of fixed-asset records, shows it in the dgAnalysis grid and draws the
' same figures in the chtAnalysis chart. Set_A_Chart runs the analysis query with the current
' conditions and expands each record into a 19-column row, adding derived columns. It then sums
' value columns per group, where the group column is picked by the rbGroup radio buttons. The grid
' is filled first, and the chart is built from the grid's data only when the grid has rows. Each
' query is closed and DbCon disconnected before the next step, and the Catch repeats that release
' on failure.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything runs inside one Try. A failure in the queries, the row arithmetic or the chart
    ''' setup goes to the Catch, which releases any open query result and shows the message, leaving
    ''' the grid and chart in whatever state they had reached.
    ''' </summary>
    Private Sub Set_A_Chart(Optional ByVal sList As String = "")
        ' xVal holds the group labels for the X axis, and yVal1 to yVal4 hold one value per group
        ' for each of the four series, one slot per grid row.
        Dim xVal(), yVal1(), yVal2(), yVal3(), yVal4() As Object
        Dim iPoint_Max As Object
        Dim sGroup_Arr(), Series_Name() As Object
        Dim yArr(,) As Object
        ' Declared as Object, so the arithmetic and comparisons done with these values are
        ' late-bound at run time.
        Dim sBase_Date, i, j, k, iRow_Max, iCol_Max, iRec_Max, Group_Kind As Object
        Dim Data_Cnt As Integer
        Dim xArray(,) As Object
        Dim sSql, sSql_Head, sSql_Tail As Object
        Dim Key_Col As Integer
        Dim box_Val(,), sData_Arr(,) As Object
        Dim Col_Title() As Object
        Dim dData As Object
        Dim Cnt As Integer
        Dim Chart_Type As Object
        Dim Lg1, Lg2, Lg3, Lg4 As Legend
        Dim b3D As Boolean
        Dim Area1, Area2, Area3, Area4 As ChartArea
        Dim Label_Font, Title_Font, Legend_Font As Font
        Dim Series1, Series2, Series3, Series4 As Series
        Dim Title1, Title2, Title3, Title4 As Title
        Dim sTip, sLabel_Tip As String
        Dim Back_Color As Color
        Dim Grad_Style As GradientStyle
        Dim Dg_Obj As Object

        Data_Cnt = 0
        ' Five headers: index 0 names the group column and indexes 1 to 4 name the value columns,
        ' which later also name the four series.
        ReDim Col_Title(4)
        DataViewTable()
        ReDim yArr(0, 4)
        sBase_Date = txtBase_Date.Text
        ' rbGroup5 is tested first, and Group_Kind falls back to 1 when none of the other four
        ' buttons is checked.
        If rbGroup5.Checked Then
            Group_Kind = 5
        ElseIf rbGroup2.Checked Then
            Group_Kind = 2
        ElseIf rbGroup3.Checked Then
            Group_Kind = 3
        ElseIf rbGroup4.Checked Then
            Group_Kind = 4
        Else
            Group_Kind = 1
        End If
        Try
            Dg_Obj = dgAnalysis
            ' The condition text is appended directly after the base SQL, so that SQL must end
            ' where a condition can follow.
            sSql = Get_Sql("FixedAssetsAnalysis") & Get_Condition()
            Rs = DbCon.QueryExt(CStr(sSql))
            ' With no records the bound is -1, xArray gets zero rows, the fill loop is skipped,
            ' and every group sum below stays unset.
            iRec_Max = Rs.RecordCount - 1
            ' Columns 0 to 18: fourteen come straight from the query fields and five (10, 13, 14,
            ' 15, 18) are computed while the row is filled.
            ReDim xArray(iRec_Max, 18)
            With FA_Info
                For i = 0 To iRec_Max
                    ' j is the target column plus one, and k is the next query field plus one; k
                    ' advances only when a field is actually read.
                    j = 1
                    k = 1
                    ' The order of j matters because each computed column reads columns already
                    ' filled earlier in the same row.
                    While j <= 19
                        Select Case j
                            Case 11
                                ' Column 10 is column 1 shifted by the whole number of years held
                                ' in column 9; for example, 5 in column 9 gives a date five years
                                ' after the one in column 1.
                                xArray(i, j - 1) = DateAdd(DateInterval.Year, xArray(i, 9), xArray(i, 1))
                            Case 14
                                ' Column 13 is the product of columns 11 and 12, which were read
                                ' at j = 12 and 13; for example, 10000 and 0.05 give 500.
                                xArray(i, j - 1) = xArray(i, 11) * xArray(i, 12)
                            Case 15
                                ' Uses column 13 computed just before at j = 14, takes field 9
                                ' directly from the current record and passes the base-date text
                                ' from txtBase_Date.
                                xArray(i, j - 1) = .A_D_Sel(xArray(i, 11), xArray(i, 13), xArray(i, 9), xArray(i, 1), Rs.Fields(9).Value, sBase_Date)
                            Case 16
                                ' Column 15 is column 11 minus column 14; for example, 10000 minus
                                ' 3000 gives 7000.
                                xArray(i, j - 1) = xArray(i, 11) - xArray(i, 14)
                            Case 19
                                ' Column 16 was read from field 12 at j = 17, so it is already set
                                ' when this runs at j = 19. Column 18 is the grouping key when
                                ' Group_Kind is 5.
                                xArray(i, j - 1) = .Get_Fixed_Situation(xArray(i, 9), xArray(i, 1), xArray(i, 16))
                            Case Else
                                ' Field mapping: j 1 to 10 read fields 0 to 9 into columns 0 to 9,
                                ' j 12 and 13 read fields 10 and 11, and j 17 and 18 read fields
                                ' 12 and 13. Adding a computed column shifts every later field.
                                xArray(i, j - 1) = Rs.Fields(k - 1).Value
                                k = k + 1
                        End Select
                        ' Blank values are stored as "" so that later key comparisons see a string
                        ' rather than an empty value.
                        If IsEmptyValue(xArray(i, j - 1)) Then
                            xArray(i, j - 1) = ""
                        End If
                        j = j + 1
                    End While
                    ' One MoveNext per row keeps row i paired with the i-th record.
                    Rs.MoveNext()
                Next
            End With
            ' The first result is released before the group query reuses the same variable and
            ' connection.
            Rs.Close()
            Rs = Nothing
            DbCon.DbDisconnect()
            ' Key_Col is the xArray column compared with each group key. For example, kind 4
            ' groups on column 17 (field 13), and kind 5 groups on the computed column 18.
            Select Case Group_Kind
                Case 1
                    Key_Col = 3
                Case 2
                    Key_Col = 4
                Case 3
                    Key_Col = 8
                Case 4
                    Key_Col = 17
                Case 5
                    Key_Col = 18
            End Select
            ' Kinds 1 to 4 read their group list from the database, while kind 5 uses the fixed
            ' list of labels in the Else branch.
            If Group_Kind <> 5 Then
                sSql = Get_Group_Sql()
                ' The head is everything before " Group By". For example, "Select a, b From T
                ' Group By a" gives head "Select a, b From T", and the tail below is " Group By
                ' a". The group SQL must contain " Group By" or Strings.Left receives a negative
                ' length and throws into the Catch.
                sSql_Head = Strings.Left(CStr(sSql), InStr(CStr(sSql), " Group By") - 1)
                sSql_Tail = "" & Strings.Right(CStr(sSql), Len(sSql) - Len(sSql_Head))
                ' Re-joining head, condition and tail puts the same filter the detail query used
                ' in front of the grouping clause.
                sSql = sSql_Head & Get_Condition() & sSql_Tail
                Rs = DbCon.QueryExt(CStr(sSql))
                iRec_Max = Rs.RecordCount - 1
                ' Per group: column 0 is the key, column 1 is the second query field, and columns
                ' 2 to 4 accumulate the sums of xArray columns 13, 14 and 15.
                ReDim box_Val(iRec_Max, 4)
                For i = 0 To iRec_Max
                    box_Val(i, 0) = Rs.Fields(0).Value
                    box_Val(i, 1) = Rs.Fields(1).Value
                    If IsEmptyValue(box_Val(i, 0)) Then
                        box_Val(i, 0) = ""
                    End If
                    If IsEmptyValue(box_Val(i, 1)) Then
                        box_Val(i, 1) = ""
                    End If
                    Rs.MoveNext()
                Next
                Rs.Close()
                Rs = Nothing
                DbCon.DbDisconnect()
                iRec_Max = UBound(xArray, 1)
                ' Every group is compared with every detail row, so the cost is groups times rows.
                ' A row whose key matches no group adds to no total, and duplicate keys in the
                ' group list each receive the same sums.
                For j = 0 To UBound(box_Val, 1)
                    For i = 0 To iRec_Max
                        ' Both sides had blanks turned into "", so detail rows with a blank key
                        ' are summed into a group whose key is also blank.
                        If xArray(i, Key_Col) = box_Val(j, 0) Then
                            box_Val(j, 2) += xArray(i, 13)
                            box_Val(j, 3) += xArray(i, 14)
                            box_Val(j, 4) += xArray(i, 15)
                        End If
                    Next
                Next
            Else
                ' Split on a leading separator yields three entries with an empty first one, so
                ' rows whose status column is blank form their own first group.
                sGroup_Arr = Split("|已超过报废年限！|已进入报废期限！", "|")
                iRec_Max = UBound(sGroup_Arr)
                ReDim box_Val(iRec_Max, 4)
                For i = 0 To iRec_Max
                    box_Val(i, 0) = sGroup_Arr(i)
                    If IsEmptyValue(box_Val(i, 0)) Then
                        box_Val(i, 0) = ""
                    End If
                Next
                iRec_Max = UBound(xArray, 1)
                For j = 0 To UBound(box_Val, 1)
                    For i = 0 To iRec_Max
                        If xArray(i, Key_Col) = box_Val(j, 0) Then
                            ' For kind 5, column 1 is not read from a query. It is the sum of
                            ' xArray column 11, so it stays unset for a label that no row matches.
                            box_Val(j, 1) += xArray(i, 11)
                            box_Val(j, 2) += xArray(i, 13)
                            box_Val(j, 3) += xArray(i, 14)
                            box_Val(j, 4) += xArray(i, 15)
                        End If
                    Next
                Next
            End If
            With Dg_Obj
                iRow_Max = UBound(box_Val, 1)
                iCol_Max = UBound(box_Val, 2)
                For i = 0 To iRow_Max
                    ' Only groups with a non-empty column 1 are kept. For kind 5, this drops
                    ' labels that matched no row.
                    If Not IsEmptyValue(box_Val(i, 1)) Then
                        Data_Cnt += 1
                    End If
                Next
                ' The count becomes an upper bound. With no kept groups it becomes -1 and is
                ' raised to 0, which leaves one all-empty row that the grid step later removes.
                Data_Cnt -= 1
                If Data_Cnt * 1 <= 0 Then
                    Data_Cnt = 0
                End If
                ReDim sData_Arr(Data_Cnt, iCol_Max)
                For i = 0 To iRow_Max
                    If Not IsEmptyValue(box_Val(i, 1)) Then
                        For j = 0 To iCol_Max
                            ' Rows are written from the last index downward, so their order is
                            ' reversed. For example, kept groups A then C with Data_Cnt 1 put A at
                            ' index 1 and C at index 0.
                            sData_Arr(Data_Cnt, j) = box_Val(i, j)
                        Next
                        ' After the last kept row Data_Cnt ends at -1, so it no longer counts
                        ' anything.
                        Data_Cnt -= 1
                    End If
                Next
                iRow_Max = UBound(sData_Arr, 1)
                ReDim yArr(iRow_Max, iCol_Max)
                ' Copies sData_Arr cell for cell into yArr, which both the grid and the chart read
                ' from here on.
                For i = 1 To iRow_Max + 1
                    For j = 1 To iCol_Max + 1
                        yArr(i - 1, j - 1) = sData_Arr(i - 1, j - 1)
                    Next
                Next
            End With
            ' Only the group column's header depends on the grouping; the four value headers are
            ' the same for every kind.
            Select Case Group_Kind
                Case 1
                    Col_Title(0) = "资产类别"
                Case 2
                    Col_Title(0) = "使用人"
                Case 3
                    Col_Title(0) = "增加方式"
                Case 4
                    Col_Title(0) = "减少方式"
                Case 5
                    Col_Title(0) = "资产状态"
            End Select
            Col_Title(1) = "原值"
            Col_Title(2) = "残值"
            Col_Title(3) = "累计折旧"
            Col_Title(4) = "净值"
            With dgAnalysis
                ' The grid takes its shape from yArr, so it always has five columns, matching
                ' Col_Title.
                .RowCount = UBound(yArr, 1) + 1
                .ColumnCount = UBound(yArr, 2) + 1
                ' This test must run before the blanks below are replaced, because after that
                ' yArr(0, 1) would hold 0. A single row with an empty label and an empty first
                ' value is the placeholder from the clamp above, and it empties the grid.
                If .RowCount < 2 And IsEmptyValue(yArr(0, 0)) And IsEmptyValue(yArr(0, 1)) Then
                    .RowCount = 0
                End If
                For i = 0 To UBound(yArr, 1)
                    For j = 0 To UBound(yArr, 2)
                        ' Blank label cells become "" and blank value cells become 0, so the chart
                        ' later receives a number for every point.
                        If IsEmptyValue(yArr(i, j)) Then
                            If j = 0 Then
                                yArr(i, j) = ""
                            Else
                                yArr(i, j) = 0
                            End If
                        End If
                    Next
                Next
                For j = 0 To .ColumnCount - 1
                    .Columns(j).HeaderCell.Value = Col_Title(j)
                Next
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        dData = yArr(i, j)
                        If IsEmptyValue(dData) Then
                            dData = ""
                        End If
                        ' Numeric values in columns 1 to 4 are stored as Double rather than as
                        ' text, while the label column keeps its original value.
                        If IsNumeric(dData) And j >= 1 Then
                            dData = CDbl(dData)
                        End If
                        .Rows(i).Cells(j).Value = dData
                    Next
                Next
            End With
            lblCondition.Text = Get_Condition_Text()
            With Dg_Setting
                ' Formatting is applied after the cells are filled. The label column gets width
                ' 110 and each value column gets width 100 with right-aligned numbers.
                .DataGridViewFormatSetting(Dg_Obj, "FixedAssetsAnalysis", False, -1, "")
                .Set_Display_Column_Width(Dg_Obj, 0, 110)
                For i = 1 To dgAnalysis.ColumnCount - 1
                    .DataGridViewColFormat(Dg_Obj, "", i, -1)
                    .Set_Display_Column_Width(Dg_Obj, i, 100)
                Next
                .Set_Number_Right_Display(Dg_Obj, 1, dgAnalysis.ColumnCount - 1)
            End With
            ' With no rows there is nothing to plot, so the existing chart areas and titles are
            ' removed and the method returns before any chart code runs.
            If Dg_Obj.RowCount = 0 Then
                Cnt = chtAnalysis.ChartAreas.Count
                ' The count is taken before the loop because each RemoveAt(0) shrinks the
                ' collection, so always removing index 0 clears it.
                For i = 0 To Cnt - 1
                    chtAnalysis.ChartAreas.RemoveAt(0)
                Next
                Cnt = chtAnalysis.Titles.Count
                For i = 0 To Cnt - 1
                    chtAnalysis.Titles.RemoveAt(0)
                Next
                Exit Sub
            End If
            With chtAnalysis
                ' One chart point per grid row, using the same order as the grid (the reversed
                ' order set above).
                iPoint_Max = UBound(yArr, 1)
                ReDim xVal(iPoint_Max)
                ReDim yVal1(iPoint_Max)
                ReDim yVal2(iPoint_Max)
                ReDim yVal3(iPoint_Max)
                ReDim yVal4(iPoint_Max)
                ' Column 0 supplies the X labels, and columns 1 to 4 feed one series each.
                For i = 0 To iPoint_Max
                    xVal(i) = yArr(i, 0)
                    yVal1(i) = yArr(i, 1)
                    yVal2(i) = yArr(i, 2)
                    yVal3(i) = yArr(i, 3)
                    yVal4(i) = yArr(i, 4)
                Next
                ' Series names come from the four value headers, which are distinct, as the
                ' chart's Series collection requires unique names.
                ReDim Series_Name(3)
                Series_Name(0) = Col_Title(1)
                Series_Name(1) = Col_Title(2)
                Series_Name(2) = Col_Title(3)
                Series_Name(3) = Col_Title(4)
                ' Areas, titles, series and legends are each cleared before being rebuilt, so
                ' repeated calls do not stack up chart elements.
                .ChartAreas.Clear()
                Label_Font = New Font("", 10, FontStyle.Bold)
                Area1 = New ChartArea("")
                ' The 3D choice is applied to every area created below.
                If chk3D.Checked Then
                    b3D = True
                Else
                    b3D = False
                End If
                .ChartAreas.Add(Area1)
                .BackColor = Color.FromName("")
                .BackSecondaryColor = Color.White
                .BackImageTransparentColor = Color.White
                .BorderlineColor = Color.ForestGreen
                .BorderlineDashStyle = ChartDashStyle.Solid
                .BorderlineWidth = 2
                Back_Color = Color.FromName("")
                Grad_Style = GradientStyle.HorizontalCenter
                ' A pie chart gets a transparent area background with no gradient; the other chart
                ' types use a centered horizontal gradient.
                If rbPie.Checked Then
                    Back_Color = Color.Transparent
                    Grad_Style = GradientStyle.None
                End If
                .ChartAreas("").BackColor = Back_Color
                .ChartAreas("").BackGradientStyle = Grad_Style
                .ChartAreas("").AxisX.IsMarginVisible = True
                .ChartAreas("").Area3DStyle.Enable3D = b3D
                .ChartAreas("").AxisX.IsLabelAutoFit = False
                .Titles.Clear()
                Title_Font = New Font("", 16, FontStyle.Bold)
                Title1 = New Title("", Docking.Top, Title_Font, Color.Red)
                .Titles.Add(Title1)
                ' For a pie, each of the four series gets its own area and docked title, laid out
                ' side by side.
                If rbPie.Checked Then
                    Title1.Text = ""
                    Title1.IsDockedInsideChartArea = True
                    Title1.DockedToChartArea = ""
                    Area2 = New ChartArea("")
                    .ChartAreas.Add(Area2)
                    .ChartAreas("").BackColor = Back_Color
                    .ChartAreas("").BackGradientStyle = Grad_Style
                    .ChartAreas("").AxisX.IsMarginVisible = True
                    .ChartAreas("").Area3DStyle.Enable3D = b3D
                    .ChartAreas("").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title2 = New Title("", Docking.Top, Title_Font, Color.Red)
                    .Titles.Add(Title2)
                    Title2.IsDockedInsideChartArea = True
                    Title2.DockedToChartArea = ""
                    .ChartAreas("").AlignmentOrientation = AreaAlignmentOrientations.Horizontal
                    Area3 = New ChartArea("")
                    .ChartAreas.Add(Area3)
                    .ChartAreas("").BackColor = Back_Color
                    .ChartAreas("").BackGradientStyle = Grad_Style
                    .ChartAreas("").AxisX.IsMarginVisible = True
                    .ChartAreas("").Area3DStyle.Enable3D = b3D
                    .ChartAreas("").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title3 = New Title("", Docking.Top, Title_Font, Color.Red)
                    .Titles.Add(Title3)
                    Title3.IsDockedInsideChartArea = True
                    Title3.DockedToChartArea = ""
                    .ChartAreas("").AlignmentOrientation = AreaAlignmentOrientations.Horizontal
                    Area4 = New ChartArea("")
                    .ChartAreas.Add(Area4)
                    .ChartAreas("").BackColor = Back_Color
                    .ChartAreas("").BackGradientStyle = Grad_Style
                    .ChartAreas("").AxisX.IsMarginVisible = True
                    .ChartAreas("").Area3DStyle.Enable3D = b3D
                    .ChartAreas("").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    Title4 = New Title("", Docking.Top, Title_Font, Color.Red)
                    .Titles.Add(Title4)
                    Title4.IsDockedInsideChartArea = True
                    Title4.DockedToChartArea = ""
                    .ChartAreas("").AlignmentOrientation = AreaAlignmentOrientations.Horizontal
                    ' Positions are percentages of the chart. The four areas start at X 2, 26, 50
                    ' and 74, each 24 wide, so together they span from 2 to 98.
                    .ChartAreas("").Position.X = 2
                    .ChartAreas("").Position.Y = 5
                    .ChartAreas("").Position.Width = 24
                    .ChartAreas("").Position.Height = 90
                    ' The inner plot offsets are percentages of its own area, so Y 20 with height
                    ' 80 leaves the top fifth of each area clear for its title.
                    .ChartAreas("").InnerPlotPosition.X = 1.5
                    .ChartAreas("").InnerPlotPosition.Y = 20
                    .ChartAreas("").InnerPlotPosition.Width = 80
                    .ChartAreas("").InnerPlotPosition.Height = 80
                    ' Each title is placed directly above its area, using the same X and width
                    ' with a height of 10.
                    Title1.Position.Auto = False
                    Title1.Position.X = 2
                    Title1.Position.Y = 5
                    Title1.Position.Width = 24
                    Title1.Position.Height = 10
                    .ChartAreas("").Position.X = 26
                    .ChartAreas("").Position.Y = 5
                    .ChartAreas("").Position.Width = 24
                    .ChartAreas("").Position.Height = 90
                    .ChartAreas("").InnerPlotPosition.X = 1.5
                    .ChartAreas("").InnerPlotPosition.Y = 20
                    .ChartAreas("").InnerPlotPosition.Width = 80
                    .ChartAreas("").InnerPlotPosition.Height = 80
                    Title2.Position.X = 26
                    Title2.Position.Y = 5
                    Title2.Position.Width = 24
                    Title2.Position.Height = 10
                    .ChartAreas("").Position.X = 50
                    .ChartAreas("").Position.Y = 5
                    .ChartAreas("").Position.Width = 24
                    .ChartAreas("").Position.Height = 90
                    .ChartAreas("").InnerPlotPosition.X = 1.5
                    .ChartAreas("").InnerPlotPosition.Y = 20
                    .ChartAreas("").InnerPlotPosition.Width = 80
                    .ChartAreas("").InnerPlotPosition.Height = 80
                    Title3.Position.X = 50
                    Title3.Position.Y = 5
                    Title3.Position.Width = 24
                    Title3.Position.Height = 10
                    .ChartAreas("").Position.X = 74
                    .ChartAreas("").Position.Y = 5
                    .ChartAreas("").Position.Width = 24
                    .ChartAreas("").Position.Height = 90
                    .ChartAreas("").InnerPlotPosition.X = 1.5
                    .ChartAreas("").InnerPlotPosition.Y = 20
                    .ChartAreas("").InnerPlotPosition.Width = 80
                    .ChartAreas("").InnerPlotPosition.Height = 80
                    Title4.Position.X = 74
                    Title4.Position.Y = 5
                    Title4.Position.Width = 24
                    Title4.Position.Height = 10
                End If
                .Series.Clear()
                Series1 = New Series(CStr(Series_Name(0)))
                Series2 = New Series(CStr(Series_Name(1)))
                Series3 = New Series(CStr(Series_Name(2)))
                Series4 = New Series(CStr(Series_Name(3)))
                ' Line mode draws splines with thick colored strokes, the pie branch draws pies,
                ' and any other choice draws columns.
                If rbLine.Checked Then
                    Chart_Type = SeriesChartType.Spline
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
                    With Series4
                        .BorderWidth = 4
                        .Color = Color.Orange
                    End With
                ElseIf rbPie.Checked Then
                    Chart_Type = SeriesChartType.Pie
                    With Series1
                        .BorderWidth = 1
                        .Color = Color.SkyBlue
                        .ChartArea = ""
                    End With
                    With Series2
                        .BorderWidth = 1
                        .Color = Color.Green
                        .ChartArea = ""
                    End With
                    With Series3
                        .BorderWidth = 1
                        .Color = Color.Pink
                        .ChartArea = ""
                    End With
                    With Series4
                        .BorderWidth = 1
                        .Color = Color.Pink
                        .ChartArea = ""
                    End With
                    Series1("") = ""
                    Series1("") = ""
                    Series2("") = ""
                    Series2("") = ""
                    Series3("") = ""
                    Series3("") = ""
                    Series4("") = ""
                    Series4("") = ""
                Else
                    Chart_Type = SeriesChartType.Column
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
                    With Series4
                        .BorderWidth = 1
                        .Color = Color.Orange
                    End With
                End If
                ' Outside pie mode, the X axis can be selected and zoomed with the cursor, and a
                ' scrollbar appears inside the plot to pan a zoomed view.
                If Not rbPie.Checked Then
                    .ChartAreas("").CursorX.IsUserEnabled = True
                    .ChartAreas("").CursorX.IsUserSelectionEnabled = True
                    .ChartAreas("").AxisX.ScaleView.Zoomable = True
                    .ChartAreas("").AxisX.ScrollBar.IsPositionedInside = True
                    .ChartAreas("").AxisX.ScrollBar.BackColor = Color.White
                    .ChartAreas("").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                    .ChartAreas("").AxisX.ScrollBar.LineColor = Color.DarkGreen
                End If
                ' All four series share the same type, label font and red value labels, and all
                ' appear in the legend.
                With Series1
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Series2
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Series3
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With Series4
                    .ChartType = Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = Label_Font
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                Lg1 = New Legend("")
                Lg2 = New Legend("")
                Lg3 = New Legend("")
                Lg4 = New Legend("")
                Legend_Font = New Font("", 9, FontStyle.Regular)
                ' In pie mode there is one legend per area. Each starts 18 points to the right of
                ' its area's X (2, 26, 50 and 74 become 20, 44, 68 and 92), and Lg4 is 5 wide so
                ' it ends at 97.
                If rbPie.Checked Then
                    .Legends.Clear()
                    .Legends.Add(Lg1)
                    .Legends.Add(Lg2)
                    .Legends.Add(Lg3)
                    .Legends.Add(Lg4)
                    Series1.Legend = ""
                    Series2.Legend = ""
                    Series3.Legend = ""
                    Series4.Legend = ""
                    Lg1.IsDockedInsideChartArea = True
                    Lg1.DockedToChartArea = ""
                    Lg1.BackColor = Color.Transparent
                    Lg1.Position.X = 20
                    Lg1.Position.Y = 10
                    Lg1.Position.Width = 6
                    Lg1.Position.Height = 80
                    Lg1.Font = Legend_Font
                    Lg2.IsDockedInsideChartArea = True
                    Lg2.DockedToChartArea = ""
                    Lg2.Alignment = StringAlignment.Near
                    Lg2.BackColor = Color.Transparent
                    Lg2.Position.X = 44
                    Lg2.Position.Y = 10
                    Lg2.Position.Width = 6
                    Lg2.Position.Height = 80
                    Lg2.Font = Legend_Font
                    Lg3.IsDockedInsideChartArea = True
                    Lg3.DockedToChartArea = ""
                    Lg3.Alignment = StringAlignment.Near
                    Lg3.BackColor = Color.Transparent
                    Lg3.Position.X = 68
                    Lg3.Position.Y = 10
                    Lg3.Position.Width = 6
                    Lg3.Position.Height = 80
                    Lg3.Font = Legend_Font
                    Lg4.IsDockedInsideChartArea = True
                    Lg4.DockedToChartArea = ""
                    Lg4.Alignment = StringAlignment.Near
                    Lg4.BackColor = Color.Transparent
                    Lg4.Position.X = 92
                    Lg4.Position.Y = 10
                    Lg4.Position.Width = 5
                    Lg4.Position.Height = 80
                    Lg4.Font = Legend_Font
                Else
                    ' Other chart types use a single legend, listed as a column and docked to the
                    ' right.
                    .Legends.Clear()
                    .Legends.Add(Lg1)
                    Series1.Legend = ""
                    Series2.Legend = ""
                    Series3.Legend = ""
                    Series4.Legend = ""
                    Lg1.IsDockedInsideChartArea = True
                    Lg1.DockedToChartArea = ""
                    Lg1.LegendStyle = LegendStyle.Column
                    Lg1.Docking = Docking.Right
                    Lg1.Alignment = StringAlignment.Near
                    Lg1.InsideChartArea = ""
                    Lg1.BackColor = Color.Transparent
                End If
                ' Every series gets the same X label at each index, so the four values of a group
                ' line up at one category.
                For i = 0 To iPoint_Max
                    Series1.Points.AddXY(xVal(i), yVal1(i))
                    Series2.Points.AddXY(xVal(i), yVal2(i))
                    Series3.Points.AddXY(xVal(i), yVal3(i))
                    Series4.Points.AddXY(xVal(i), yVal4(i))
                Next
                ' The series are added to the chart only after all their points have been added.
                .Series.Add(Series1)
                .Series.Add(Series2)
                .Series.Add(Series3)
                .Series.Add(Series4)
                Series1.LabelFormat = ""
                Series2.LabelFormat = ""
                Series3.LabelFormat = ""
                Series4.LabelFormat = ""
                sTip = ""
                sLabel_Tip = ""
                With Series1
                    .ToolTip = sTip
                    ' Legend tooltips are set only in pie mode, where each series has its own
                    ' legend; the series and label tooltips are set in every mode.
                    If rbPie.Checked Then
                        .LegendToolTip = sTip
                    End If
                    .LabelToolTip = sLabel_Tip
                End With
                With Series2
                    .ToolTip = sTip
                    If rbPie.Checked Then
                        .LegendToolTip = sTip
                    End If
                    .LabelToolTip = sLabel_Tip
                End With
                With Series3
                    .ToolTip = sTip
                    If rbPie.Checked Then
                        .LegendToolTip = sTip
                    End If
                    .LabelToolTip = sLabel_Tip
                End With
                With Series4
                    .ToolTip = sTip
                    If rbPie.Checked Then
                        .LegendToolTip = sTip
                    End If
                    .LabelToolTip = sLabel_Tip
                End With
            End With
        Catch ex As Exception
            ' Releases the query result only if one exists. It is closed only when still open, and
            ' the connection is dropped before the error message is shown.
            If Rs IsNot Nothing Then
                If Rs.State = ADODB.ObjectStateEnum.adStateOpen Then Rs.Close()
                Rs = Nothing
                DbCon.DbDisconnect()
            End If
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

End Class
