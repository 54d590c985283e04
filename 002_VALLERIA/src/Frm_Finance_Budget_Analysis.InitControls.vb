Imports VALLERIA.cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh
Imports VALLERIA.d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC
Partial Public Class Frm_Finance_Budget_Analysis
    Inherits Form

    Dim curPosMouse As Double

    Private Sub ChartAxisScrolling()
        ' Keep the cursor between 0 and 75 before moving the view, so the view never follows it
        ' past that range.
        If Chart.ChartAreas(zbPxagZoIwl(414848)).CursorX.Position < 0 Then
            Chart.ChartAreas(zbPxagZoIwl(414864)).CursorX.Position = 0
        ElseIf Chart.ChartAreas(zbPxagZoIwl(414880)).CursorX.Position > 75 Then
            Chart.ChartAreas(zbPxagZoIwl(414896)).CursorX.Position = 75
        End If
        ' Shift the visible window just enough to bring the cursor back in: with view position 10
        ' and size 20, a cursor at 35 moves the position to 15.
        If Chart.ChartAreas(zbPxagZoIwl(414912)).CursorX.Position < Chart.ChartAreas(zbPxagZoIwl(414928)).AxisX.ScaleView.Position Then
            Chart.ChartAreas(zbPxagZoIwl(414944)).AxisX.ScaleView.Position = Chart.ChartAreas(zbPxagZoIwl(414960)).CursorX.Position
        ElseIf Chart.ChartAreas(zbPxagZoIwl(414976)).CursorX.Position > Chart.ChartAreas(zbPxagZoIwl(414992)).AxisX.ScaleView.Position + Chart.ChartAreas(zbPxagZoIwl(415008)).AxisX.ScaleView.Size Then
            Chart.ChartAreas(zbPxagZoIwl(415024)).AxisX.ScaleView.Position = Chart.ChartAreas(zbPxagZoIwl(415040)).CursorX.Position - Chart.ChartAreas(zbPxagZoIwl(415056)).AxisX.ScaleView.Size
        End If
    End Sub

    Private Sub Chart_KeyDown(e As KeyEventArgs)
        Dim CurPos As System.Windows.Forms.DataVisualization.Charting.Cursor
        If (e.KeyCode = Keys.Right) Then
            CurPos = Chart.ChartAreas(zbPxagZoIwl(415072)).CursorX
            CurPos.Position += Chart.ChartAreas(zbPxagZoIwl(415088)).CursorX.Interval
        ElseIf (e.KeyCode = Keys.Left) Then
            CurPos = Chart.ChartAreas(zbPxagZoIwl(415104)).CursorX
            CurPos.Position -= Chart.ChartAreas(zbPxagZoIwl(415120)).CursorX.Interval
        End If
        ' This runs for every key, not only the arrows, so the clamp and selection reset always
        ' apply.
        ChartAxisScrolling()
        ' Read after the clamp, so the stored position is never outside 0 to 75.
        Me.curPosMouse = Chart.ChartAreas(zbPxagZoIwl(415136)).CursorX.Position
        ' NaN on both ends clears any highlighted range once the cursor moves.
        Chart.ChartAreas(zbPxagZoIwl(415152)).CursorX.SelectionStart = Double.NaN
        Chart.ChartAreas(zbPxagZoIwl(415168)).CursorX.SelectionEnd = Double.NaN
    End Sub

#Region "DataBase"
    Private Sub LoadItemCombo()
        Dim ArrList() As Object
        Dim Sep As String
        Dim SqlStr As String
        Dim StrList As String
        Try
            Dim pCombo As ComboBox = Cmb_Item
            StrList = ""
            Sep = zbPxagZoIwl(415184)
            SqlStr = zbPxagZoIwl(415190)
            s8uxIuTcCe2 = Qfwx3NuOw8n.QueryExt(SqlStr)
            If s8uxIuTcCe2.EOF Then
                s8uxIuTcCe2.Close()
                s8uxIuTcCe2 = Nothing
                Qfwx3NuOw8n.DbDisconnect()
                ArrList = Split("", Sep)
                With pCombo
                    .BeginUpdate()
                    .DataSource = ArrList
                    .EndUpdate()
                End With
                Exit Sub
            End If
            Do While Not s8uxIuTcCe2.EOF
                ' Each value is prefixed with the separator, so the split list starts with an
                ' empty item.
                StrList = StrList & (Sep & s8uxIuTcCe2.Fields(0).Value)
                s8uxIuTcCe2.MoveNext()
            Loop
            s8uxIuTcCe2.Close()
            s8uxIuTcCe2 = Nothing
            Qfwx3NuOw8n.DbDisconnect()
            ArrList = Split(StrList, Sep)
            With pCombo
                .BeginUpdate()
                .DataSource = ArrList
                .EndUpdate()
            End With
        Catch ex As Exception
            MsgBox(zbPxagZoIwl(415530) + ex.Message, MsgBoxStyle.Exclamation, zbPxagZoIwl(415566))
        End Try
    End Sub

#End Region

    Private Sub InitControls()
        '对控件属性初始化
        With Me
            ' Six months back; DateAdd moves a 31st to the last day of a shorter month.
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
        ' Drawn last so the chart uses the reset options above.
        ShowBudgetChart(CStr(GetSelectedPeriod()))
    End Sub

End Class
