' Steps the X cursor of ChartArea1 by one interval on Left and Right arrow presses, and stretches
' the X selection from a stored anchor to the cursor.
Imports System.Windows.Forms.DataVisualization.Charting
Imports VALLERIA.FileImportExcel
Imports VALLERIA.db
Imports VALLERIA.SystemClass

Partial Public Class Frm_Finance_Budget_Analysis
    Inherits System.Windows.Forms.Form

    Private WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' NaN means there is no anchor yet; the first arrow step stores the cursor position here, and
    ''' nothing here clears it again.
    ''' </summary>
    Private CursorXPosition As Double = Double.NaN

    Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
        ' Returning False stops the arrow keys from being taken as focus-moving dialog keys, so
        ' they reach the key events.
        If keyData = Keys.Left Or keyData = Keys.Right Then
            Return False
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

    Private Sub UpdateChartCursor(e As KeyEventArgs)
        Dim temp_cursor As System.Windows.Forms.DataVisualization.Charting.Cursor

        ' Example: with the anchor at 3 and Interval 1, two Right presses put the cursor at 5, so
        ' the selection runs from 3 to 5.
        If e.KeyCode = Keys.Right Then
            If Double.IsNaN(CursorXPosition) Then
                CursorXPosition = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            End If
            temp_cursor = DataPivotChart.ChartAreas("ChartArea1").CursorX
            temp_cursor.Position = temp_cursor.Position + DataPivotChart.ChartAreas("ChartArea1").CursorX.Interval
        ElseIf e.KeyCode = Keys.Left Then
            If Double.IsNaN(CursorXPosition) Then
                CursorXPosition = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            End If
            temp_cursor = DataPivotChart.ChartAreas("ChartArea1").CursorX
            temp_cursor.Position = temp_cursor.Position - DataPivotChart.ChartAreas("ChartArea1").CursorX.Interval
        End If

        Call RefreshDataViewSelection()

        ' Other keys move nothing but still rewrite the selection.
        DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart = CursorXPosition
        DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
    End Sub

End Class
