' Lets the user move the chart's X-axis cursor from the keyboard, and resets the form's filter
' controls before rerunning the query. ProcessDialogKey leaves Left and Right unhandled so those
' keys reach the key events instead of moving focus between controls. MoveCursorByKey and
' SelectByKey both step the cursor by its Interval and then call KeepCursorInView, which clamps
' the cursor and scrolls the axis view to it. The field rg is their shared anchor: MoveCursorByKey
' sets it to the cursor's resting position, and SelectByKey keeps it as the fixed end of the
' selection it grows.
Partial Public Class Frm_Payout_Analysis
    Inherits System.Windows.Forms.Form

    Private WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart

  ''' <summary>
  ''' Selection anchor on the X axis. NaN means no anchor is recorded, and SelectByKey then takes
  ''' the current cursor position as the anchor.
  ''' </summary>
  Private rg As Double

  Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
    Dim test As Boolean
    ' Returning False for the arrow keys tells the framework they were not processed as dialog
    ' keys, so they pass on as ordinary key input. Every other key keeps the base behaviour.
    Dim j As Boolean = keyData = System.Windows.Forms.Keys.Left Or keyData = System.Windows.Forms.Keys.Right
    If j = False Then
      test = MyBase.ProcessDialogKey(keyData)
    Else
      test = False
    End If
    Return test
  End Function

  ''' <summary>
  ''' Extends a selection from the anchor rg to the moved cursor. For example, with the anchor at 10
  ''' and an Interval of 1, pressing Right twice selects from 10 to 12.
  ''' </summary>
  Private Sub SelectByKey(ByVal e As System.Windows.Forms.KeyEventArgs)
    Dim xAxisCursor As System.Windows.Forms.DataVisualization.Charting.Cursor
    If e.KeyCode = Keys.Right Then
      If Double.IsNaN(rg) Then
        rg = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641008)).CursorX.Position
      End If
      xAxisCursor = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641024)).CursorX
      xAxisCursor.Position = xAxisCursor.Position + DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641040)).CursorX.Interval
    ElseIf e.KeyCode = Keys.Left Then
      If Double.IsNaN(rg) Then
        rg = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641056)).CursorX.Position
      End If
      xAxisCursor = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641072)).CursorX
      xAxisCursor.Position = xAxisCursor.Position - DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641088)).CursorX.Interval
    End If
    ' The view is adjusted before SelectionEnd is read, so the selection ends at the clamped
    ' position and not at an out-of-range one.
    KeepCursorInView()
    DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641104)).CursorX.SelectionStart = rg
    DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641120)).CursorX.SelectionEnd = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641136)).CursorX.Position
  End Sub

  ''' <summary>
  ''' First clamps the cursor to the range 0 to 75. It then scrolls the axis view only as far as
  ''' needed to show the cursor.
  ''' </summary>
  Private Sub KeepCursorInView()
    If DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641152)).CursorX.Position < 0 Then
      DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641168)).CursorX.Position = 0
    ElseIf DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641184)).CursorX.Position > 75 Then
      DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641200)).CursorX.Position = 75
    End If
    ' With a view at Position 20 and Size 30, the range 20 to 50 is visible. A cursor at 15 moves
    ' the view to 15, and a cursor at 52 moves it to 22 so the cursor sits at the right edge.
    If DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641216)).CursorX.Position < DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641232)).AxisX.ScaleView.Position Then
      DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641248)).AxisX.ScaleView.Position = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641264)).CursorX.Position
    ElseIf DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641280)).CursorX.Position > DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641296)).AxisX.ScaleView.Position + DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641312)).AxisX.ScaleView.Size Then
      DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641328)).AxisX.ScaleView.Position = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641344)).CursorX.Position - DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641360)).AxisX.ScaleView.Size
    End If
  End Sub

  ''' <summary>
  ''' Moves the cursor without selecting anything. The new position becomes the anchor for any
  ''' selection started next.
  ''' </summary>
  Private Sub MoveCursorByKey(ByVal e As System.Windows.Forms.KeyEventArgs)
    Dim xAxisCursor As System.Windows.Forms.DataVisualization.Charting.Cursor
    If e.KeyCode = Keys.Right Then
      xAxisCursor = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641376)).CursorX
      xAxisCursor.Position = xAxisCursor.Position + DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641392)).CursorX.Interval
    ElseIf e.KeyCode = Keys.Left Then
      xAxisCursor = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641408)).CursorX
      xAxisCursor.Position = xAxisCursor.Position - DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641424)).CursorX.Interval
    End If
    KeepCursorInView()
    rg = DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641440)).CursorX.Position
    ' Setting both ends to NaN removes any selection shown on the chart.
    DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641456)).CursorX.SelectionStart = Double.NaN
    DataPivotChart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(641472)).CursorX.SelectionEnd = Double.NaN
  End Sub

  ''' <summary>
  ''' Both filter boxes get autocomplete through the shared helper, each with its own source text
  ''' and the same flags.
  ''' </summary>
  Private Sub InitInputBoxes()
    ModuleCommon.SetAutoComplete(txtFilter1, StringLookup.HiddenStringTable.GetHiddenText(641488), False, False, "", True)
    ModuleCommon.SetAutoComplete(txtFilter2, StringLookup.HiddenStringTable.GetHiddenText(641552), False, False, "", True)
  End Sub

  Private Sub SetAllNothing()
    ' Each date range is reset to run from the first day of the current month through today.
    Dim firstDay As DateTime = DateSerial(Year(Today), Month(Today), 1)
    With Me
      .dtpStart1.Value = firstDay
      .dtpStart2.Value = firstDay
      .dtpEnd1.Value = Today
      .dtpEnd2.Value = Today
      .rbOption1.Checked = True
      .chkOption1.Checked = False
      .chkOption2.Checked = False
      .chkOption3.Checked = False
      .rbOption2.Checked = True
      .chkOption4.Checked = False
      .rbOption3.Checked = True
      .rb2D.Checked = True
      .rb3D.Checked = False
      .txtCondition1.Text = ""
      .txtFilter1.Text = ""
      .txtCondition2.Text = ""
      .txtCondition3.Text = ""
      .chkOption5.Checked = False
      .txtFilter2.Text = ""
      .pnlOption1.Visible = False
      .pnlOption2.Visible = True
    End With
    ' The query runs last, so BuildCondition reads the values that were just reset.
    QueryData(CStr(BuildCondition()))
  End Sub
End Class
