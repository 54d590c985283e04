' Gives the pivot chart click-to-select and hover highlighting, active only while the interactive
' check box is ticked. Both handlers hit-test the cursor position on chart1 and take the name of
' the hit chart area, or of the hit series if no area is found. That name picks one of the first
' three series: Raw_Value or U_Limit map to series 2, L_Limit to series 1, and anything else to
' series 0. Clicks set a drawing-style custom property on one point of that series. Moves change
' its secondary color, hatch and border instead, so the two effects sit on separate properties and
' do not overwrite each other.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_I_P_Balance_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles a single selected point. The hit point's style is read first, then every point in
    ''' the mapped series is cleared, and the point is restyled only if it was not already a
    ''' cylinder. Clicking point 3 twice therefore sets it to Cylinder and then clears the whole
    ''' series.
    ''' </summary>
    Private Sub chart1_MouseClick(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart.MouseClick

        Dim dbenable As Boolean
        Dim dp1 As DataPoint
        ' Declared as Object so that .Name is resolved at run time on either a ChartArea or a
        ' Series.
        Dim chartArea As Object

        Dim hitInfo As HitTestResult = chart1.HitTest(e.X, e.Y)

        If Not chkInteractive.Checked Then Exit Sub
        If hitInfo.PointIndex < 0 Then Exit Sub

        chartArea = hitInfo.ChartArea
        If chartArea Is Nothing Then
            chartArea = hitInfo.Series
        End If

        If hitInfo.PointIndex < 0 Then Exit Sub
        If chartArea Is Nothing Then Exit Sub

        '图表数据点部分
        If chartArea.Name = "Raw_Value" Or chartArea.Name = "U_Limit" Then

            ' The state must be read before the loop below wipes it; otherwise every click would
            ' look like a first click and could never deselect.
            If chart1.Series(2).Points(hitInfo.PointIndex).CustomProperties = "DrawingStyle=Cylinder" Then
                dbenable = True
            Else
                dbenable = False
            End If

            For Each dp1 In chart1.Series(2).Points
                dp1.CustomProperties = ""
            Next

            If dbenable Then Exit Sub

            ' A hit on the data point itself makes it a cylinder, while a hit on its legend item
            ' gets the emboss style instead.
            If hitInfo.ChartElementType = ChartElementType.DataPoint Then
                dp1 = chart1.Series(2).Points(hitInfo.PointIndex)
                dp1.CustomProperties = "DrawingStyle=Cylinder"
            End If

            If hitInfo.ChartElementType = ChartElementType.LegendItem Then
                dp1 = chart1.Series(2).Points(hitInfo.PointIndex)
                dp1.CustomProperties = "DrawingStyle=Emboss"
            End If

        ElseIf chartArea.Name = "U_Limit" Or chartArea.Name = "L_Limit" Then

            ' The first test already takes U_Limit, so this branch runs only for L_Limit.
            If chart1.Series(1).Points(hitInfo.PointIndex).CustomProperties = "DrawingStyle=Cylinder" Then
                dbenable = True
            Else
                dbenable = False
            End If

            For Each dp1 In chart1.Series(1).Points
                dp1.CustomProperties = ""
            Next

            If dbenable Then Exit Sub

            If hitInfo.ChartElementType = ChartElementType.DataPoint Then
                dp1 = chart1.Series(1).Points(hitInfo.PointIndex)
                dp1.CustomProperties = "DrawingStyle=Cylinder"
            End If

            If hitInfo.ChartElementType = ChartElementType.LegendItem Then
                dp1 = chart1.Series(1).Points(hitInfo.PointIndex)
                dp1.CustomProperties = "DrawingStyle=Emboss"
            End If

        Else

            ' Any other name falls through to series 0.
            If chart1.Series(0).Points(hitInfo.PointIndex).CustomProperties = "DrawingStyle=Cylinder" Then
                dbenable = True
            Else
                dbenable = False
            End If

            For Each dp1 In chart1.Series(0).Points
                dp1.CustomProperties = ""
            Next

            If dbenable Then Exit Sub

            If hitInfo.ChartElementType = ChartElementType.DataPoint Then
                dp1 = chart1.Series(0).Points(hitInfo.PointIndex)
                dp1.CustomProperties = "DrawingStyle=Cylinder"
            End If

            If hitInfo.ChartElementType = ChartElementType.LegendItem Then
                dp1 = chart1.Series(0).Points(hitInfo.PointIndex)
                dp1.CustomProperties = "DrawingStyle=Emboss"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hover highlight. All points of the mapped series are reset to a black secondary color, no
    ''' hatch and border width 1. The point under a data-point or legend hit then gets a white
    ''' secondary color, a 25 percent hatch, border width 2 and a hand cursor.
    ''' </summary>
    Private Sub chart1_MouseMove(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart.MouseMove

        Dim dp1 As DataPoint
        Dim chartArea As Object

        Dim hitInfo As HitTestResult = chart1.HitTest(e.X, e.Y)

        If Not chkInteractive.Checked Then Exit Sub
        ' Guards the series index lookups below, since an empty chart has nothing to highlight.
        If chart1.Series.Count < 1 Then Exit Sub

        chartArea = hitInfo.ChartArea
        If chartArea Is Nothing Then
            chartArea = hitInfo.Series
        End If

        If chartArea Is Nothing Or hitInfo.PointIndex < 0 Then
            ' Leaving every element resets at most the first three series. With two series,
            ' Math.Min(2, 1) limits i to 0 and 1.
            For i As Integer = 0 To Math.Min(2, chart1.Series.Count - 1)
                For Each dp1 In chart1.Series(i).Points
                    dp1.BackSecondaryColor = Color.Black
                    dp1.BackHatchStyle = ChartHatchStyle.None
                    dp1.BorderWidth = 1
                Next
            Next
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If chartArea.Name = "Raw_Value" Or chartArea.Name = "U_Limit" Then

            For Each dp1 In chart1.Series(2).Points
                dp1.BackSecondaryColor = Color.Black
                dp1.BackHatchStyle = ChartHatchStyle.None
                dp1.BorderWidth = 1
            Next

            If hitInfo.ChartElementType = ChartElementType.DataPoint Or hitInfo.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                dp1 = chart1.Series(2).Points(hitInfo.PointIndex)
                dp1.BackSecondaryColor = Color.White
                dp1.BackHatchStyle = ChartHatchStyle.Percent25
                dp1.BorderWidth = 2
            Else
                ' Over the area but not over a point, the series stays reset and the cursor
                ' returns to normal.
                Me.Cursor = Cursors.Default
            End If

        ElseIf chartArea.Name = "U_Limit" Or chartArea.Name = "L_Limit" Then

            For Each dp1 In chart1.Series(1).Points
                dp1.BackSecondaryColor = Color.Black
                dp1.BackHatchStyle = ChartHatchStyle.None
                dp1.BorderWidth = 1
            Next

            If hitInfo.ChartElementType = ChartElementType.DataPoint Or hitInfo.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                dp1 = chart1.Series(1).Points(hitInfo.PointIndex)
                dp1.BackSecondaryColor = Color.White
                dp1.BackHatchStyle = ChartHatchStyle.Percent25
                dp1.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        Else

            For Each dp1 In chart1.Series(0).Points
                dp1.BackSecondaryColor = Color.Black
                dp1.BackHatchStyle = ChartHatchStyle.None
                dp1.BorderWidth = 1
            Next

            If hitInfo.ChartElementType = ChartElementType.DataPoint Or hitInfo.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                dp1 = chart1.Series(0).Points(hitInfo.PointIndex)
                dp1.BackSecondaryColor = Color.White
                dp1.BackHatchStyle = ChartHatchStyle.Percent25
                dp1.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        End If

    End Sub

End Class
