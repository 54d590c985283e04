''' <summary>
''' The controls of this window under the other names its pieces use (Frm_I_P_Balance_Analysis.SummaryLabels.vb
''' to .5.vb), the queries of the balance analysis and the helpers they call.
''' </summary>
Partial Public Class Frm_I_P_Balance_Analysis

    Private ReadOnly Property Rdo_Year As RadioButton
        Get
            Return rbBalanceYearAnalysis
        End Get
    End Property

    Private ReadOnly Property Rdo_Quarter As RadioButton
        Get
            Return rbBalanceQuarterAnalysis
        End Get
    End Property

    Private ReadOnly Property Rdo_Month As RadioButton
        Get
            Return rbBalanceMonthAnalysis
        End Get
    End Property

    Private ReadOnly Property Rdo_Day As RadioButton
        Get
            Return rbBalanceDayAnalysis
        End Get
    End Property

    Private ReadOnly Property Cmb_Quarter As ComboBox
        Get
            Return txtQuarter
        End Get
    End Property

    Private ReadOnly Property Rdo_Pie_Chart As RadioButton
        Get
            Return rbBiscuit
        End Get
    End Property

    Private ReadOnly Property Rdo_Line_Chart As RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    Private ReadOnly Property Chk_3D As RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property Controller_Grid As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property chtBalance As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property pnlChart As Control
        Get
            Return SplitContainer1.Panel1
        End Get
    End Property

    'The mouse marks points while the box is ticked; the arrow keys move the cursor while it is not.
    Private ReadOnly Property chkInteractive As CheckBox
        Get
            Return chkCursorLock
        End Get
    End Property

    ' The totals of a year, quarter, month or day of 入金 (n = 1, incomes) or 出金 (n = 2, payouts):
    ' the period number, then the amount.
    Private Function Year_SQL(ByVal n As Integer) As String
        Return "SELECT 年度, Sum(金额) AS 金额 FROM " & Balance_Table(n) & " GROUP BY 年度"
    End Function

    Private Function Quarter_SQL(ByVal n As Integer) As String
        Return "SELECT 季度, Sum(金额) AS 金额 FROM " & Balance_Table(n) & Balance_Where(txtYear.Text, "") & " GROUP BY 季度"
    End Function

    Private Function Month_SQL(ByVal n As Integer) As String
        Return "SELECT 月, Sum(金额) AS 金额 FROM " & Balance_Table(n) & Balance_Where(txtYear.Text, "") & " GROUP BY 月"
    End Function

    Private Function Day_SQL(ByVal n As Integer) As String
        Return "SELECT 日, Sum(金额) AS 金额 FROM " & Balance_Table(n) & Balance_Where(txtYear.Text, txtMonth.Text) & " GROUP BY 日"
    End Function

    Private Function Balance_Table(ByVal n As Integer) As String
        If n = 1 Then Return "入金"
        Return "出金"
    End Function

    ' The year and month typed in the conditions; a field that is not a number is left out.
    Private Function Balance_Where(ByVal YearText As String, ByVal MonthText As String) As String
        Dim Where_Text As String = ""
        If IsNumeric(YearText) Then Where_Text &= " AND 年度 = " & CInt(YearText)
        If IsNumeric(MonthText) Then Where_Text &= " AND 月 = " & CInt(MonthText)
        If Where_Text = "" Then Return ""
        Return " WHERE" & Mid(Where_Text, 5)
    End Function

    Public Sub DataViewTable()
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub

    ' Empties the grid and the chart.
    Private Sub Btn_Clear_Click(ByVal sender As Object, ByVal e As Object) Handles CmdClear.Click
        DataView.Rows.Clear()
        DataView.Columns.Clear()
        DataPivotChart.Series.Clear()
        DataPivotChart.Titles.Clear()
    End Sub

    Private Sub MoveCursorByKey(ByVal e As KeyEventArgs)
        Dim Cursor_X As System.Windows.Forms.DataVisualization.Charting.Cursor = DataPivotChart.ChartAreas(0).CursorX
        If e.KeyCode = Keys.Right Then Cursor_X.Position += Cursor_X.Interval
        If e.KeyCode = Keys.Left Then Cursor_X.Position -= Cursor_X.Interval
        lastCursorX = Cursor_X.Position
        Cursor_X.SelectionStart = Double.NaN
        Cursor_X.SelectionEnd = Double.NaN
    End Sub

    Private Sub ExtendCursorSelection(ByVal e As KeyEventArgs)
        Dim Cursor_X As System.Windows.Forms.DataVisualization.Charting.Cursor = DataPivotChart.ChartAreas(0).CursorX
        If e.KeyCode = Keys.Right Then Cursor_X.Position += Cursor_X.Interval
        If e.KeyCode = Keys.Left Then Cursor_X.Position -= Cursor_X.Interval
        Cursor_X.SelectionStart = lastCursorX
        Cursor_X.SelectionEnd = Cursor_X.Position
    End Sub

End Class

''' <summary>
''' The grid settings, shared recordset and database link as Frm_I_P_Balance_Analysis names them.
''' </summary>
Public Class Module_Main

    Public Shared ReadOnly Property Grid_Setting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Public Shared ReadOnly Property DB_Operate As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Public Shared Property RS As Object
        Get
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

End Class
