' Handles the income analysis form's buttons and its chart. The analysis button turns the year and
' month pickers into first-of-month dates, rejects an end month before the start month, and
' refreshes the data with the query condition. The detail button opens the income management form
' for the whole selected period, and the export button hands data and the grid to the progress
' form. The chart handlers share CursorPositionXPre and act only while chkCursor is unchecked.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

#Region "变量"

    ''' <summary>
    ''' Holds the X cursor position of DefaultChartArea, captured when chkCursor is cleared and
    ''' after each keyboard zoom or zoom reset.
    ''' </summary>
    Dim CursorPositionXPre As Double
#End Region

#Region "事件"

    '日期选择
    Private Sub DateSelect_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAnalysis.Click
        Dim dtEndDate As Date
        Dim vMon2, vYear2 As Object
        Dim dtStartDate As Date
        Dim vMon1, vYear1 As Object
        Dim nDays As Integer

        ' When CntrlIsEmpty reports incomplete input, the handler returns silently without
        ' comparing dates or refreshing.
        CntrlInit(Me)
        If CntrlIsEmpty(Me) Then Exit Sub '如果控件未输入完成，不响应relation函数

        With Me
            '开始年月
            vYear1 = Year(.StartYear.Value)
            vMon1 = Month(.StartMon.Value)

            '结束年月
            vYear2 = Year(.EndYear.Value)
            vMon2 = Month(.EndMon.Value)
        End With

        ' Both dates are pinned to day 1, so the check compares whole months: a start in May and
        ' an end in April of the same year gives -30 days and is rejected, while equal months give
        ' 0 and pass.
        dtStartDate = DateSerial(CInt(vYear1), CInt(vMon1), 1)
        dtEndDate = DateSerial(CInt(vYear2), CInt(vMon2), 1)

        If Not IsNullDate(dtStartDate) And Not IsNullDate(dtEndDate) Then
            nDays = CInt(DateDiff(DateInterval.Day, dtStartDate, dtEndDate))
            ' A negative day count means the end month precedes the start month, so focus returns
            ' to StartMon and no refresh happens.
            If nDays * 1 < 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                StartMon.Focus()
                Exit Sub
            End If
        End If

        '自动匹配数据
        AutoRefreshData(CStr(GetQueryCondition()))

    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DrawChart()
    End Sub

    '右键查询，数据查询
    Private Sub mnuQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdViewDetail.Click
        Dim dtEnd, strMon, ChkAll, ChkSub, strYear, strType, dtStart, strDoc As Object
        Try

            CntrlInit(Me)
            '检查输入完成
            If CntrlIsEmpty(Me) Then Exit Sub

            With Me
                '第一天
                dtStart = DateSerial(Year(.StartYear.Value), Month(.StartMon.Value), 1)

                '日期加1个月再减一天
                dtEnd = DateAdd(DateInterval.Month, 1, DateSerial(Year(.EndYear.Value), Month(.EndMon.Value), 1))
                ' Adding one month to the first of the end month and subtracting a day yields that
                ' month's last day; an end month of February in a leap year gives the 29th.
                dtEnd = DateAdd(DateInterval.Day, -1, dtEnd)

                ChkAll = .chkAllRef.Checked
                strDoc = .cmbDoctor.Text
                ChkSub = .chkSubItem.Checked
                strType = .cmbAllYear.Text
                strYear = .cboYear.Text
                strMon = .cboMonth.Text
            End With

            ' The default instance of Frm_Income_Mgr is opened first and then given the period's
            ' first and last day plus the doctor text.
            OpenForm(Frm_Income_Mgr)

            Frm_Income_Mgr.Show_Period(dtStart, dtEnd, strDoc)

            CntrlDone()

        Catch ex As Exception
            ' Any exception in the period setup or form opening is shown as a message instead of
            ' propagating.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    '曲线
    Private Sub mnuGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExport.Click
        Dim FrmP As Frm_ProcessBar

        ' FrmP refers to the default Frm_ProcessBar instance, so OutObj and vsgrid are set on the
        ' same form that InitMDIChild then shows; clearing FrmP afterwards only drops the local
        ' reference.
        FrmP = Frm_ProcessBar

        FrmP.OutObj = GetData()

        FrmP.vsgrid = vsgrid

        InitMDIChild(Frm_ProcessBar)

        FrmP = Nothing

    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    '查询
    Private Sub cmdQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.Enter
        QueryResult(Me, cmbDoctor, txtOpCmnt, "")
    End Sub

    Private Sub chkCursor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCursor.CheckedChanged

        ' Checking the box leaves the chart alone; clearing it focuses the chart and records the
        ' current cursor position.
        If chkCursor.Checked Then Exit Sub

        ' IndexOf returns -1 when no area is named DefaultChartArea, which stops the indexer below
        ' from failing.
        If Chart.ChartAreas.IndexOf("DefaultChartArea") = -1 Then Exit Sub

        Chart.Focus()
        CursorPositionXPre = Chart.ChartAreas("DefaultChartArea").CursorX.Position

    End Sub

    Private Sub Chart_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles DataPivotChart.GetToolTipText

        Dim strValue As Object

        ' Element types with no assignment leave e.Text unchanged; for an axis the first character
        ' of the axis name chooses the text.
        Select Case e.HitTestResult.ChartElementType '鼠标点击的图表位置类型
            Case ChartElementType.Title
                e.Text = ""
            Case ChartElementType.PlottingArea
                e.Text = ""
            Case ChartElementType.Axis   '坐标轴
                strValue = e.HitTestResult.Axis.Name
                strValue = Strings.Left(strValue, 1)
                Select Case strValue
                    Case ""
                        e.Text = ""
                    Case ""
                        e.Text = ""
                    Case ""
                        e.Text = ""
                End Select
            Case ChartElementType.TickMarks
                e.Text = ""
            Case ChartElementType.Gridlines   '网格线
                e.Text = ""
            Case ChartElementType.StripLines
                e.Text = ""
            Case ChartElementType.AxisLabelImage
            Case ChartElementType.AxisLabels  '坐标名称
            Case ChartElementType.AxisTitle
            Case ChartElementType.ScrollBarThumbTracker
                e.Text = ""
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = ""
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = ""
            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = ""
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = ""
            Case ChartElementType.ScrollBarZoomReset
                e.Text = ""
            Case ChartElementType.DataPoint '数据点
            Case ChartElementType.DataPointLabel
            Case ChartElementType.LegendArea '图示区域
                e.Text = ""
        End Select

    End Sub

    Private Sub Chart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim finishPosition As Double
        Dim startPosition As Double

        If chkCursor.Checked Then Exit Sub

        'move cursor or selection
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then
            ' Shift with an arrow changes the selection, while an arrow alone moves the cursor.
            If e.Shift Then
                'shift is press
                ChangeSelectionByKey(e)
            Else
                MoveCursorByKey(e)
            End If

            'zoom in
        ElseIf e.KeyCode = Keys.Return Then
            ' The selection can run right to left, so the endpoints are ordered: a selection from
            ' 8 to 3 becomes start 3, finish 8, and a zoom of size 5 at 3.
            If Chart.ChartAreas("DefaultChartArea").CursorX.SelectionStart > Chart.ChartAreas("DefaultChartArea").CursorX.SelectionEnd Then
                startPosition = Chart.ChartAreas("DefaultChartArea").CursorX.SelectionEnd
                finishPosition = Chart.ChartAreas("DefaultChartArea").CursorX.SelectionStart
            Else
                finishPosition = Chart.ChartAreas("DefaultChartArea").CursorX.SelectionEnd
                startPosition = Chart.ChartAreas("DefaultChartArea").CursorX.SelectionStart
            End If

            ' An empty selection or a NaN endpoint would give a zero or invalid view, so no zoom
            ' is applied.
            If startPosition = finishPosition Or Double.IsNaN(startPosition) Or Double.IsNaN(finishPosition) Then Exit Sub

            ' Saving state on zoom lets ZoomReset(1) undo exactly this step.
            Chart.ChartAreas("DefaultChartArea").AxisX.ScaleView.Zoom(startPosition, finishPosition - startPosition, DateTimeIntervalType.Number, True)
            CursorPositionXPre = Chart.ChartAreas("DefaultChartArea").CursorX.Position
            ' The selection is cleared so the next Enter needs a fresh selection.
            Chart.ChartAreas("DefaultChartArea").CursorX.SelectionStart = Double.NaN
            Chart.ChartAreas("DefaultChartArea").CursorX.SelectionEnd = Double.NaN

            'reset zoom
        ElseIf e.KeyCode = Keys.Back Then
            ' Backspace restores the previous zoom level and clears the selection.
            Chart.ChartAreas("DefaultChartArea").AxisX.ScaleView.ZoomReset(1)
            CursorPositionXPre = Chart.ChartAreas("DefaultChartArea").CursorX.Position
            Chart.ChartAreas("DefaultChartArea").CursorX.SelectionStart = Double.NaN
            Chart.ChartAreas("DefaultChartArea").CursorX.SelectionEnd = Double.NaN
        End If

    End Sub

#End Region

End Class
