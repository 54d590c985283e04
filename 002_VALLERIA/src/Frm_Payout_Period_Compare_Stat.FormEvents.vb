' Event handlers for a statistics window. Loading logs an entry, reads settings, splits the layout
' and turns on scrolling, and closing logs another entry. The query button and the two day-step
' handlers all lead to Show_Data. The numeric and combo handlers redraw through SheetShow_Graphic,
' the context-menu handlers act on the rtbPrint1 rich text box, and the export button hands the
' output target and grid to a progress form.
Imports System.Data.OleDb
Imports ADODB
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_Payout_Period_Compare_Stat
    Inherits Form

    Private Sub subFrm_Local_CanShu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon

            '写入数据库
            Sj_Heart_Yh.Insert(Sj_Heart_Yh.Get_module_name(Me.Name), G9.Get(665856))

            Call SYS_GET_INI()

            GLUI.Split(Me)

            Me.AutoScroll = True '双滚动条
            With SplitMainArea
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True '双滚动条
            End With
        Catch ex As Exception
            ' Any failure in the load steps lands here, so the form still opens but every step
            ' after the failing one is skipped; for example, if SYS_GET_INI throws, the split
            ' layout and scrolling are never applied.
            MsgBox(G9.Get(665864) + ex.Message, MsgBoxStyle.Exclamation, G9.Get(665900))
        End Try
    End Sub

    Private Sub Frm_Local_BingQu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        '写入数据库
        Sj_Heart_Yh.Insert(Sj_Heart_Yh.Get_module_name(Me.Name), G9.Get(665916))
        ' The closing entry is written on every close, while the extra GLUI.Show_Heart call runs
        ' only when bExit is set.
        If bExit Then
            GLUI.Show_Heart()
        End If
    End Sub

    Private Sub 关闭ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub BtnDataQuery_Click(sender As Object, e As EventArgs) Handles CmdQuery.Click
        Show_Data()
    End Sub


    Private Sub TmpToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim bian_liang As Object

        bian_liang = dtpDate.Value
        ' The picker moves back one day before Show_Data refreshes, for example from 2 March to 1
        ' March; a date below the picker's MinDate makes this assignment throw.
        dtpDate.Value = CDate(bian_liang).AddDays(-1)
        Show_Data()
    End Sub

    Private Sub TmpToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        Dim bian_liang As Object

        bian_liang = dtpDate.Value
        dtpDate.Value = CDate(bian_liang).AddDays(1)
        Show_Data()
    End Sub


    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuCopy.Click
        rtbPrint1.Copy()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbPrint1.SelectAll()
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs)
        UiTool.Cut(rtbPrint1)
    End Sub

    Private Sub FontToolStripMenuItem_Click(sender As Object, e As EventArgs)
        UiTool.SetFont(rtbPrint1)
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles menu_PageSetup.Click
        UiTool.PageSetup(rtbPrint1)
    End Sub

    Private Sub DataViewTextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub DataViewTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub


    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs)
        SheetShow_Graphic()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs)
        SheetShow_Graphic()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs)
        SheetShow_Graphic()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles CmdOutFile.Click

        Dim locXm As Frm_ProcessBar
        ' Assigning the class name gives Visual Basic's default form instance, so OutObj and
        ' vsgrid are set on the very instance that UiTool.WaitForm receives; clearing locXm
        ' afterwards drops only the local reference.
        locXm = Frm_ProcessBar
        locXm.OutObj = ctlOutObj
        locXm.vsgrid = dataGridView1
        UiTool.WaitForm(Frm_ProcessBar)
        locXm = Nothing
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs)
        GLUI.OutFile(Me, dGV_Main, txtTitle, G9.Get(665924))
    End Sub

End Class
