''' <summary>
''' Filters the in-memory holiday table by the period, calendar, category and month options on the
''' form, and shows the matching rows in a grid or as text. init fills the month list and sets
''' default options. SetHolidayView then reads HolidayArray and keeps rows that pass every active
''' filter and that Holiday.isOutHolidayDate does not reject, writing them into DataView. The text
''' view is built from DataView, so it shows only the last grid build. The query, reset and
''' context-menu handlers switch between the two views or rebuild them.
''' </summary>
Public Class Frm_Holiday_View

    ''' <summary>
    ''' 月份下拉列表
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMonthList()
        Dim arrMonth() As Object

        With txtMonthInYear
            .BeginUpdate()
            ' The list's items come straight from the array Split returns. BeginUpdate/EndUpdate
            ' around the binding stop the list from redrawing while its source changes.
            arrMonth = Split("", "")
            .DataSource = arrMonth
            .EndUpdate()
        End With

    End Sub

    ''' <summary>
    ''' 界面初始化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub init()

        '初始化设置
        SetMonthList()
        ' These defaults must be set before SetHolidayView, because that method reads the radio
        ' buttons and the month text on every row. With rbMonth checked, the first view holds only
        ' the current month.
        With Me
            .rbAllCalender.Checked = True
            .rbAllType.Checked = True
            .rbMonth.Checked = True
        End With
        ' The grid is rebuilt first and then made visible, so a reset always ends in table view.
        SetHolidayView()
        DataViewTable()

    End Sub

    ''' <summary>
    ''' 设置显示界面
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetHolidayView()

        Dim curr_yr, curr_mth, curr_qtr, qtr_first_mth, week_day As Object
        Dim mth_start, mth_end, qtr_start, qtr_end, week_start, week_end As Object
        Dim sel_mth, sel_start, sel_end As Object
        Dim isShow, isOut, selType, cellValue As Object
        Dim arrAll(,) As Object
        Dim arrTemp(,) As Object
        Dim arrShow(,) As Object
        Dim rowMax As Integer
        Dim i As Integer
        Dim j As Integer = 1
        Dim k As Integer = 1

        Try
            Dim colTitle(10) As Object
            colTitle(0) = "序号"
            colTitle(1) = "日期"
            colTitle(2) = "主题"
            colTitle(3) = "时间段"
            colTitle(4) = "备注"
            colTitle(5) = "系统通知"
            colTitle(6) = "图片"
            colTitle(7) = ""
            colTitle(8) = ""
            colTitle(9) = ""
            colTitle(10) = ""

            arrAll = HolidayArray
            rowMax = UBound(arrAll, 1)
            ' arrTemp has room for every source row. k counts the rows kept so far and is also the
            ' next free row index.
            ReDim arrTemp(rowMax, 10)
            isShow = ""

            curr_yr = Year(Today)
            curr_mth = Month(Today)
            curr_qtr = DatePart("q", Today)
            ' Gives the first month of the current quarter. For example, in August curr_qtr is 3,
            ' so (3-1)*3+1 = 7 and the quarter runs from 1 July up to, but not including, 1
            ' October.
            qtr_first_mth = (curr_qtr - 1) * 3 + 1
            week_day = Weekday(Today, FirstDayOfWeek.Monday)
            mth_start = DateSerial(curr_yr, curr_mth, 1)
            mth_end = DateAdd(DateInterval.Month, 1, mth_start)
            qtr_start = DateSerial(curr_yr, qtr_first_mth, 1)
            qtr_end = DateAdd(DateInterval.Quarter, 1, qtr_start)
            ' With Monday as day 1, week_start is the Sunday before this week and week_end is this
            ' week's Sunday. On a Wednesday (week_day 3), week_start is Today-3 and week_end is
            ' Today+4.
            week_start = DateAdd(DateInterval.Day, week_day * -1, Today)
            week_end = DateAdd(DateInterval.Day, 7 - week_day, Today)

            k = 0
            For i = 0 To rowMax
                j = 0

                '时间段
                If rbYear.Checked Then
                    selType = 1
                ElseIf rbQuarter.Checked Then
                    selType = 2
                ElseIf rbMonth.Checked Then
                    selType = 3
                Else
                    selType = 4
                End If

                Select Case selType
                    Case 1
                        ' rbYear applies no date check at all, so rows from any year pass this
                        ' step.
                        isShow = True
                    Case 2
                        ' DateDiff(d, start) <= 0 means start <= d, and DateDiff(d, end) > 0 means
                        ' d < end. The range therefore includes the first day and excludes the end
                        ' date.
                        isShow = DateDiff(DateInterval.Day, arrAll(i, 2), qtr_start) <= 0 And DateDiff(DateInterval.Day, arrAll(i, 2), qtr_end) > 0
                    Case 3
                        isShow = DateDiff(DateInterval.Day, arrAll(i, 2), mth_start) <= 0 And DateDiff(DateInterval.Day, arrAll(i, 2), mth_end) > 0
                    Case 4
                        ' Strictly after week_start and on or before week_end, so Monday through
                        ' Sunday are included.
                        isShow = DateDiff(DateInterval.Day, arrAll(i, 2), week_start) < 0 And DateDiff(DateInterval.Day, arrAll(i, 2), week_end) >= 0
                End Select

                '日历类型
                If rbGongLi.Checked Then
                    selType = 1
                ElseIf rbNongLi.Checked Then
                    selType = 2
                Else
                    selType = 3
                End If

                Select Case selType
                    Case 1
                        ' rbGongLi keeps rows whose column 5 is not empty, rbNongLi keeps rows
                        ' where it is empty, and the third option keeps all rows.
                        isShow = isShow And arrAll(i, 5) <> ""
                    Case 2
                        isShow = isShow And arrAll(i, 5) = ""
                    Case 3
                        isShow = isShow And True
                End Select

                '类别
                If rbImportant.Checked Then
                    selType = 1
                ElseIf rbGeneral.Checked Then
                    selType = 2
                Else
                    selType = 3
                End If

                Select Case selType
                    Case 1
                        ' Column 10 is compared with True or False. The third option leaves isShow
                        ' unchanged.
                        isShow = isShow And arrAll(i, 10) = True
                    Case 2
                        isShow = isShow And arrAll(i, 10) = False
                    Case 3
                        isShow = isShow And True
                End Select

                '选择月份
                sel_mth = txtMonthInYear.Text
                If Not PublicFunction.IsNullOrEmptyValue(sel_mth) Then
                    ' The last character of the selected text is dropped and the rest is used as
                    ' the month number of the current year. For example, "3" plus one trailing
                    ' character gives 1 March up to 1 April.
                    sel_mth = Strings.Left(sel_mth, Len(sel_mth) - 1)
                    sel_start = DateSerial(Year(Today), sel_mth, 1)
                    sel_end = DateAdd(DateInterval.Month, 1, sel_start)
                    isShow = isShow And DateDiff(DateInterval.Day, arrAll(i, 2), sel_start) <= 0 And DateDiff(DateInterval.Day, arrAll(i, 2), sel_end) > 0
                End If

                ' isShow started as an Object and was combined with late-bound And. CBool turns
                ' the result into a Boolean before it is tested.
                isShow = CBool(isShow)
                If isShow Then
                    ' Rows that pass the filters are still dropped unless isOutHolidayDate, given
                    ' the date with columns 8 and 7, returns False.
                    isOut = Holiday.isOutHolidayDate(arrAll(i, 2), arrAll(i, 8), arrAll(i, 7))
                    If isOut = False Then
                        Do While j <= 10
                            ' All eleven columns are copied. Column 2 is converted with CDate so
                            ' the grid receives a Date value.
                            arrTemp(k, j) = arrAll(i, j)
                            If j = 2 Then
                                arrTemp(k, j) = CDate(arrTemp(k, j))
                            End If
                            j = j + 1
                        Loop
                        k = k + 1
                    End If
                End If
            Next

            ' k was one past the last kept row. After the decrement it is the last index, and
            ' arrShow is sized to hold exactly the kept rows.
            k = k - 1
            ReDim arrShow(k, 10)
            For i = 0 To k
                For j = 0 To 10
                    arrShow(i, j) = arrTemp(i, j)
                Next
            Next

            '显示内容
            With DataView
                .RowCount = k + 1
                ' The grid has eight columns. Columns 0 to 6 map directly to source columns, grid
                ' column 7 takes source column 10 with header colTitle(10), and source columns 7
                ' to 9 are not shown.
                .ColumnCount = 8

                For j = 0 To .ColumnCount - 1
                    If j = 7 Then
                        .Columns(j).HeaderCell.Value = colTitle(10)
                    Else
                        .Columns(j).HeaderCell.Value = colTitle(j)
                    End If
                Next

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j = 7 Then
                            cellValue = arrShow(i, 10)
                            SetCellValue(i, j, cellValue)
                        Else
                            cellValue = arrShow(i, j)
                            SetCellValue(i, j, cellValue)
                        End If
                    Next
                Next

                ' Column 2 (the date) is frozen, so it stays visible while scrolling. Column 0 is
                ' hidden.
                .Columns(2).Frozen = True
                .Columns(0).Visible = False
            End With

            With clstools
                ' Formatting runs after all values are written. Set_Data_YesOrNo_Display is
                ' applied to grid column 7, which holds the column 10 flag.
                .DataGridViewFormatSetting(DataView, "", False, -1, "")
                .Set_Table_For_Today_Holiday(DataView)
                .Set_Data_YesOrNo_Display(DataView, 7, 7)
                .DataGridViewColFormat(DataView, "", 2, -1)
                .DataGridViewColFormat(DataView, "", 0, -1)
            End With

        Catch ex As Exception
            ' Any exception while building stops the rebuild and is only reported in a message
            ' box.
            MsgBox("出现错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try

    End Sub

    ''' <summary>
    ''' 设置单元格的值
    ''' </summary>
    ''' <param name="RowIndex"></param>
    ''' <param name="ColIndex"></param>
    ''' <param name="CellValue"></param>
    ''' <remarks></remarks>
    Private Sub SetCellValue(ByVal RowIndex As Object, ByVal ColIndex As Object, ByVal CellValue As Object)

        ' Null or empty values are written as "" so every cell is overwritten on each rebuild.
        If PublicFunction.IsNullOrEmptyValue(CellValue) Then
            CellValue = ""
        End If

        ' A cell is written only when both indices are numeric. Otherwise the call does nothing.
        If IsNumeric(RowIndex) And IsNumeric(ColIndex) Then
            DataView.Rows(RowIndex).Cells(ColIndex).Value = CellValue
        End If

    End Sub

    ''' <summary>
    ''' 取得当前选择条件的说明
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSelectedConditionText() As Object

        Dim curr_yr, curr_mth, curr_qtr, qtr_first_mth, week_day As Object
        Dim mth_start, mth_end, qtr_start, qtr_end, week_start, week_end As Object
        Dim strText As Object
        Dim selType As Object

        strText = ""

        ' These are the same date bounds SetHolidayView computes, so the description matches the
        ' filter in use.
        curr_yr = Year(Today)
        curr_mth = Month(Today)
        curr_qtr = DatePart("q", Today)
        qtr_first_mth = (curr_qtr - 1) * 3 + 1
        week_day = Weekday(Today, FirstDayOfWeek.Monday)
        mth_start = DateSerial(curr_yr, curr_mth, 1)
        mth_end = DateAdd(DateInterval.Month, 1, mth_start)
        qtr_start = DateSerial(curr_yr, qtr_first_mth, 1)
        qtr_end = DateAdd(DateInterval.Quarter, 1, qtr_start)
        week_start = DateAdd(DateInterval.Day, week_day * -1, Today)
        week_end = DateAdd(DateInterval.Day, 7 - week_day, Today)

        '时间段
        If rbYear.Checked Then
            selType = 1
        ElseIf rbQuarter.Checked Then
            selType = 2
        ElseIf rbMonth.Checked Then
            selType = 3
        Else
            selType = 4
        End If

        Select Case selType
            Case 1
                strText = ""
            Case 2
                ' The end bound passed here is the first day after the range, because qtr_end,
                ' mth_end and week_end come from the same calculation used by the filter.
                strText = "" & PublicFunction.FormatValue(qtr_start, "") & "" & PublicFunction.FormatValue(qtr_end, "") & ""
            Case 3
                strText = "" & PublicFunction.FormatValue(mth_start, "") & "" & PublicFunction.FormatValue(mth_end, "") & ""
            Case 4
                strText = "" & PublicFunction.FormatValue(week_start, "") & "" & PublicFunction.FormatValue(week_end, "") & ""
        End Select

        '日历类型
        If rbGongLi.Checked Then
            selType = 1
        ElseIf rbNongLi.Checked Then
            selType = 2
        Else
            selType = 3
        End If

        Select Case selType
            Case 1
                strText = strText & ""
            Case 2
                strText = strText & ""
            Case 3
                strText = strText & ""
        End Select

        '类别
        If rbImportant.Checked Then
            selType = 1
        ElseIf rbGeneral.Checked Then
            selType = 2
        Else
            selType = 3
        End If

        Select Case selType
            Case 1
                strText = strText & ""
            Case 2
                strText = strText & ""
            Case 3
                strText = strText & ""
        End Select

        If Not PublicFunction.IsNullOrEmptyValue(strText) Then
            ' When the text is not empty, its last five characters are removed before it is
            ' returned.
            strText = Strings.Left(strText, Len(strText) - 5)
        End If

        ' The result is returned by assigning to the function name.
        GetSelectedConditionText = strText

    End Function

    ''' <summary>
    ''' 窗体关闭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_Holiday_View_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' On close, the form records an entry through ModuleName_ini under its module name and
        ' then resets its size.
        ModuleName_ini.Insert(ModuleName_ini.Get_module_name(Me.Name), "节假日_选择完成_")
        PublicFormSet.ResetSubFormSize(Me)
    End Sub

    ''' <summary>
    ''' 退出
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' 重置选择条件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cmd_Reset_Record_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Reset.Click

        ' Logs the reset and then runs the same init used to set up the form, which restores the
        ' defaults and rebuilds the grid.
        ModuleName_ini.Insert(ModuleName_ini.Get_module_name(Me.Name), "节假日_重置")

        init()

    End Sub

    ''' <summary>
    ''' 重置选择条件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cmd_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Performs the same reset without logging.
        init()

    End Sub

    Private Sub ToolStripMenuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        ' The context-menu items act on the rich text view, not the grid.
        Me.rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        Me.rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        Call PublicFormSet.Set_rbt_CharSize_Up(Me.rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        Call PublicFormSet.Set_rbt_CharSize_Down(Me.rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        Call PublicFormSet.Set_rbt_CharSize_Normal(Me.rtbDataView)
    End Sub

    Private Sub ContextTableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        ' Only switches views. The grid keeps its current rows.
        DataViewTable()
    End Sub

    Private Sub ContextTextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    ''' <summary>
    ''' 表格视图
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataViewTable()
        ' Only one of the two views is visible at a time.
        Me.DataView.Visible = True
        Me.rtbDataView.Visible = False
    End Sub

    ''' <summary>
    ''' 文本视图
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataViewText()

        Me.DataView.Visible = False
        Me.rtbDataView.Visible = True

        Try
            ' The text is generated from DataView's current contents, so it reflects the last grid
            ' build.
            Call clstools.GetDailyDisplayTextContent(rtbDataView, DataView, -1, -1)
        Catch ex As Exception
            MsgBox("出现错误：" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try

    End Sub

    ''' <summary>
    ''' 导出 选择保存路径
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdOutExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOutExcel.Click
        Dim outexcelObj As Frm_ProcessBar

        ' Frm_ProcessBar is the form's default instance, so the properties set here belong to the
        ' same form passed to Open_SonForm.
        outexcelObj = Frm_ProcessBar
        outexcelObj.OutObj = Out_Dg
        outexcelObj.vsgrid = Me.DataView
        PublicFormSet.Open_SonForm(Frm_ProcessBar)

        ' Clears only the local reference. The default instance keeps the values assigned above.
        outexcelObj = Nothing

    End Sub

    Private Sub Cmd_Query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        ' The view switches to the table before the rebuild, so the query result is shown in the
        ' grid.
        Me.DataViewTable()
        Me.SetHolidayView()
    End Sub

End Class
