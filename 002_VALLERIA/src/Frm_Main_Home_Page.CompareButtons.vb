' Handles interaction and navigation on the home form. Hovering over the price chart restyles the
' point under the cursor and shows a hand cursor, and clicking marks one point or clears the marks
' through each point's custom properties. The tab and 2D/3D radio handlers redraw either the year
' comparison or the month comparison through Draw_Comm_Compare_Outcome, fed by the three fields.
' Entry 0 of OtherCostItemCount belongs to the year view and entry 1 to the month view. The
' remaining handlers export a chart, or open the diary, holiday and bank-save forms after
' permission checks that stop at the first refusal.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source data for the year comparison, passed unchanged to each year redraw below.
    ''' </summary>
    Private Comm_Year_Month_Day_Compare_Source_Array As Object(,)
    Private Comm_Month_Day_Compare_Source_Array As Object(,)
    ''' <summary>
    ''' Read with CDbl at index 0 for the year view and index 1 for the month view, so it needs two
    ''' convertible entries before any redraw can run.
    ''' </summary>
    Private OtherCostItemCount As Object()

    Private Sub Pic_MouseClick(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart.MouseClick

        Dim p As DataPoint
        Dim s As Object
        Dim result As HitTestResult

        ' Hit-tests the price chart at the mouse position. A PointIndex below zero means no point
        ' or legend item was hit, so nothing changes.
        result = Comm_Year_Month_Day_Price_Chart.HitTest(e.X, e.Y)
        If result.PointIndex < 0 Then
            Exit Sub
        End If

        s = result.ChartArea
        If s Is Nothing Then
            s = result.Series
        End If

        If result.PointIndex < 0 Then
            Exit Sub
        End If

        If s Is Nothing Then
            Exit Sub
        End If

        ' Records whether the hit point already holds "CLICKED" before the loop below wipes every
        ' point's custom properties.
        Dim collection_is_full As Boolean
        If Comm_Year_Month_Day_Price_Chart.Series(0).Points(result.PointIndex).CustomProperties = "CLICKED" Then
            collection_is_full = True
        Else
            collection_is_full = False
        End If

        For Each p In Comm_Year_Month_Day_Price_Chart.Series(0).Points
            p.CustomProperties = ""
        Next

        ' When it did, the wipe is the whole effect and no point stays marked. Otherwise the hit
        ' point is marked below if it is a data point or a legend item.
        If collection_is_full Then
            Exit Sub
        End If

        If result.ChartElementType = ChartElementType.DataPoint Then
            p = Comm_Year_Month_Day_Price_Chart.Series(0).Points(result.PointIndex)
            p.CustomProperties = STR_CHART_DATAPOINT_COLLECTED
        End If

        ' A legend-item hit marks the point at the same index with a resource string instead of
        ' STR_CHART_DATAPOINT_COLLECTED.
        If result.ChartElementType = ChartElementType.LegendItem Then
            p = Comm_Year_Month_Day_Price_Chart.Series(0).Points(result.PointIndex)
            p.CustomProperties = String_Resource.Get_String(590544)
        End If
    End Sub

    Private Sub Pic_MouseMove(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart.MouseMove

        Dim p As DataPoint
        Dim s As Object
        Dim result As HitTestResult

        result = Comm_Year_Month_Day_Price_Chart.HitTest(e.X, e.Y)

        ' Series(0) is indexed below, so a chart with no series is left alone.
        If Comm_Year_Month_Day_Price_Chart.Series.Count < 1 Then Exit Sub

        s = result.ChartArea
        If s Is Nothing Then
            s = result.Series
        End If
        If s Is Nothing Then
            Exit Sub
        End If

        If result.PointIndex < 0 Then
            Exit Sub
        End If

        ' Every point is reset to the plain style first, so only the hovered point stays
        ' highlighted. For example, moving from point 2 to point 5 restores point 2 and highlights
        ' point 5.
        For Each p In Comm_Year_Month_Day_Price_Chart.Series(0).Points
            p.BackSecondaryColor = Color.Black
            p.BackHatchStyle = ChartHatchStyle.None
            p.BorderWidth = 1
        Next

        ' Legend items are treated like data points and highlight the point at the same index.
        If result.ChartElementType = ChartElementType.DataPoint Or result.ChartElementType = ChartElementType.LegendItem Then
            Me.Cursor = Cursors.Hand
            p = Comm_Year_Month_Day_Price_Chart.Series(0).Points(result.PointIndex)
            p.BackSecondaryColor = Color.White
            p.BackHatchStyle = ChartHatchStyle.Percent25
            p.BorderWidth = 2
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Although wired to the finance tab's SelectedIndexChanged, this reads
    ''' tb_Month_Day_Compare_Tab instead. Index 1 redraws the year comparison in green, index 2
    ''' redraws the month comparison in red, and any other index draws nothing. Failures, such as a
    ''' non-numeric OtherCostItemCount entry, are reported in a message box.
    ''' </summary>
    Private Sub Comm_Year_Month_Day_Comprise_Outcome_Button_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles tabFinanceHome.SelectedIndexChanged
        Try
            With tb_Month_Day_Compare_Tab
                If .SelectedIndex = 1 Then
                    Draw_Comm_Compare_Outcome(Comm_Year_Month_Day_Price_Chart, Comm_Year_UC, Comm_Year_Month_Day_Compare_Source_Array, String_Resource.Get_String(590578), Tab_Year_Month_Day_Compare_Year, CDbl(OtherCostItemCount(0)), Color.Green)
                ElseIf .SelectedIndex = 2 Then
                    Draw_Comm_Compare_Outcome(Comm_Month_UC, Comm_Month_Day_UC, Comm_Month_Day_Compare_Source_Array, String_Resource.Get_String(590592), Tab_Year_Month_Day_Compare_Month, CDbl(OtherCostItemCount(1)), Color.Red)
                End If
            End With
        Catch ex As Exception
            MsgBox(String_Resource.Get_String(590606) & ex.Message(), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, String_Resource.Get_String(590642))
        End Try

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is checked and when it is unchecked, so each
    ''' toggle redraws the year chart. Exceptions from the draw call are not caught here.
    ''' </summary>
    Private Sub Comm_Month_Day_Comprise_Outcome_Button_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles rb2D.CheckedChanged
        Draw_Comm_Compare_Outcome(Comm_Year_Month_Day_Price_Chart, Comm_Year_UC, Comm_Year_Month_Day_Compare_Source_Array, String_Resource.Get_String(590658), Tab_Year_Month_Day_Compare_Year, CDbl(OtherCostItemCount(0)), Color.Green)
    End Sub

    Private Sub Comm_Day_Comprise_Outcome_Button_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles rb3D.CheckedChanged
        Draw_Comm_Compare_Outcome(Comm_Year_Month_Day_Price_Chart, Comm_Year_UC, Comm_Year_Month_Day_Compare_Source_Array, String_Resource.Get_String(590672), Tab_Year_Month_Day_Compare_Year, CDbl(OtherCostItemCount(0)), Color.Green)
    End Sub

    ''' <summary>
    ''' Month-view counterpart of the two handlers above, using OtherCostItemCount(1) and red.
    ''' </summary>
    Private Sub Comm_Day_Comprise_MomthOutcome_Button_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles rb2D_1.CheckedChanged
        Draw_Comm_Compare_Outcome(Comm_Month_UC, Comm_Month_Day_UC, Comm_Month_Day_Compare_Source_Array, String_Resource.Get_String(590686), Tab_Year_Month_Day_Compare_Month, CDbl(OtherCostItemCount(1)), Color.Red)
    End Sub

    Private Sub Comm_Day_Comprise_DayOutcome_Button_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles rb3D_1.CheckedChanged
        Draw_Comm_Compare_Outcome(Comm_Month_UC, Comm_Month_Day_UC, Comm_Month_Day_Compare_Source_Array, String_Resource.Get_String(590700), Tab_Year_Month_Day_Compare_Month, CDbl(OtherCostItemCount(1)), Color.Red)
    End Sub

    ''' <summary>
    ''' Exports the year price chart under the diary title; the next handler exports the month
    ''' control under the same title.
    ''' </summary>
    Private Sub Calendar_Diary_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles cmdOutputChart.Click
        Form_Helper.Output_Control(CalendarDiary_Title, Comm_Year_Month_Day_Price_Chart)
    End Sub

    Private Sub Diary_in_comm_month_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles cmdOutputChart1.Click
        Form_Helper.Output_Control(CalendarDiary_Title, Comm_Month_UC)
    End Sub

    ''' <summary>
    ''' Three gates run in order, and the first failure stops the handler. They are general
    ''' modify/add permission, which also calls Unauthorized_Operation, then product registration,
    ''' then the per-form right looked up by the form's Name.
    ''' </summary>
    Private Sub Calendar_Diary_Clicked(ByVal d As Object, ByVal e As System.EventArgs) Handles lblDiary.Click
        If ModifyOrAddPermission() = False Then
            MsgBox(UNAUTHORIZED_ENTER_MODULE, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, UNAUTHORIZED_ADD_OR_ENTER_MODULE)
            Unauthorized_Operation()
            Exit Sub
        End If

        If License_Info.Product_Is_Registration() = False Then
            MsgBox(I_AM_ALHPA_PRODUCT, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, PRODUCT_Is_NOT_REGISTRation)
            Exit Sub
        End If

        If Login_User.User_Operation_Allowed(Frm_Calendar_Diary.Name) = False Then
            MsgBox(NO_CALENDATAR_NOTE_PERMISSION, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, NO_CALENDATAR_NOTE_PERMISSION_DO_IT)

            Exit Sub
        End If

        Form_Helper.Show_Child_Form(Frm_Calendar_Diary)

    End Sub

    ''' <summary>
    ''' Uses the same gating as the diary label, but without the registration check.
    ''' </summary>
    Private Sub Frm_Holiday_View_Click(ByVal d As Object, ByVal e As EventArgs) Handles lblHoliday.Click

        If ModifyOrAddPermission() = False Then
            MsgBox(UNAUTHORIZED_ENTER_MODULE, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, UNAUTHORIZED_ADD_OR_ENTER_MODULE)
            Unauthorized_Operation()
            Exit Sub
        End If

        If Login_User.User_Operation_Allowed(Frm_Holiday_View.Name) = False Then
            MsgBox(NO_HOLIDAY_PERMISSION, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, NO_HOLIDAY_PERMISSION_DO_IT)
            Exit Sub
        End If

        Form_Helper.Show_Child_Form(Frm_Holiday_View)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where attached with AddHandler. After the same two
    ''' gates as the holiday label, it calls Path_Begin and opens the bank-save manager as a modal
    ''' dialog.
    ''' </summary>
    Private Sub mf_LinkClicked(ByVal d As Object, ByVal e As LinkLabelLinkClickedEventArgs)

        If ModifyOrAddPermission() = False Then
            MsgBox(UNAUTHORIZED_ENTER_MODULE, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, UNAUTHORIZED_ADD_OR_ENTER_MODULE)
            Unauthorized_Operation()
            Exit Sub
        End If

        If Login_User.User_Operation_Allowed(Frm_Bank_Save_Mgr.Name) = False Then
            MsgBox(MODIFY_BANK_SAVE_TYPE_NO_PERMISSION, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, NO_BANK_SAVE_MODIFY_PERMISSION_DO_IT)
            Exit Sub
        End If

        Path_Begin()

        ' The dialog is filled before it is shown, as Show_Dialog_Form returns only when it closes.
        With Frm_Bank_Save_Mgr
            .ClearContentSelected()
            .Lbl_Save_Type.Text = UNAUTHORIZED_ADD_PAY_TYPE
            .Lbl_Account.Text = String_Resource.Get_String(591192)
            .GetDataFromDb()
        End With

        Form_Helper.Show_Dialog_Form(Frm_Bank_Save_Mgr)
    End Sub

End Class
