Imports VALLERIA.Globals
Imports VALLERIA.Functions
Imports VALLERIA.Printing

Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 按日统计  列查询语句
    ''' </summary>
    Private Function MonthColumns()
        ' Builds the column part of the daily statistics query from the return info held by the
        ' grid setting for txtDIAG_DESC, which carries the last day and the total column count.
        Dim returnArray() As Object
        Dim strAvgName, lenColumns, dataGrid, end_sql, strEnd, strSelect, end_day, strComma, strTotalName, totalColumns, returnInfo As Object
        Dim gridSetting As clsDataGridViewSetting
        strComma = ""
        strEnd = ""
        strSelect = ""
        strTotalName = ""
        strAvgName = ""
        dataGrid = Me.txtDIAG_DESC()
        gridSetting = ModGlobal.GridSetting
        returnInfo = gridSetting.Get_return_info(dataGrid, 1)
        If ModFunction.IsEmptyValue(returnInfo) Then
            returnInfo = ""
        End If
        ' The returned text is split on the "@@#####" marker: the part before it is read as the
        ' end day and the part after it as the total column count.
        returnArray = Split(CStr(returnInfo), "@@#####")   '切割提取出最大 子项 0,1
        end_day = returnArray(0)
        totalColumns = returnArray(1)
        gridSetting = Nothing
        ' The end day is checked for zero before it divides, and zero gives zero columns per day;
        ' for example, end day 31 with 124 total columns gives 4 columns per day.
        If end_day * 1 <> 0 Then
            lenColumns = totalColumns / end_day
        Else
            lenColumns = 0
        End If

        ' The end day is followed by the summed total columns, then the summed per-day columns,
        ' each built by SumColumns with 4 as its second argument.
        end_sql = strSelect & end_day & strComma & strTotalName & ModFunction.SumColumns(totalColumns, 4)
        end_sql = end_sql & strComma & strAvgName & ModFunction.SumColumns(lenColumns, 4) & strEnd

        Return end_sql
    End Function
    ''' <summary>
    ''' 按列统计 查询语句
    ''' </summary>
    Private Function MonthReadData()
        ' Builds the WHERE clause for the income query from the form's filters, adding one
        ' condition for each filter that has a value.
        Dim endMonth, endYear, exactMatch, memberName, condition1, condition2, beginMonth, beginYear, sqlMonthSql, sqlWhere, itemName As Object
        sqlWhere = ""
        With Me
            beginYear = Year(.dtpBeginYear.Value)
            beginMonth = Month(.dtpBeginMonth.Value)
            endYear = Year(.dtpEndYear.Value)
            endMonth = Month(.dtpEndMonth.Value)
            ' Single quotes are doubled so the item name can sit inside a quoted SQL literal.
            itemName = .txtItemName.Text.Replace("'", "''")
            memberName = .txtMemberName.Text
            exactMatch = .chkExact.Checked
            condition1 = ModFunction.GetComboValue(.cboCondition1)
            condition2 = ModFunction.GetComboValue(.cboCondition2)
        End With

        ' The date range applies only when rbtnMR is checked, and each bound is added only when
        ' both its year and month have values.
        If rbtnMR.Checked Then
            If Not ModFunction.IsEmptyValue(beginYear) And Not ModFunction.IsEmptyValue(beginMonth) Then
                sqlWhere = sqlWhere & "Income_Date >= #" & ModFunction.FormatDate(CStr(DateSerial(CInt(beginYear), CInt(beginMonth), 1)), "") & "# and "
            End If
            If Not ModFunction.IsEmptyValue(endYear) And Not ModFunction.IsEmptyValue(endMonth) Then
                ' The upper bound is the first day of the month after the end month, with a strict
                ' less-than, so every day of the end month is included; for example, end month 3
                ' gives a bound of the first day of month 4.
                sqlWhere = sqlWhere & "Income_Date < #" & ModFunction.FormatDate(CStr(DateAdd(DateInterval.Month, 1, DateSerial(CInt(endYear), CInt(endMonth), 1))), "") & "# and "
            End If
        End If

        If Not ModFunction.IsEmptyValue(condition2) Then
            sqlWhere = sqlWhere & ModFunction.BuildCondition("Project = ", CStr(condition2)) & " and "
        End If

        If Not ModFunction.IsEmptyValue(itemName) Then
            ' A checked chkExact equals -1 here, and it gives a prefix match on the item with the
            ' * wildcard; an unchecked box gives plain equality.
            If exactMatch = -1 Then
                sqlWhere = sqlWhere & "Item_Id like '" & itemName & "*' and "
            Else
                sqlWhere = sqlWhere & "Item_Id = '" & itemName & "' and "
            End If
        End If

        If Not ModFunction.IsEmptyValue(condition1) Then
            sqlWhere = sqlWhere & ModFunction.BuildCondition("Occur_Source = ", CStr(condition1)) & " and "
        End If

        If Not ModFunction.IsEmptyValue(memberName) Then
            ' The typed member name is turned into its id before it is compared.
            sqlWhere = sqlWhere & "Member_Id = '" & ModGlobal.MemberHelper.Get_Member_Id(memberName) & "' and "
        End If

        ' Every condition ends with " and ", so the last five characters are cut; for example, "A
        ' and B and " becomes "A and B".
        If Not ModFunction.IsEmptyValue(sqlWhere) Then
            sqlWhere = Strings.Left(CStr(sqlWhere), Len(sqlWhere) - 5)
        End If

        ' With no filters set, no WHERE keyword is added.
        If ModFunction.IsEmptyValue(sqlWhere) Then
            sqlMonthSql = ""
        Else
            sqlMonthSql = " where " & sqlWhere
        End If

        Return sqlMonthSql
    End Function

    ''' <summary>
    ''' The table and text views are opposites: only one of txtDIAG_DESC and XXTAB is visible at a
    ''' time.
    ''' </summary>
    Public Sub DataViewTable()
        Me.txtDIAG_DESC().Visible = True
        Me.XXTAB().Visible = False
    End Sub

    Public Sub DataViewText()

        Me.txtDIAG_DESC().Visible = False
        Me.XXTAB().Visible = True
        Try
            '绑定数据到文本框
            ModGlobal.GridSetting.GetDailyDisplayTextContent(Me.XXTAB(), Me.txtDIAG_DESC(), -1, -1)
        Catch ex As Exception
            MsgBox("将表格数据绑定到文本框出错：" & ex.Message, MsgBoxStyle.Exclamation, "消息提示")
        End Try

    End Sub


    ''' <summary>
    ''' Logs the module opening, loads the grid data and menu, then turns on scrolling for the form
    ''' and for both panels of each of the four split containers.
    ''' </summary>
    Private Sub Frm_Income_Analysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon
            ModGlobal.OperationLog.Insert(ModGlobal.OperationLog.Get_module_name(Me.Name), "软件打开-模块")
            DataViewGridData1()
            LoadMenu()          '加载菜单
            Me.AutoScroll = True
            Dim contextPanel As SplitContainer = scContext
            contextPanel.Panel1.AutoScroll = True
            contextPanel.Panel2.AutoScroll = True
            contextPanel = Nothing
            Dim xxdataPanel As SplitContainer = scData
            xxdataPanel.Panel1.AutoScroll = True
            xxdataPanel.Panel2.AutoScroll = True
            xxdataPanel = Nothing
            Dim xxdatetimePanel As SplitContainer = scDateTime
            xxdatetimePanel.Panel1.AutoScroll = True
            xxdatetimePanel.Panel2.AutoScroll = True
            xxdatetimePanel = Nothing
            Dim xxAllTextPanel As SplitContainer = scAllText
            xxAllTextPanel.Panel1.AutoScroll = True
            xxAllTextPanel.Panel2.AutoScroll = True
            xxAllTextPanel = Nothing
        Catch ex As Exception
            MsgBox("初始化窗体数据出错：" & ex.Message, MsgBoxStyle.Exclamation, "消息提示")
        End Try


    End Sub
    ''' <summary>
    ''' The database connection is closed only while the application is quitting, so closing this
    ''' window by itself leaves it open.
    ''' </summary>
    Private Sub Frm_Income_Analysis_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ModGlobal.OperationLog.Insert(ModGlobal.OperationLog.Get_module_name(Me.Name), "模块-关闭")
        Dim Bol_quit As Boolean = ModGlobal.IsQuitting
        If Bol_quit Then
            ModFunction.CloseConnection()    '关闭数据库连接
        End If

    End Sub

    ''' <summary>
    ''' The copy, select-all, print and export items all work on XXTAB, the text view.
    ''' </summary>
    Private Sub mnuEditCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        Me.XXTAB.Copy()   '复制
    End Sub

    Private Sub mnuEditSelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        Me.XXTAB.SelectAll()  '全选
    End Sub

    Private Sub mnuCopyPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ModPrint.CopyToPrint(Me.XXTAB)
    End Sub

    Private Sub CommandButtonPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ModPrint.PrintContent(Me.XXTAB())
    End Sub

    Private Sub CommandButtonExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ModPrint.ExportContent(Me.XXTAB())
    End Sub

    Private Sub rbtnTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub rbtnText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub
End Class
