' Button, menu and chart-click handlers for the form, each passing work to form-level routines;
' the print menu item and statistic update both pass Tb_meter_deg. Export hands the output object
' and main grid to the progress form before showing it. Closing writes a log entry and may show
' the main form again. A click on the chart changes the Explode custom property on one of three
' series, chosen by the name of the hit chart area or series.
Partial Public Class Frm_Meter_Record_Analysis
    Inherits System.Windows.Forms.Form

    Private Sub Btn_statistic_upadate_Click(sender As Object, e As EventArgs)
        Call statistic_update(Me.Tb_meter_deg)
    End Sub

    Private Sub Btn_statistic_print_Click(sender As Object, e As EventArgs) Handles TSMI_PrintChart.Click
        Call DataPrint(Me.Tb_meter_deg)
    End Sub

    Private Sub pic_statistic_table_Click(sender As Object, e As EventArgs) Handles ContextTableView.Click
        Call DataViewTable()
    End Sub

    Private Sub pic_statistic_text_Click(sender As Object, e As EventArgs) Handles ContextTextView.Click
        Call DataViewText()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Btn_download_Click(sender As Object, e As EventArgs) Handles CmdExport.Click
        ' Both properties are set before Show_Form, so the progress form already holds the output
        ' target and grid when it appears.
        With My.Forms.Frm_ProcessBar
            .OutObj = Me.Tb_OutObj
            .vsgrid = Me.vs_grid_main
            Call Show_Form(My.Forms.Frm_ProcessBar)
        End With
    End Sub

    Private Sub vl1_onserach(sender As Object, e As EventArgs)
        Call initForm()
    End Sub

    Private Sub vl2_serachonclick(sender As Object, e As EventArgs)
        Me.Tb_ObjectType.Focus()
    End Sub

    Private Sub Frm_Meter_Record_Analysis_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The log entry is written on every close, before the flag decides whether the main form
        ' is shown again.
        Log_action.Insert(Log_action.Get_module_name(Me.Name), "82026")
        If bl_FormCloseOrContinue Then
            Call ShowMainForm()
        End If
    End Sub

    Private Sub Statistic_chart_MouseClick(sender As Object, e As MouseEventArgs) Handles DataPivotChart.MouseClick
        Dim j As Boolean
        Dim dp As DataVisualization.Charting.DataPoint
        Dim n As Object
        Dim ht As DataVisualization.Charting.HitTestResult
        ' Hit-tests Statistic_chart at the click coordinates; the result gives the element type,
        ' point index, and the area or series that was hit.
        ht = Statistic_chart.HitTest(e.X, e.Y)

        ' Point explosion only happens while ToolStripMenuItem1 is checked.
        If ToolStripMenuItem1.Checked = False Then
            Return
        End If

        ' A negative PointIndex means the hit was not tied to a data point, so there is nothing to
        ' change.
        If ht.PointIndex < 0 Then
            Return
        End If

        ' The chart area name is preferred; the series name is used only when no area was hit.
        ' Because n is an Object, .Name is resolved at run time.
        n = ht.ChartArea
        If n Is Nothing Then
            n = ht.Series
        End If

        If ht.PointIndex < 0 Then
            Return
        End If

        If n Is Nothing Then
            Return
        End If

        ' SUH names select Series(2), DG names select Series(1), and any other name selects
        ' Series(0), always at the same PointIndex.
        If n.Name = "SUH_Area" Or n.Name = "SUH_Meter" Then
            ' Records whether the clicked point's custom property matches this exact string before
            ' every point in the series is cleared. If it matched, returning after the clear
            ' leaves all points cleared.
            If Statistic_chart.Series(2).Points(ht.PointIndex).CustomProperties = "Explode=true" Then
                j = True
            Else
                j = False
            End If
            For Each dp In Statistic_chart.Series(2).Points
                dp.CustomProperties = ""
            Next
            If j = True Then
                Return
            End If
            ' A hit on the point itself sets it to explode; a hit on its legend item sets the
            ' property to not explode.
            If ht.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Then
                dp = Statistic_chart.Series(2).Points(ht.PointIndex)
                dp.CustomProperties = "Explode = true"
            End If
            If ht.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                dp = Statistic_chart.Series(2).Points(ht.PointIndex)
                dp.CustomProperties = "Explode = false"
            End If

        ElseIf n.Name = "DG_Area" Or n.Name = "DG_Meter" Then
            If Statistic_chart.Series(1).Points(ht.PointIndex).CustomProperties = "Explode=true" Then
                j = True
            Else
                j = False
            End If
            ' Same clear-then-set sequence as above, applied to Series(1).
            For Each dp In Statistic_chart.Series(1).Points
                dp.CustomProperties = ""
            Next
            If j = True Then
                Return
            End If
            If ht.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Then
                dp = Statistic_chart.Series(1).Points(ht.PointIndex)
                dp.CustomProperties = "Explode = true"
            End If
            If ht.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                dp = Statistic_chart.Series(1).Points(ht.PointIndex)
                dp.CustomProperties = "Explode = false"
            End If

        Else
            If Statistic_chart.Series(0).Points(ht.PointIndex).CustomProperties = "Explode=true" Then
                j = True
            Else
                j = False
            End If
            ' Same sequence again for Series(0), the fallback when the hit name matches neither
            ' group.
            For Each dp In Statistic_chart.Series(0).Points
                dp.CustomProperties = ""
            Next
            If j = True Then
                Return
            End If
            If ht.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Then
                dp = Statistic_chart.Series(0).Points(ht.PointIndex)
                dp.CustomProperties = "Explode = true"
            End If
            If ht.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                dp = Statistic_chart.Series(0).Points(ht.PointIndex)
                dp.CustomProperties = "Explode = false"
            End If
        End If
    End Sub

End Class
