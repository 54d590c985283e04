' Event handlers for a report form comparing income results with the previous month and the
' previous year, handing the real work to helpers such as Show_Data, Change_Period and the grid
' export routines. Loading logs a start entry, initialises and positions the form, then enables
' scrolling. Closing logs an end entry and may rebuild the form XML. The query and date-step
' handlers all go through Show_Data, and the copy, select and export menu items act on seekGrid.
Partial Public Class Frm_Income_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Income_Period_Compare_Stat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Icon = Frm_Main.Icon

            ' The module key comes from Get_module_name(Me.Name), the same call FormClosed uses,
            ' so start and end entries are written under one key.
            sys_log.Insert(sys_log.Get_module_name(Me.Name), "보고서 >> 전월 및 전년 수입실적 비교" & "-프로그램 시작")

            ' An exception from any step in this block is caught below and shown as a message, and
            ' the form still opens.
            Call Init_Controls()

            Call Init_Form_Position(Me)
            Me.AutoScroll = True

            ' Each panel of SplitContainer3 scrolls on its own, so content larger than a panel
            ' stays reachable.
            Dim sc As SplitContainer = SplitContainer3
            sc.Panel1.AutoScroll = True
            sc.Panel2.AutoScroll = True
            sc = Nothing
        Catch ex As Exception
            MsgBox("Frm_Income_Period_Compare_Stat_Load:" & ex.Message, MsgBoxStyle.Exclamation, Gn_AppName)
        End Try


    End Sub

    Private Sub Frm_Income_Period_Compare_Stat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        sys_log.Insert(sys_log.Get_module_name(Me.Name), "보고서 >> 전월 및 전년 수입실적 비교" & "-프로그램 종료")

        ' Create_Form_XML runs only while the global IsRegenerateSysLog flag is set.
        If IsRegenerateSysLog Then
            Call Create_Form_XML()
        End If
    End Sub

    ''' <summary>
    ''' Bound to CmdClose.Click; closing the form raises FormClosed, which writes the end log entry.
    ''' </summary>
    Private Sub LINK_DataAccess1_EventClose(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bound to CmdQuery.Click rather than to a date picker's change event.
    ''' </summary>
    Private Sub udtStartDate_ValueChanged(sender As Object, e As EventArgs) Handles CmdQuery.Click
        Show_Data()
    End Sub

    Private Sub UltraButton1_Click(sender As Object, e As EventArgs)
        ' The picker's date steps back one day. Show_Data is then called explicitly to refresh for
        ' the new period.
        Dim arg_string As Object = Udt_P_YM.Value
        ' CDate converts the picker's Object value. Stepping back from the first of a month lands
        ' on the previous month's last day, so the shown period can cross a month boundary.
        Udt_P_YM.Value = CDate(arg_string).AddDays(-1)
        Show_Data()
    End Sub

    Private Sub UltraButton2_Click(sender As Object, e As EventArgs)
        ' Same step as the back button, one day forward.
        Dim arg_string As Object = Udt_P_YM.Value
        Udt_P_YM.Value = CDate(arg_string).AddDays(1)
        Show_Data()
    End Sub


    Private Sub 데이터복사ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuCopy.Click
        seekGrid.Copy()
    End Sub

    Private Sub 모두선택ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        seekGrid.SelectAll()
    End Sub

    Private Sub 엑셀로내보내기ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StripMenuExport.Click
        Call Export_Excel(seekGrid)
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs)
        Call Print_Grid(seekGrid)
    End Sub
    Private Sub ToolStripMenuItem30_Click(sender As System.Object, e As System.EventArgs) Handles StripMenuSaveAs.Click
        Call Export_Document(seekGrid)
    End Sub

    Private Sub DataViewTextMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub DataViewTableMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub


    ''' <summary>
    ''' All three period combos share Change_Period, so each reacts the same way.
    ''' </summary>
    Private Sub ComboBoxX_ed_p_Y_EditValueChanged(sender As Object, e As EventArgs)
        Call Change_Period()
    End Sub
    Private Sub ComboBoxX_ed_p_Q_EditValueChanged(sender As Object, e As EventArgs)
        Call Change_Period()
    End Sub
    Private Sub ComboBoxX_ed_p_M_EditValueChanged(sender As Object, e As EventArgs)
        Call Change_Period()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles CmdOutFile.Click
        ' Frm_ProcessBar is the default form instance. OutObj and vsgrid are set before
        ' Show_ProcessBar, and clearing the local variable leaves that instance intact.
        Dim grid_obj_Frm As Frm_ProcessBar
        grid_obj_Frm = Frm_ProcessBar
        grid_obj_Frm.OutObj = Panel_Output
        grid_obj_Frm.vsgrid = UltraGrid1
        Call Show_ProcessBar(Frm_ProcessBar)
        grid_obj_Frm = Nothing
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs)
        ' Print_Form gets both the result grid and the chart, with the same report title used in
        ' the log entries.
        Call Print_Form(Me, Grid_Result, Chart_Result, "보고서 >> 전월 및 전년 수입실적 비교")
    End Sub


End Class
