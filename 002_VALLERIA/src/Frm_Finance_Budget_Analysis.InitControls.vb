' Handles chart cursor navigation, item list loading and default control setup for the budget
' analysis form. Arrow keys move the chart's X cursor by its interval; ChartAxisScrolling then
' clamps it and scrolls the axis view to keep it visible, and the final position is kept in
' curPosMouse. LoadItemCombo fills Cmb_Item from a database query. InitControls sets the default
' control states before drawing the chart for the selected period.
Imports VALLERIA.SharedState.RuntimeState
Imports VALLERIA.StringLookup.HiddenStringTable
Partial Public Class Frm_Finance_Budget_Analysis
    Inherits Form

    ''' <summary>
    ''' Last cursor X position, after clamping and scrolling.
    ''' </summary>
    Dim curPosMouse As Double

    ''' <summary>
    ''' Clamps the cursor to 0..75, then shifts the view only as far as needed. With a view at 10
    ''' and size 20, a cursor at 35 lies past 30, so the view moves to 35-20=15.
    ''' </summary>
    Private Sub ChartAxisScrolling()
        If Chart.ChartAreas(GetHiddenText(414848)).CursorX.Position < 0 Then
            Chart.ChartAreas(GetHiddenText(414864)).CursorX.Position = 0
        ElseIf Chart.ChartAreas(GetHiddenText(414880)).CursorX.Position > 75 Then
            Chart.ChartAreas(GetHiddenText(414896)).CursorX.Position = 75
        End If
        If Chart.ChartAreas(GetHiddenText(414912)).CursorX.Position < Chart.ChartAreas(GetHiddenText(414928)).AxisX.ScaleView.Position Then
            Chart.ChartAreas(GetHiddenText(414944)).AxisX.ScaleView.Position = Chart.ChartAreas(GetHiddenText(414960)).CursorX.Position
        ElseIf Chart.ChartAreas(GetHiddenText(414976)).CursorX.Position > Chart.ChartAreas(GetHiddenText(414992)).AxisX.ScaleView.Position + Chart.ChartAreas(GetHiddenText(415008)).AxisX.ScaleView.Size Then
            Chart.ChartAreas(GetHiddenText(415024)).AxisX.ScaleView.Position = Chart.ChartAreas(GetHiddenText(415040)).CursorX.Position - Chart.ChartAreas(GetHiddenText(415056)).AxisX.ScaleView.Size
        End If
    End Sub

    ''' <summary>
    ''' Keys other than Left or Right still clamp, store the position and clear the selection.
    ''' </summary>
    Private Sub Chart_KeyDown(e As KeyEventArgs)
        Dim CurPos As System.Windows.Forms.DataVisualization.Charting.Cursor
        If (e.KeyCode = Keys.Right) Then
            CurPos = Chart.ChartAreas(GetHiddenText(415072)).CursorX
            CurPos.Position += Chart.ChartAreas(GetHiddenText(415088)).CursorX.Interval
        ElseIf (e.KeyCode = Keys.Left) Then
            CurPos = Chart.ChartAreas(GetHiddenText(415104)).CursorX
            CurPos.Position -= Chart.ChartAreas(GetHiddenText(415120)).CursorX.Interval
        End If
        ChartAxisScrolling()
        Me.curPosMouse = Chart.ChartAreas(GetHiddenText(415136)).CursorX.Position
        ' NaN clears any range selection so only the cursor line stays.
        Chart.ChartAreas(GetHiddenText(415152)).CursorX.SelectionStart = Double.NaN
        Chart.ChartAreas(GetHiddenText(415168)).CursorX.SelectionEnd = Double.NaN
    End Sub

#Region "DataBase"
    ''' <summary>
    ''' Each row's first field is prefixed with the separator before splitting, so a non-empty
    ''' separator yields a blank first entry before the values.
    ''' </summary>
    Private Sub LoadItemCombo()
        Dim ArrList() As Object
        Dim Sep As String
        Dim SqlStr As String
        Dim StrList As String
        Try
            Dim pCombo As ComboBox = Cmb_Item
            StrList = ""
            Sep = GetHiddenText(415184)
            SqlStr = GetHiddenText(415190)
            Rs = DatabaseLink.QueryExt(SqlStr)
            ' With no rows, the combo is bound to Split of an empty string, a one-element array
            ' holding an empty string, so it shows a single blank entry.
            If Rs.EOF Then
                Rs.Close()
                Rs = Nothing
                DatabaseLink.DbDisconnect()
                ArrList = Split("", Sep)
                With pCombo
                    .BeginUpdate()
                    .DataSource = ArrList
                    .EndUpdate()
                End With
                Exit Sub
            End If
            Do While Not Rs.EOF
                StrList = StrList & (Sep & Rs.Fields(0).Value)
                Rs.MoveNext()
            Loop
            ' The connection is closed before binding, on both the empty and the filled path.
            Rs.Close()
            Rs = Nothing
            DatabaseLink.DbDisconnect()
            ArrList = Split(StrList, Sep)
            With pCombo
                .BeginUpdate()
                .DataSource = ArrList
                .EndUpdate()
            End With
        Catch ex As Exception
            MsgBox(GetHiddenText(415530) + ex.Message, MsgBoxStyle.Exclamation, GetHiddenText(415566))
        End Try
    End Sub

#End Region

    Private Sub InitControls()
        '对控件属性初始化
        With Me
            ' Subtracting six months clamps to month end when the day doesn't exist in the target
            ' month.
            .CB_Start.Value = DateAdd(DateInterval.Month, -6, Today)
            .CB_Chart_Date.Value = Today
            .ChkLinear_S.Checked = True
            .RadFitHor.Checked = False
            .ChkPanel.Checked = True
            .ChkBox.Checked = False
            .ChkShowValue.Checked = True
            .ChkMarker.Checked = False
            .ToolStripTextBox2.Text = ""
            .ToolStripTextBox3.Text = ""
            .ChkAutoScale.Checked = False
            .Cmb_Item.Text = ""
            .Chart_Left_Pic_2.Visible = False
            .Chart_Left_Pic_1.Visible = True
            .Lbl_Tip.ForeColor = Color.Red
        End With
        ' The chart is drawn last, after all default states are set.
        ShowBudgetChart(CStr(GetSelectedPeriod()))
    End Sub

End Class
