' Lets the user filter budget records by a date range, an item id (exact or prefix match) and a
' member, and loads the matches into a FarPoint grid or a rich text box. A search commits and
' validates the inputs, checks that the range is not reversed, then turns the same control values
' into a where clause for LoadBudgetData. Two view subs switch which control is visible; copy,
' select-all, preview, print and Excel output all work on the rich text box. Loading and closing
' the form each log an entry through SystemModule.Insert.
Partial Public Class Frm_Finance_Budget_Analysis
    Inherits Form

    ''' <summary>
    ''' Each enabled filter adds a clause ending in " and ", and the last one is trimmed afterwards.
    ''' Example: item "A1", exact unchecked, no date, no member gives "(Item_Id like 'A1%') and ",
    ''' which becomes " where (Item_Id like 'A1%')". With no filters it returns "", so the query has
    ''' no where clause.
    ''' </summary>
    Private Function GetQueryCondition() As Object
        Dim 开始日期, 结束日期, 按日期, 项目, 人员, 精确匹配, 条件, 返回值 As Object
        With Me
            开始日期 = .Dtp_Start.Value
            结束日期 = .Dtp_End.Value
            按日期 = .Chk_Date.Checked
            项目 = .Txt_Item.Text
            人员 = .Txt_Member.Text
            精确匹配 = .Chk_Exact.Checked
        End With
        条件 = ""
        If 按日期 = True Then
            条件 = 条件 & "(Start_Date >= #" & FormatDate(CStr(开始日期), "") & "# and End_Date <= #" & FormatDate(CStr(结束日期), "") & "#) and "
        End If
        If Not IsEmptyValue(项目) Then
            If 精确匹配 = True Then
                条件 = 条件 & "(Item_Id = '" & Replace(CStr(项目), "'", "''") & "') and "
            Else
                条件 = 条件 & "(Item_Id like '" & Replace(CStr(项目), "'", "''") & "%') and "
            End If
        End If
        If Not IsEmptyValue(人员) Then
            条件 = 条件 & "(Member_Id = '" & Member_Function.Get_Member_Id(人员) & "') and "
        End If
        If Not IsEmptyValue(条件) Then
            条件 = Strings.Left(CStr(条件), Len(条件) - 5)
        End If
        If IsEmptyValue(条件) Then
            返回值 = ""
        Else
            返回值 = " where " & 条件
        End If
        Return 返回值
    End Function

    Public Sub DataViewTable()
        '树菜单布局方式
        Me.FarPoint.Visible = True
        Me.rtbPrint.Visible = False
    End Sub

    Public Sub DataViewText()
        '文本布局方式
        Me.FarPoint.Visible = False
        Me.rtbPrint.Visible = True
        Try
            ' Both the text box and the grid are passed in; any failure is shown to the user and
            ' not rethrown.
            Public_Function.GetDailyDisplayTextContent(Me.rtbPrint, Me.FarPoint, -1, -1)
        Catch ex As Exception
            MsgBox("数据加载时发生错误，请调整查询条件后重试！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub


#Region "设置报表格式属性"
    Private Sub Frm_Finance_Budget_Analysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = Frm_Main.Icon
            ' The module name is derived from the form's Name, so renaming the form changes what
            ' gets logged.
            SystemModule.Insert(SystemModule.Get_module_name(Me.Name), "打开")
            InitControls()
            SetDefaultConditions()
            Me.AutoScroll = True
            With Me.SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.SplitContainer3
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("设置窗体外观时发生错误！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub Frm_Finance_Budget_Analysis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SystemModule.Insert(SystemModule.Get_module_name(Me.Name), "关闭")
        Dim 全屏状态 = FullSCreen
        ' Full-screen mode is left only when the flag shows it is active.
        If 全屏状态 = True Then
            CloseFullSCreen()
        End If
    End Sub
#End Region
#Region "复制文本中数据"
    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XHToolStripMenuItem.Click
        Me.rtbPrint.Copy()
    End Sub
#End Region
#Region "全选文本中数据"
    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZTPFToolStripMenuItem1.Click
        Me.rtbPrint.SelectAll()
    End Sub
#End Region
#Region "预览"
    Private Sub PrintPreviewStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintReportPreview(Me.rtbPrint)
    End Sub
#End Region
#Region "打印"
    Private Sub PrintStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintReport(Me.rtbPrint)
    End Sub
#End Region
#Region "直接输出到Excel"
    Private Sub ExcelStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintToExecl(Me.rtbPrint)
    End Sub
#End Region
#Region "数据表布局方式"
    Private Sub DataViewTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        DataViewTable()
    End Sub
    Private Sub DataDivText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DataViewText()
    End Sub
#End Region

#Region "查询数据"
    ''' <summary>
    ''' Nothing is queried if committing or validating the input fails, or if the start date is
    ''' after the end date.
    ''' </summary>
    Private Sub ToolStripButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lcj.Click
        Dim 开始日期, 结束日期 As Object
        Dim 天数 As Integer
        Dim 按日期, 项目, 人员, 精确匹配 As Object
        Try
            CommitFormInput(Me)
            Dim 输入无效 As Boolean = HasInvalidInput(Me)
            If 输入无效 Then
                Exit Sub
            End If
            With Me
                开始日期 = .Dtp_Start.Value
                结束日期 = .Dtp_End.Value
                按日期 = .Chk_Date.Checked
                项目 = .Txt_Item.Text
                人员 = .Txt_Member.Text
                精确匹配 = .Chk_Exact.Checked
            End With
            If Not IsEmptyValue(开始日期) And Not IsEmptyValue(结束日期) Then
                天数 = CInt(DateDiff(DateInterval.Day, CDate(开始日期), CDate(结束日期)))
                ' Example: start on the 5th and end on the 3rd gives -2 days, so focus returns to
                ' the start picker and the query is skipped.
                If 天数 * 1 < 0 Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Dtp_Start.Focus()
                    Exit Sub
                End If
            End If
            ' GetQueryCondition reads the controls again, so it sees the same values that passed
            ' validation above.
            LoadBudgetData(CStr(GetQueryCondition()))
        Catch ex As Exception
            MsgBox("查询时发生错误！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
#End Region

    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ltx.Click
        SetDefaultConditions()
    End Sub

    Private Sub toolStripButton_Export_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ltj.Click
        With Frm_ProcessBar
            ' The output object and the grid are handed over before the progress form is shown, so
            ' it has them when it starts.
            .OutObj = Me.OutObject
            .vsgrid = Me.FarPoint
            ShowProcessForm(Frm_ProcessBar)
        End With
    End Sub

#Region "退出"
    Private Sub toolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region

    Private Sub btn_show_Click(sender As Object, e As EventArgs) Handles TextBox2.Click
        ' Sort_Input_Data is given the item text box and the item list.
        Sort_Input_Data(Me, Txt_Item, Lst_Item, "")
    End Sub

End Class
