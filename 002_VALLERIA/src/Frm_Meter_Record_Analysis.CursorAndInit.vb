' Handles keyboard movement of the chart's X cursor and sets up the form's filter controls. Left
' and Right either move the cursor and clear the selection, or move it while stretching a
' selection from a stored anchor; both paths clamp the cursor to 0–75 and scroll the X view so the
' cursor stays visible. initForm resets the date ranges to the last twelve months, resets the
' check boxes and text, then runs the query and shows the result. getReturnMsg builds a summary
' line from two return-info lookups for the current query string.
Partial Public Class Frm_Meter_Record_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Anchor where a keyboard selection starts; chartCursorMove sets it to the cursor position,
    ''' and chartCursorSelect captures it only when it is NaN.
    ''' </summary>
    Dim last_cursor_position_x As Double

    Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
        ' Returning False means the arrow keys are not used for dialog navigation, so they go on
        ' to the key handlers that drive the chart cursor.
        If keyData = Keys.Left Or keyData = Keys.Right Then
            Return False
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

    Private Sub chartCursorSelect(e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Right) Then
            If (Double.IsNaN(last_cursor_position_x)) Then
                last_cursor_position_x = (chart1.ChartAreas(rInfo(0)).CursorX.Position)
            End If
            ' Moves one interval right; e.g. anchor 10, interval 1, position 10 gives position 11
            ' and a selection from 10 to 11.
            chart1.ChartAreas(rInfo(1)).CursorX.Position += chart1.ChartAreas(rInfo(2)).CursorX.Interval
        ElseIf e.KeyCode = Keys.Left Then
            If (Double.IsNaN(last_cursor_position_x)) Then
                last_cursor_position_x = (chart1.ChartAreas(rInfo(3)).CursorX.Position)
            End If
            chart1.ChartAreas(rInfo(4)).CursorX.Position -= chart1.ChartAreas(rInfo(5)).CursorX.Interval
        End If
        ' Clamping first ensures SelectionEnd takes the corrected position rather than one outside
        ' the range.
        Call checkCursor()
        chart1.ChartAreas(rInfo(6)).CursorX.SelectionStart = last_cursor_position_x
        chart1.ChartAreas(rInfo(7)).CursorX.SelectionEnd = chart1.ChartAreas(rInfo(8)).CursorX.Position
    End Sub

    Private Sub checkCursor()
        ' Keeps the cursor within 0 to 75 on the X axis.
        If (chart1.ChartAreas(rInfo(9)).CursorX.Position < (0)) Then
            chart1.ChartAreas(rInfo(10)).CursorX.Position = 0
        ElseIf (chart1.ChartAreas(rInfo(11)).CursorX.Position > 75) Then
            chart1.ChartAreas(rInfo(12)).CursorX.Position = 75
        End If

        ' Scrolls the view just enough to show the cursor; e.g. view position 20, size 30, cursor
        ' 55 exceeds 50, so the view moves to 25 and the cursor sits at its right edge.
        If (chart1.ChartAreas(rInfo(13)).CursorX.Position < (chart1.ChartAreas(rInfo(14)).AxisX.ScaleView.Position)) Then

            chart1.ChartAreas(rInfo(15)).AxisX.ScaleView.Position = chart1.ChartAreas(rInfo(16)).CursorX.Position

        ElseIf (chart1.ChartAreas(rInfo(17)).CursorX.Position > (chart1.ChartAreas(rInfo(18)).AxisX.ScaleView.Position + chart1.ChartAreas(rInfo(19)).AxisX.ScaleView.Size)) Then

            chart1.ChartAreas(rInfo(20)).AxisX.ScaleView.Position = chart1.ChartAreas(rInfo(21)).CursorX.Position - chart1.ChartAreas(rInfo(22)).AxisX.ScaleView.Size

        End If

    End Sub

    Private Sub chartCursorMove(e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Right) Then
            chart1.ChartAreas(rInfo(23)).CursorX.Position += chart1.ChartAreas(rInfo(24)).CursorX.Interval
        ElseIf e.KeyCode = Keys.Left Then
            chart1.ChartAreas(rInfo(25)).CursorX.Position -= chart1.ChartAreas(rInfo(26)).CursorX.Interval
        End If
        Call checkCursor()
        ' A plain move resets the anchor to the new position, so a later selection starts here;
        ' the NaN bounds clear any shown selection.
        last_cursor_position_x = chart1.ChartAreas(rInfo(27)).CursorX.Position
        chart1.ChartAreas(rInfo(28)).CursorX.SelectionStart = Double.NaN
        chart1.ChartAreas(rInfo(29)).CursorX.SelectionEnd = Double.NaN
    End Sub

    Private Function getReturnMsg() As Object
        Dim return_info() As Object
        Dim st As Object
        Dim s1 As Object
        Dim s2 As Object
        Dim s3 As Object
        Dim s4 As Object
        Dim s5 As Object
        Dim ss1 As Object
        Dim ss2 As Object
        Dim ss3 As Object
        Dim res As Object
        Dim temp As Object
        s2 = rInfo(30)
        s5 = rInfo(31)
        s1 = rInfo(32)
        s3 = rInfo(33)
        s4 = rInfo(34)
        st = getQueryString()
        With comClass
            temp = .Get_return_info(st, 1)
            ' An empty lookup falls back to a default string so the Split and indexing below still
            ' get parts to read.
            If Utils.IsNullOrEmptyValue(temp) Then
                temp = rInfo(35)
            End If
            return_info = Split(temp, rInfo(36), -1, CompareMethod.Binary)
            ss1 = return_info(0)
            ss2 = return_info(1)

            temp = .Get_return_info(st, 2)
            If Utils.IsNullOrEmptyValue(temp) Then
                temp = rInfo(37)
            End If
            return_info = Split(temp, rInfo(38), -1, CompareMethod.Binary)
            ss3 = return_info(1)
        End With

        ' Joins the fixed text pieces with the first value and the two numeric values, each
        ' formatted to four decimal places.
        res = s1 & ss1 & s2 & s3 & Utils.FormatDecimal(ss2, 4) & s2
        res = res & s4 & Utils.FormatDecimal(ss3, 4)

        getReturnMsg = res
    End Function

    Private Sub initComboboxItems()
        Dim class_items() As Object
        Dim no_items() As Object
        With cbo_meter_class
            .BeginUpdate()
            ' Each list comes from splitting one string by a separator and binding the array as
            ' DataSource, inside BeginUpdate/EndUpdate to avoid redraws while filling.
            class_items = Split(rInfo(39), rInfo(40), -1, CompareMethod.Binary)
            .DataSource = class_items
            .EndUpdate()
        End With
        With cbo_meter_no
            .BeginUpdate()
            no_items = Split(rInfo(41), rInfo(42), -1, CompareMethod.Binary)
            .DataSource = no_items
            .EndUpdate()
        End With
    End Sub

    Public Sub initForm()
        Dim start_date As Date
        ' Both date ranges start twelve months before today and end today.
        start_date = DateAdd(DateInterval.Month, -12, Today)
        With Me
            .dtp_sort_date_start.Value = start_date
            .dtp_check_date_start.Value = start_date
            .dtp_sort_date_end.Value = Today
            .dtp_check_date_end.Value = Today
            .chk_sort_query_date.Checked = True
            .chk_check_query_date.Checked = True
            .chk_check_no_person.Checked = False
            .chk_factory_check.Checked = False
            .chk_all_meter_class.Checked = True
            .chk_check_men_person.Checked = False
            .chk_work_number.Checked = False
            .chk_all_meter_no.Checked = True
            .chk_power_check.Checked = False
            .txt_report_number.Text = ""
            .cbo_meter_no.Text = ""
            .cbo_meter_class.Text = ""
        End With
        ' After the filters are reset, the query runs at once, so the form opens with results
        ' shown.
        Call show_select_result(getQueryResult())
    End Sub

End Class
