' Handles clicks on Chart2 by toggling a marker string in one data point's CustomProperties. A hit
' test gives the clicked point index. One of three branches then picks series 2, 1 or 0 and
' applies the same toggle with that series' own marker text, leaving at most one marked point in
' that series.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic

Partial Public Class Frm_Bank_Withdraw_Analysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Example: clicking point 3 when it already holds the marker clears every point and leaves
    ''' none marked; clicking point 3 while point 1 holds the marker clears all, then marks point 3.
    ''' </summary>
    Private Sub Chart2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim mouseDown As Boolean
        Dim ht As HitTestResult
        Dim point As DataPoint
        Dim ca As Object

        ht = [Chart2].HitTest(e.X, e.Y)
        ' Nothing changes while chkShowLabel is unchecked or when PointIndex is negative, meaning
        ' no point was hit.
        If Not chkShowLabel.Checked Then Exit Sub
        If ht.PointIndex < 0 Then Exit Sub

        ' Falls back to the hit series when no chart area was hit.
        ca = ht.ChartArea
        If ca Is Nothing Then
            ca = ht.Series
        End If
        If ht.PointIndex < 0 Then Exit Sub
        If ca Is Nothing Then Exit Sub

        If CallByName(ca, "", CallType.Get) = "" Or CallByName(ca, "", CallType.Get) = "" Then

            ' Checked before the loop wipes every marker, which is what lets a second click on the
            ' same point unmark it.
            If [Chart2].Series(2).Points(ht.PointIndex).CustomProperties = "临柜非现金取款累计" Then
                mouseDown = True
            Else
                mouseDown = False
            End If

            For Each point In [Chart2].Series(2).Points
                point.CustomProperties = ""
            Next

            If mouseDown Then Exit Sub

            ' Only data point or legend item hits set the new marker; other hits leave the series
            ' cleared.
            If ht.ChartElementType = ChartElementType.DataPoint Then
                point = [Chart2].Series(2).Points(ht.PointIndex)
                point.CustomProperties = "临柜非现金取款累计"
            End If

            If ht.ChartElementType = ChartElementType.LegendItem Then
                point = [Chart2].Series(2).Points(ht.PointIndex)
                point.CustomProperties = "临柜非现金取款累计"
            End If

        ElseIf CallByName(ca, "", CallType.Get) = "" Or CallByName(ca, "", CallType.Get) = "" Then

            If [Chart2].Series(1).Points(ht.PointIndex).CustomProperties = "当日临柜现金取款累计" Then
                mouseDown = True
            Else
                mouseDown = False
            End If

            For Each point In [Chart2].Series(1).Points
                point.CustomProperties = ""
            Next

            If mouseDown Then Exit Sub

            If ht.ChartElementType = ChartElementType.DataPoint Then
                point = [Chart2].Series(1).Points(ht.PointIndex)
                point.CustomProperties = "当日临柜现金取款累计"
            End If

            If ht.ChartElementType = ChartElementType.LegendItem Then
                point = [Chart2].Series(1).Points(ht.PointIndex)
                point.CustomProperties = "当日临柜现金取款累计"
            End If

        Else

            ' Series 0 receives the same toggle with its own marker text.
            If [Chart2].Series(0).Points(ht.PointIndex).CustomProperties = "当日交易总笔数" Then
                mouseDown = True
            Else
                mouseDown = False
            End If

            For Each point In [Chart2].Series(0).Points
                point.CustomProperties = ""
            Next

            If mouseDown Then Exit Sub

            If ht.ChartElementType = ChartElementType.DataPoint Then
                point = [Chart2].Series(0).Points(ht.PointIndex)
                point.CustomProperties = "当日交易总笔数"
            End If

            If ht.ChartElementType = ChartElementType.LegendItem Then
                point = [Chart2].Series(0).Points(ht.PointIndex)
                point.CustomProperties = "当日交易总笔数"
            End If

        End If

    End Sub

End Class
