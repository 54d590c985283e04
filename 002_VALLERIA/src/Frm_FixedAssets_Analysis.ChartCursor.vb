' Keyboard navigation of the chart's X cursor: ProcessDialogKey lets the Left and Right arrows
' through, and two movers step CursorX by its Interval, one extending a selection and one plainly
' moving. Both movers call ResetLastScaleX after stepping, and only then read the cursor position,
' so they always work with a clamped, visible cursor. posX is the shared selection anchor:
' SyncScaleX sets it after each plain move, and MoveCursorXWithSelection selects from it to the
' cursor. FillComboBoxTime separately fills the time combo boxes.
Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    Private WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' Anchor X value of the selection; plain moves update it and selecting moves use it as
    ''' SelectionStart.
    ''' </summary>
    Private posX As Double

    Protected Overrides Function ProcessDialogKey(keyData As System.Windows.Forms.Keys) As Boolean

        Dim flag As Boolean

        ' Returning False for the arrow keys stops the form from using them for focus navigation,
        ' so they reach the chart's key handling; all other keys keep the base behaviour.
        If keyData <> Keys.Left And keyData <> Keys.Right Then
            flag = MyBase.ProcessDialogKey(keyData)
        Else
            flag = False
        End If
        Return flag
    End Function

    ''' <summary>
    ''' Steps the cursor one Interval and selects from the anchor to the new position, e.g. posX 10,
    ''' Interval 1, Right gives cursor 11 and selection 10 to 11. posX is not changed here, so
    ''' repeated presses grow or shrink the selection from the same anchor.
    ''' </summary>
    Private Sub MoveCursorXWithSelection(e As System.Windows.Forms.KeyEventArgs)
        Dim cursor As System.Windows.Forms.DataVisualization.Charting.Cursor
        Dim flag As Boolean
        If e.KeyCode = Keys.Right Then

            ' A NaN anchor is replaced by the cursor position from before the step.
            flag = Double.IsNaN(posX)
            If flag = True Then
                posX = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0000")).CursorX.Position
            End If

            cursor = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0001")).CursorX
            cursor.Position += DataPivotChart.ChartAreas(Localization.GetString("CS$1$0002")).CursorX.Interval

        ElseIf e.KeyCode = Keys.Left Then

            flag = Double.IsNaN(posX)
            If flag = True Then
                posX = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0003")).CursorX.Position
            End If

            cursor = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0004")).CursorX
            cursor.Position -= DataPivotChart.ChartAreas(Localization.GetString("CS$1$0005")).CursorX.Interval

        End If

        ' Clamping must come before the position is read below, so the selection end stays within
        ' 0 to 75.
        ResetLastScaleX()

        Dim chartAreaCursorX = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0006")).CursorX
        chartAreaCursorX.SelectionStart = posX

        DataPivotChart.ChartAreas(Localization.GetString("CS$1$0007")).CursorX.SelectionEnd = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0008")).CursorX.Position
        Return
    End Sub


    ''' <summary>
    ''' Keeps the cursor inside 0 to 75, then scrolls the X scale view so the cursor stays on
    ''' screen.
    ''' </summary>
    Private Sub ResetLastScaleX()


        Dim flag As Boolean

        flag = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0009")).CursorX.Position < 0

        If flag Then
            DataPivotChart.ChartAreas(Localization.GetString("CS$1$0010")).CursorX.Position = 0
        Else
            flag = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0011")).CursorX.Position > 75
            If flag Then
                DataPivotChart.ChartAreas(Localization.GetString("CS$1$0012")).CursorX.Position = 75
            End If
        End If

        ' Example: a view at 20 with size 10 shows 20 to 30; a cursor at 31 moves the view to 21,
        ' and a cursor at 15 moves it to 15.
        flag = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0013")).CursorX.Position < DataPivotChart.ChartAreas(Localization.GetString("CS$1$0014")).AxisX.ScaleView.Position

        If flag Then
            DataPivotChart.ChartAreas(Localization.GetString("CS$1$0015")).AxisX.ScaleView.Position = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0016")).CursorX.Position
        Else
            flag = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0017")).CursorX.Position > DataPivotChart.ChartAreas(Localization.GetString("CS$1$0018")).AxisX.ScaleView.Position + DataPivotChart.ChartAreas(Localization.GetString("CS$1$0019")).AxisX.ScaleView.Size
            If flag Then
                DataPivotChart.ChartAreas(Localization.GetString("CS$1$0020")).AxisX.ScaleView.Position = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0021")).CursorX.Position - DataPivotChart.ChartAreas(Localization.GetString("CS$1$0022")).AxisX.ScaleView.Size
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the cursor one Interval without selecting and makes the clamped position the new
    ''' anchor posX.
    ''' </summary>
    Private Sub SyncScaleX(e As System.Windows.Forms.KeyEventArgs)
        Dim cursor As System.Windows.Forms.DataVisualization.Charting.Cursor

        If e.KeyCode = Keys.Right Then

            cursor = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0023")).CursorX
            cursor.Position += DataPivotChart.ChartAreas(Localization.GetString("CS$1$0024")).CursorX.Interval
        ElseIf e.KeyCode = Keys.Left Then
            cursor = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0025")).CursorX
            cursor.Position -= DataPivotChart.ChartAreas(Localization.GetString("CS$1$0026")).CursorX.Interval
        End If

        ResetLastScaleX()

        posX = DataPivotChart.ChartAreas(Localization.GetString("CS$1$0027")).CursorX.Position

        ' NaN at both ends clears any selection left by a selecting move.
        DataPivotChart.ChartAreas(Localization.GetString("CS$1$0028")).CursorX.SelectionStart = Double.NaN
        DataPivotChart.ChartAreas(Localization.GetString("CS$1$0029")).CursorX.SelectionEnd = Double.NaN
        Return
    End Sub

    Private Sub FillComboBoxTime()

        With Me.ComboBoxTime
            .BeginUpdate()
            ' The items come from a localized string split on a localized separator, and
            ' BeginUpdate/EndUpdate hold repainting while the data source is set.
            Dim listValue As Object() = Split(Localization.GetString("CS$1$0030"), Localization.GetString("CS$1$0031"))
            .DataSource = listValue
            .EndUpdate()
        End With

        ControlHelper.SetupControl(Me.ComboBoxTimeFrom, Localization.GetString("CS$1$0032"), False, False, "", True)
        ControlHelper.SetupControl(Me.ComboBoxTimeTo, Localization.GetString("CS$1$0033"), False, False, "", True)
    End Sub
End Class
