' Provides the event handlers for a statistics comparison form with a chart and a result grid. On
' load it logs the opening, sizes the layout, restores saved control state and turns on scrolling.
' On close it logs the closing and saves control state only when Save_Flag is set. Buttons and
' menu items rerun the query, shift the start date, recompute the statistics, view the data as
' text or a table, copy or print the chart, and export to Excel through the progress bar form.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_PI_Compare_Stat
    Inherits System.Windows.Forms.Form

    Private Sub Frm_PI_Compare_Stat_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon

            ' Records the opening action under this form's module name before any setup runs.
            Call MODULES.Insert(MODULES.Get_module_name(Me.Name), "開啟視窗")

            ' Layout is sized first, and saved control values are restored afterwards.
            Call Forms_Resize()

            Call load_control(Me)

            Me.AutoScroll = True

            '緩閃
            Dim objsc As SplitContainer
            objsc = SplitContainer2
            ' Both panels of SplitContainer2 scroll, so content larger than a panel can still be
            ' reached.
            objsc.Panel1.AutoScroll = True
            objsc.Panel2.AutoScroll = True
            objsc = Nothing
            '緩閃

        Catch ex As Exception
            ' Any failure during load is shown in a message box, and the form still opens.
            MsgBox("Stat_PI Error :" & ex.Message, MsgBoxStyle.Exclamation, "錯誤訊息視窗")
        End Try
    End Sub

    Private Sub Frm_PI_Compare_Stat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim lc_bag As Boolean

        Call MODULES.Insert(MODULES.Get_module_name(Me.Name), "關閉視窗")

        ' When Save_Flag is False, closing only logs the event and control state is not saved.
        lc_bag = Save_Flag

        If Not lc_bag Then
            Exit Sub
        End If

        Call save_control()
    End Sub

    Private Sub Bt_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Bt_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        Call Show_Data()
    End Sub

    Private Sub Bt_Date_S_M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mc_val

        mc_val = T_Dt_S.Value
        ' CDate turns the untyped value back into a date. The start date moves back one day, and
        ' then the query reruns.
        T_Dt_S.Value = CDate(mc_val).AddDays(-1)

        Call Show_Data()

    End Sub

    Private Sub Bt_Date_S_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mc_val

        mc_val = T_Dt_S.Value
        T_Dt_S.Value = CDate(mc_val).AddDays(1)

        Call Show_Data()

    End Sub

    Private Sub Copy_LS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        CHART_Screen.Copy()
    End Sub

    Private Sub SelectAll_LS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        CHART_Screen.SelectAll()
    End Sub

    Private Sub RConnect_LS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call COMMON.Print(CHART_Screen)
    End Sub

    Private Sub RConPound_LS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Call COMMON.OpenPrintSetting(CHART_Screen)
    End Sub

    Private Sub WordPad_LS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call COMMON.FastPrint(CHART_Screen)
    End Sub

    Private Sub Bt_Data_Text_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        Call DataViewText()
    End Sub

    Private Sub Bt_Data_Tabl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        Call DataViewTable()
    End Sub


    Private Sub Check5_Stat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The four checkbox handlers only recompute statistics through Show_Stat_Data and do not
        ' run a full query.
        Call Show_Stat_Data()
    End Sub

    Private Sub Check2_Stat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Show_Stat_Data()
    End Sub

    Private Sub Check10_Stat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Show_Stat_Data()
    End Sub

    Private Sub Check20_Stat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Show_Stat_Data()
    End Sub

    Private Sub Bt_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOutFile.Click
        Dim HX As Frm_ProcessBar

        HX = Frm_ProcessBar
        ' The result sheet and grid are set on the progress bar form before the export reads them.
        HX.OutObj = SS_Result
        HX.vsgrid = vs_Grid

        Call COMMON.ExportExcel(Frm_ProcessBar)

        ' Clearing the local reference does not close or dispose the progress bar form.
        HX = Nothing
    End Sub

End Class
