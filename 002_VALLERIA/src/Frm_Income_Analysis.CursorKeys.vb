' Moves a chart's X cursor with the Left and Right arrow keys, keeps it inside a fixed axis range
' and the zoomed view, and resets the form's filters. ProcessDialogKey lets the arrow keys reach
' key handling instead of moving focus. KeyDown_LR steps the cursor, stores the anchor in
' MousePointB and clears any selection. KeyUp_LR steps again and selects from that anchor to the
' new position. Both clamp through Check_Cursor_Range before touching the selection, and
' Initialize restores default filters and reloads the analysis.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    Private WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' Selection anchor: set to the cursor position after each key-down step and read by key-up as
    ''' SelectionStart; key-up replaces it with the current position only when it is NaN.
    ''' </summary>
    Private MousePointB As Double

    ''' <summary>
    ''' Returning False for Left and Right stops the form from using them for focus navigation, so
    ''' they stay available as key events; every other key gets the default handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        Dim result As Boolean
        If keyData = Keys.Left Or keyData = Keys.Right Then
            result = False
        Else
            result = MyBase.ProcessDialogKey(keyData)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Steps the cursor by one Interval, clamps it, then selects from the anchor to the new
    ''' position. Example: after a key-down Right leaves the cursor and anchor at 11 with Interval
    ''' 1, a key-up Right moves the cursor to 12 and the selection spans 11 to 12.
    ''' </summary>
    Private Sub KeyUp_LR(ByVal e As KeyEventArgs)

        Dim oCurs As Cursor
        If e.KeyCode = Keys.Right Then
            If Double.IsNaN(MousePointB) Then
                MousePointB = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            End If
            oCurs = DataPivotChart.ChartAreas("ChartArea1").CursorX
            oCurs.Position = oCurs.Position + DataPivotChart.ChartAreas("ChartArea1").CursorX.Interval
        ElseIf e.KeyCode = Keys.Left Then
            If Double.IsNaN(MousePointB) Then
                MousePointB = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            End If
            oCurs = DataPivotChart.ChartAreas("ChartArea1").CursorX
            oCurs.Position = oCurs.Position - DataPivotChart.ChartAreas("ChartArea1").CursorX.Interval
        End If
        Check_Cursor_Range()
        DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart = MousePointB
        DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position

    End Sub

    ''' <summary>
    ''' Clamps the cursor to 0..75 first, then scrolls the zoomed view so the cursor stays visible.
    ''' Example: with view position 20 and size 10, a cursor at 33 moves the view to 23, so it spans
    ''' 23 to 33 with the cursor on the right edge.
    ''' </summary>
    Private Sub Check_Cursor_Range()

        ' 以下條件判斷式，是為了讓游標不要超出圖軸的極限範圍
        If DataPivotChart.ChartAreas("ChartArea1").CursorX.Position < 0 Then
            DataPivotChart.ChartAreas("ChartArea1").CursorX.Position = 0
        ElseIf DataPivotChart.ChartAreas("ChartArea1").CursorX.Position > 75 Then
            DataPivotChart.ChartAreas("ChartArea1").CursorX.Position = 75
        End If
        ' 以下條件判斷式，是為了讓游標不要超出目前Zoom後的顯示範圍
        If DataPivotChart.ChartAreas("ChartArea1").CursorX.Position < DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Position Then
            DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Position =
            DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
        ElseIf DataPivotChart.ChartAreas("ChartArea1").CursorX.Position > DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Position +
                DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Size Then

            DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Position =
            DataPivotChart.ChartAreas("ChartArea1").CursorX.Position -
            DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Size
        End If

    End Sub

    ''' <summary>
    ''' Clamping runs before the anchor is stored, so the anchor is always an in-range position; NaN
    ''' bounds clear any existing selection.
    ''' </summary>
    Private Sub KeyDown_LR(ByVal e As KeyEventArgs)

        Dim oCurs As Cursor
        If e.KeyCode = Keys.Right Then
            oCurs = DataPivotChart.ChartAreas("ChartArea1").CursorX
            oCurs.Position = oCurs.Position + DataPivotChart.ChartAreas("ChartArea1").CursorX.Interval
        ElseIf e.KeyCode = Keys.Left Then
            oCurs = DataPivotChart.ChartAreas("ChartArea1").CursorX
            oCurs.Position = oCurs.Position - DataPivotChart.ChartAreas("ChartArea1").CursorX.Interval
        End If
        Check_Cursor_Range()
        MousePointB = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
        DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart = Double.NaN
        DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd = Double.NaN

    End Sub

    Private Sub Init_TextBoxes()
        ModTools.Bind_TextBox(txt_Deal, "FamilyMember", False, False, "", True)
        ModTools.Bind_TextBox(txt_Units, "IncomeSource", False, False, "", True)
    End Sub

    Private Sub Initialize() Handles CmdClear.Click

        ' DateSerial with day 1 gives the first day of the current month, so both start pickers
        ' cover the month to date.
        Dim firstDay As Date = DateSerial(Year(Today), Month(Today), 1)
        dtpStart_Order.Value = firstDay
        dtpStart_Deal.Value = firstDay
        dtbEnd_Order.Value = Today
        dtbEnd_Deal.Value = Today
        Chk_Customer.Checked = True
        Chk_Start_Order.Checked = False
        Chk_Department.Checked = False
        Chk_EndOrder.Checked = False
        Chk_Deal.Checked = True
        Chk_Unit.Checked = False
        RB_Sales.Checked = True
        rb2D.Checked = True
        chkSales.Checked = False
        txt_Customer.Text = ""
        txt_Deal.Text = ""
        txt_Department.Text = ""
        txt_SalesPerson.Text = ""
        Chk_AmtPer.Checked = False
        txt_Units.Text = ""
        Chk_Amt_TWD.Visible = False
        txt_Amt_Unit.Visible = True
        ' Rebuilds the query from the freshly reset controls, so the analysis shown matches the
        ' defaults.
        Show_Analysis(CStr(Get_Sql()))
    End Sub
End Class
