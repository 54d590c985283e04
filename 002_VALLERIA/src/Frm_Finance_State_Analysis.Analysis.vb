' This form lets the user choose a period and see a finance analysis for it. On load it logs the
' open and fills the two period combo boxes. It then runs the analysis through the shared
' cls_Finance_State_Analysis object. Ratios go into text boxes as percentages, amounts go in as
' money, and cash-flow rows fill DataGridView_Display. The grid and RichTextBox_Display share one
' area, and exactly one of them is visible at a time. The text view is built from the grid's
' current contents.
Partial Public Class Frm_Finance_State_Analysis
    Inherits Form

#Region "报告分析表"

    ''' <summary>
    ''' 分析财务状况
    ''' </summary>
    Private Sub Analysis_Financial_State()
        ' These hold the raw combo box text, which may be empty after CmdClear. Both data calls
        ' receive the same pair, so the text boxes and the grid always describe the same period.
        Dim f_time As Object
        Dim t_time As Object
        f_time = cmbFTime.Text
        t_time = cmbTTime.Text
        ' The main form's progress bar is set to 1 here and jumps straight to 10 at the end. It is
        ' then hidden and reset to 1 so the next run starts from the minimum.
        Frm_Main.pgbMain.Minimum = 1
        Frm_Main.pgbMain.Maximum = 10
        Frm_Main.pgbMain.Visible = True
        Frm_Main.pgbMain.Value = 1
        ' cfa refers to the shared cls_Finance_State_Analysis object, not a new one. Setting cfa
        ' to Nothing at the end clears only this local variable.
        Dim cfa As clsFinanceStateAnalysis
        cfa = cls_Finance_State_Analysis
        ' Every property read below is read after this call, so the displayed figures come from
        ' this load.
        cfa.Get_Finance_Analysis_Asset_Debt_Data(f_time, t_time, 1)

        ' Ratios use FormatPercent with 4 decimals, which multiplies by 100. For example, 0.12345
        ' shows as about "12.3450%". Amounts use Format_Money with 2 decimals.
        txtLive_Presure_Proportion.Text = FormatPercent(cfa.Live_Presure_Proportion, 4)

        txtPreparation_Cash_Proportion.Text = FormatPercent(cfa.Preparation_Cash_Proportion, 4)

        txtIncome_Financing_Proportion.Text = FormatPercent(cfa.Income_Financing_Proportion, 4)

        txtSave_Rate.Text = FormatPercent(cfa.Save_Rate, 4)

        txtDebt_Assets_Proportion.Text = FormatPercent(cfa.Debt_Assets_Proportion, 4)

        txtLive_Save.Text = Format_Money(cfa.Live_Save, 2)

        txtFixed_Save.Text = Format_Money(cfa.Fixed_Save, 2)

        txtOther_Save.Text = Format_Money(cfa.Other_Save, 2)

        txtPossess_Owe.Text = Format_Money(cfa.Possess_Owe, 2)

        txtFixed_Book_Value.Text = Format_Money(cfa.Fixed_Book_Value, 2)

        txtLive_Save_p.Text = FormatPercent(cfa.Live_Save_p, 4)

        txtFixed_Save_p.Text = FormatPercent(cfa.Fixed_Save_p, 4)

        txtOther_Save_p.Text = FormatPercent(cfa.Other_Save_p, 4)

        txtPossess_Owe_p.Text = FormatPercent(cfa.Possess_Owe_p, 4)

        txtFixed_Book_Value_p.Text = FormatPercent(cfa.Fixed_Book_Value_p, 4)

        txtCash.Text = Format_Money(cfa.Cash, 2)

        txtAsset_Sum.Text = Format_Money(cfa.Asset_Sum, 2)

        txtCash_p.Text = FormatPercent(cfa.Cash_p, 4)

        txtNet_Asset.Text = Format_Money(cfa.Net_Asset, 2)

        txtNet_Asset_Total_Asset_Proportion.Text = FormatPercent(cfa.Net_Asset_Total_Asset_Proportion, 4)

        txtNet_Value_Increase_Rate.Text = FormatPercent(cfa.Net_Value_Increase_Rate, 4)

        txtOwe_Bank.Text = Format_Money(cfa.Owe_Bank, 2)

        txtOwe_Credit_Card.Text = Format_Money(cfa.Owe_Credit_Card, 2)

        txtOwe_Cash.Text = Format_Money(cfa.Owe_Cash, 2)

        txtOwe_Bank_p.Text = FormatPercent(cfa.Owe_Bank_p, 4)

        txtOwe_Credit_Card_p.Text = FormatPercent(cfa.Owe_Credit_Card_p, 4)

        txtOwe_Cash_p.Text = FormatPercent(cfa.Owe_Cash_p, 4)

        txtDebt_Sum.Text = Format_Money(cfa.Debt_Sum, 2)

        ' The cash-flow rows fill the grid after the text boxes are set.
        cfa.Get_Cash_Flow_Data(DataGridView_Display, f_time, t_time)
        Dim dgv As DataGridView
        dgv = DataGridView_Display
        Dim i As Object
        ' Every column is made NotSortable, so clicking a header cannot reorder the rows. The text
        ' view later reads the grid in its displayed order.
        For i = 0 To dgv.ColumnCount - 1
            dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dgv = Nothing
        Display_Operation.Set_Number_Right_Display(DataGridView_Display, 1, 2)
        Display_Operation.Set_Number_Right_Display(DataGridView_Display, 4, 5)
        cfa = Nothing
        Frm_Main.pgbMain.Value = 10
        Frm_Main.pgbMain.Visible = False
        Frm_Main.pgbMain.Value = 1
    End Sub

    ''' <summary>
    ''' 刷新分析数据
    ''' </summary>
    Private Sub Refresh_Analysis_Data()
        ' The refresh first selects the tab at index 1 and switches to the grid view, then runs
        ' the analysis.
        TabControl_State_Analysis.SelectTab(1)
        DataViewTable()
        Analysis_Financial_State()
    End Sub

    ''' <summary>
    ''' 加载分析日期
    ''' </summary>
    Private Sub LoadDateStageTimeMonthButtenStateAnalysis()
        Dim arr_title() As Object
        Dim cmb_time As ComboBox

        ' Both combo boxes must be filled before Refresh_Analysis_Data runs, because the analysis
        ' reads their text.
        Load_Year_ComboBox(cmbFTime)
        cmb_time = cmbTTime
        ' BeginUpdate and EndUpdate suspend repainting while the data source is bound.
        cmb_time.BeginUpdate()
        ' The leading "~" makes Split return five items: an empty first item (no quarter) and
        ' the quarters 1 to 4.
        arr_title = Split("~1~2~3~4", "~")
        cmb_time.DataSource = arr_title
        cmb_time.EndUpdate()
        cmb_time = Nothing
    End Sub

    ''' <summary>
    ''' 数据表格显示
    ''' </summary>
    Public Sub DataViewTable()
        ' DataViewTable and DataViewText always set the two controls to opposite states.
        DataGridView_Display.Visible = True
        RichTextBox_Display.Visible = False
    End Sub

    ''' <summary>
    ''' 文本显示
    ''' </summary>
    Public Sub DataViewText()
        DataGridView_Display.Visible = False
        RichTextBox_Display.Visible = True
        Try
            ' The text is built from the grid, so it reflects whatever the last analysis loaded.
            ' The text box is already visible before this call, so it stays shown even if building
            ' fails. The error message then appears in a box instead of propagating.
            Display_Operation.GetDailyDisplayTextContent(RichTextBox_Display, DataGridView_Display, -1, -1)
        Catch ex As Exception
            MsgBox("" + ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' 关闭窗体
    ''' </summary>
    Private Sub Button_button_util_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 清空时间
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles CmdClear.Click
        ' The next refresh passes these empty strings to the analysis unchanged.
        cmbFTime.Text = ""
        cmbTTime.Text = ""
    End Sub

    ''' <summary>
    ''' 关闭窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Frm_Income_State_Analysis_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The same log call, with the module name and empty text, runs on both load and close.
        Module_Log.Insert(Module_Log.Get_module_name(Me.Name), "")
    End Sub
    ''' <summary>
    ''' 窗体加载
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Frm_Income_State_Analysis_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The order matters: log first, then fill the combo boxes, then run the analysis that
        ' reads them.
        Module_Log.Insert(Module_Log.Get_module_name(Me.Name), "")
        LoadDateStageTimeMonthButtenStateAnalysis()
        Refresh_Analysis_Data()
    End Sub

    ''' <summary>
    ''' 复制
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub tmiCopy_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuCopy.Click
        RichTextBox_Display.Copy()
    End Sub
    ''' <summary>
    ''' 全选
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub tmiSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        RichTextBox_Display.SelectAll()
    End Sub
    ''' <summary>
    '''  新建
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Item_New_Click(sender As System.Object, e As System.EventArgs)
        ' This handler and the print and print-preview handlers below act only on
        ' RichTextBox_Display, so they use the text view's content.
        NewTable4(RichTextBox_Display)
    End Sub
    ''' <summary>
    ''' 打印
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Item_Print_Click(sender As System.Object, e As System.EventArgs)
        PrintTable4(RichTextBox_Display)
    End Sub

    ''' <summary>
    ''' 打印预览
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ItemPrintView_Click(sender As System.Object, e As System.EventArgs)
        PrintView(RichTextBox_Display)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on a click of the ContextTableView menu item. The one
    ''' below works the same way for ContextTextView.
    ''' </summary>
    Private Sub DataGridView1_Current_State_Analysis_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub
    Private Sub DataGridView2_Current_State_Analysis_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    ''' <summary>
    ''' CmdRefresh reruns the analysis without changing the selected tab, unlike
    ''' Refresh_Analysis_Data.
    ''' </summary>
    Private Sub Tabpage_Data_State_Analysis_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles CmdRefresh.Click
        DataViewTable()
        Analysis_Financial_State()
    End Sub


    ''' <summary>
    ''' This handler and the three below are identical. Each passes BasicData_State_Analysis and the
    ''' clicked control to whether_num_yards_2.
    ''' </summary>
    Private Sub Name_Combobox_MouseClick(sender As System.Object, e As System.EventArgs)
        whether_num_yards_2(BasicData_State_Analysis, CType(sender, Control), "", True)
    End Sub

    Private Sub coddsVlaue_MouseClick(sender As System.Object, e As System.EventArgs)
        whether_num_yards_2(BasicData_State_Analysis, CType(sender, Control), "", True)
    End Sub

    Private Sub cmbSPTime_State_Analysis_MouseClick(sender As System.Object, e As System.EventArgs)
        whether_num_yards_2(BasicData_State_Analysis, CType(sender, Control), "", True)
    End Sub

    Private Sub cmbSPTimePeriod_MouseClick(sender As System.Object, e As System.EventArgs)
        whether_num_yards_2(BasicData_State_Analysis, CType(sender, Control), "", True)
    End Sub

End Class
