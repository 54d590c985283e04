' Handles the payout analysis form's buttons and chart events. The search handler builds
' first-of-month dates from the year and month pickers and refuses the search when the end month
' comes before the start month. Otherwise it calls SearchData with the search type from
' GetSearchType. The detail handler turns the same pickers into a full-month date range and opens
' Frm_Payout_Mgr on it. Other handlers clear the screen, export the grid through a progress popup,
' close the form, open a subject search when the subject box gains focus, and set chart tooltips
' by the element under the pointer. The search and detail handlers call SetFormActive, then exit
' at once when IsFormBusy reports the form busy.
Partial Public Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the X cursor position of chart area "X1" taken on mouse down; it keeps its prior value
    ''' when that handler exits early.
    ''' </summary>
    Private CursorPosX As Double

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAnalysis.Click
        Dim StartDate As Date
        Dim EndDate As Date
        Dim StartYear As Object, StartMonth As Object, EndYear As Object, EndMonth As Object
        Dim SubjectCode As Object, SubjectName As Object, Retired As Object
        Dim DayDiff As Integer
        Try
            SetFormActive(Me)
            ' Checked right after activation, so a click made while the form is busy does nothing.
            If IsFormBusy(Me) Then Exit Sub

            With Me
                StartYear = Year(.dtpStartYear.Value)
                StartMonth = Month(.dtpStartMonth.Value)
                EndYear = Year(.dtpEndYear.Value)
                EndMonth = Month(.dtpEndMonth.Value)
                SubjectCode = .txtSubjectCode.Text
                SubjectName = .txtSubject.Text
                Retired = .chkRetired.Checked
            End With

            ' Both dates are pinned to day 1, so only year and month count; e.g. start 2023-05 and
            ' end 2023-04 give a difference of -30 days and the search is refused.
            StartDate = DateSerial(StartYear, StartMonth, 1)
            EndDate = DateSerial(EndYear, EndMonth, 1)

            If Not IsNullValue(StartDate) And Not IsNullValue(EndDate) Then
                DayDiff = DateDiff(DateInterval.Day, StartDate, EndDate)
                ' A negative day count means the end month is before the start month, while equal
                ' months give 0 and pass; focus returns to the start month picker.
                If DayDiff * 1 < 0 Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Me.dtpStartMonth.Focus()
                    Exit Sub
                End If
            End If

            ' Exceptions from building the dates or from the search reach the Catch, which shows
            ' the exception message.
            SearchData(CStr(GetSearchType()))
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub cmdInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        InitScreen()
    End Sub

    Private Sub Btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdViewDetail.Click
        Dim StartDate As Object, EndDate As Object
        Dim DetailChecked As Object, SubjectCode As Object, Retired As Object
        Dim SubjectName As Object, SubjectText As Object
        Dim FilterCode As Object, FilterName As Object
        Try
            SetFormActive(Me)
            If IsFormBusy(Me) Then Exit Sub

            With Me
                StartDate = DateSerial(Year(.dtpStartYear.Value), Month(.dtpStartMonth.Value), 1)
                ' Steps to the first day of the month after the end month and then back one day,
                ' giving the end month's last day; e.g. February 2024 gives 2024-02-29.
                EndDate = DateAdd(DateInterval.Month, 1, DateSerial(Year(.dtpEndYear.Value), Month(.dtpEndMonth.Value), 1))
                EndDate = DateAdd(DateInterval.Day, -1, EndDate)
                DetailChecked = .chkDetail.Checked
                SubjectCode = .txtSubjectCode.Text
                Retired = .chkRetired.Checked
                SubjectName = .txtSubject.Text
                SubjectText = .txtSubject.Text
                FilterCode = .txtFilterCode.Text
                FilterName = .txtFilterName.Text
            End With

            ' The manager form is shown before Show_Period is called; only the start date, end
            ' date and subject code are passed to it.
            ShowMdiChild(Frm_Payout_Mgr)

            Frm_Payout_Mgr.Show_Period(StartDate, EndDate, SubjectCode)

            ' Reached only when nothing before it throws.
            ClearBusyState()
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        With Frm_ProcessBar
            ' The output object and grid are set on the popup before it is shown, so they are in
            ' place when it opens.
            .OutObj = GetOutObj()
            .vsgrid = Me.grdList
            ShowPopup(Frm_ProcessBar)
        End With
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs when focus enters the subject text box, not on a click, and hands the code and name
    ''' boxes to ShowSubjectSearch.
    ''' </summary>
    Private Sub cmdSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubject.Enter
        ShowSubjectSearch(Me, Me.txtSubjectCode, Me.txtSubjectName, "")
    End Sub

    Private Sub Chart_Cns1_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing is captured while cursor2 is checked or when the chart has no area named "X1",
        ' which guards the lookup by name below.
        If Me.cursor2.Checked Then Exit Sub

        If Me.Chart_Cns1.ChartAreas.IndexOf("X1") = -1 Then Exit Sub

        Me.Chart_Cns1.Focus()
        CursorPosX = Me.Chart_Cns1.ChartAreas("X1").CursorX.Position
    End Sub

    Private Sub Chart_Cns1_ToolTipFormat(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles DataPivotChart.GetToolTipText
        Dim AxisNm As Object

        ' Chooses tooltip text by the kind of chart element under the pointer; element kinds not
        ' listed leave e.Text unchanged.
        Select Case e.HitTestResult.ChartElementType
            Case DataVisualization.Charting.ChartElementType.Axis
                AxisNm = e.HitTestResult.Axis.Name
                ' Axes are told apart only by the first character of their name.
                AxisNm = Strings.Left(AxisNm, 1)
                Select Case AxisNm
                    Case ""
                        e.Text = ""
                    Case ""
                        e.Text = ""
                    Case ""
                        e.Text = ""
                End Select
            Case DataVisualization.Charting.ChartElementType.ScrollBarLargeDecrement
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.ScrollBarLargeIncrement
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.ScrollBarSmallDecrement
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.ScrollBarSmallIncrement
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.ScrollBarThumbTracker
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.ScrollBarZoomReset
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.Gridlines
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.LegendArea
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.PlottingArea
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.StripLines
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.TickMarks
                e.Text = ""
            Case DataVisualization.Charting.ChartElementType.Title
                e.Text = ""
        End Select
    End Sub

End Class
