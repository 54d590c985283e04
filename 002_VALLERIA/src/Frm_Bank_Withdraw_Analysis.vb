' Runs a bank-withdrawal analysis form whose DataPivotChart lets the user mark an X range with the
' arrow keys. ProcessDialogKey lets Left and Right through to the chart key handlers. ChartKeyDown
' stretches a selection from the anchor InitialX to the moving cursor, and ChartKeyUp makes the
' new cursor position the anchor and clears the selection. Both call ValidateCursor after each
' step, and initForm resets the filters and redraws the chart.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_Bank_Withdraw_Analysis
    Inherits System.Windows.Forms.Form

    Private WithEvents DataPivotChart As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' Anchor of the keyboard selection: ChartKeyDown captures it only when it is NaN, and
    ''' ChartKeyUp sets it to the cursor on every release.
    ''' </summary>
    Private InitialX As Double

    ''' <summary>
    ''' Returning False for Left and Right stops the form from using them to move focus, so the
    ''' chart key handlers can use them; every other key keeps the base behaviour.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim tIsArrow As Boolean
        tIsArrow = ((keyData = Keys.Left) Or (keyData = Keys.Right))
        If Not tIsArrow Then
            Return MyBase.ProcessDialogKey(keyData)
        Else
            Return False
        End If
    End Function


    Private Sub ChartKeyDown(ByVal e As KeyEventArgs)
        Dim tChartCursor As System.Windows.Forms.DataVisualization.Charting.Cursor

        If (e.KeyCode = Keys.Right) Then
            ' An existing anchor is kept, so each press extends the current selection instead of
            ' starting a new one.
            If (Double.IsNaN(InitialX)) Then
                InitialX = Me.DataPivotChart.ChartAreas("Data").CursorX.Position
            End If
            '向右鍵
            tChartCursor = Me.DataPivotChart.ChartAreas("Data").CursorX
            tChartCursor.Position = tChartCursor.Position + Me.DataPivotChart.ChartAreas("Data").CursorX.Interval

        ElseIf (e.KeyCode = Keys.Left) Then
            If (Double.IsNaN(InitialX)) Then
                InitialX = Me.DataPivotChart.ChartAreas("Data").CursorX.Position
            End If
            '向左鍵
            tChartCursor = Me.DataPivotChart.ChartAreas("Data").CursorX
            tChartCursor.Position = tChartCursor.Position - Me.DataPivotChart.ChartAreas("Data").CursorX.Interval
        End If

        ' Clamping comes before the selection is set, so SelectionEnd stays inside 0 to 75.
        ValidateCursor()

        ' Moving left past the anchor gives a SelectionEnd below SelectionStart.
        Me.DataPivotChart.ChartAreas("Data").CursorX.SelectionStart = InitialX
        Me.DataPivotChart.ChartAreas("Data").CursorX.SelectionEnd = Me.DataPivotChart.ChartAreas("Data").CursorX.Position

    End Sub
    ''' <summary>
    ''' Clamps the cursor to 0..75, then scrolls the X view just enough to show it: a view at 10
    ''' with size 20 and the cursor at 35 moves the view to 15, so it spans 15 to 35.
    ''' </summary>
    Private Sub ValidateCursor()


        If (Me.DataPivotChart.ChartAreas("Data").CursorX.Position < 0) Then
            Me.DataPivotChart.ChartAreas("Data").CursorX.Position = 0
        ElseIf (Me.DataPivotChart.ChartAreas("Data").CursorX.Position > 75) Then
            Me.DataPivotChart.ChartAreas("Data").CursorX.Position = 75
        End If

        If (Me.DataPivotChart.ChartAreas("Data").CursorX.Position < Me.DataPivotChart.ChartAreas("Data").AxisX.ScaleView.Position) Then
            Me.DataPivotChart.ChartAreas("Data").AxisX.ScaleView.Position = Me.DataPivotChart.ChartAreas("Data").CursorX.Position

        ElseIf (Me.DataPivotChart.ChartAreas("Data").CursorX.Position > Me.DataPivotChart.ChartAreas("Data").AxisX.ScaleView.Position + Me.DataPivotChart.ChartAreas("Data").AxisX.ScaleView.Size) Then
            Me.DataPivotChart.ChartAreas("Data").AxisX.ScaleView.Position = Me.DataPivotChart.ChartAreas("Data").CursorX.Position - Me.DataPivotChart.ChartAreas("Data").AxisX.ScaleView.Size

        End If
    End Sub

    Private Sub ChartKeyUp(ByVal e As KeyEventArgs)
        Dim tChartCursor As System.Windows.Forms.DataVisualization.Charting.Cursor

        ' On release the cursor moves one more Interval in the same direction as in ChartKeyDown.
        If (e.KeyCode = Keys.Right) Then
            'Right
            tChartCursor = Me.DataPivotChart.ChartAreas("Data").CursorX
            tChartCursor.Position = tChartCursor.Position + Me.DataPivotChart.ChartAreas("Data").CursorX.Interval

        ElseIf (e.KeyCode = Keys.Left) Then
            'Left
            tChartCursor = Me.DataPivotChart.ChartAreas("Data").CursorX
            tChartCursor.Position = tChartCursor.Position - Me.DataPivotChart.ChartAreas("Data").CursorX.Interval
        End If

        ValidateCursor()

        InitialX = Me.DataPivotChart.ChartAreas("Data").CursorX.Position
        ' NaN removes the highlighted range.
        Me.DataPivotChart.ChartAreas("Data").CursorX.SelectionStart = Double.NaN
        Me.DataPivotChart.ChartAreas("Data").CursorX.SelectionEnd = Double.NaN
    End Sub

    Private Sub Select_Fee_Type_ad()
        ' Hands txtAccDefine_ad and the deduction-type menu caption to the shared popup query.
        Call Frm_TranAccDef_popup_Select._DoQuery(Me.txtAccDefine_ad, "扣款類別選單", False, False, "", True)

    End Sub

    Public Sub initForm()
        Dim tNow As DateTime


        ' The default range starts on day 1 of the current month, so on the 15th the range runs
        ' from the 1st through today.
        tNow = DateSerial(Year(Today), Month(Today), 1)
        With Me

            .txtTranDate1_ad.Value = tNow 'tranDate
            .txtPayDate1_ad.Value = tNow
            .txtTranDate2_ad.Value = Today 'tranDate
            .txtPayDate2_ad.Value = Today
            .ckFee_Type_One.Checked = True
            .ckAccByMonth.Checked = True
            .ckItem.Checked = False
            .seqnoRB.Checked = False
            .subcostRB.Checked = False
            .itemRB.Checked = False
            .manageRB.Checked = False
            .chkHsgBase.Checked = False
            .itemRB.Checked = False
            .ckAllBank.Checked = True
            .chkBidNo.Checked = False
            .chkTotOwnRate.Checked = False
            .ckSumByBank.Checked = True
            .ckDetail.Checked = False
            .txtAccDefine_ad.Text = ""
            .Txt_Show_Rptno1.Text = ""
            .txtAmtN1.Text = ""
            .txtAmtN2.Text = ""
            .Txt_Show_Rptno2.Text = ""

        End With
        ' The chart is rebuilt once, after every control holds its default.
        RefreshChart(GetChartData())
    End Sub
End Class
