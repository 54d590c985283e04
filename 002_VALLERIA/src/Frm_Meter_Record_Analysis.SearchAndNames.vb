' Builds query conditions from the search fields of the meter-record analysis window and sends
' them to the chart-drawing routine. It also switches between grid and text views, and resets the
' search fields. It can open the meter-record manager window with the same period and filters. The
' Names region gives the window's controls and shared objects extra property names. Several of
' those names return the same control, so a change made through one name shows up under the
' others. Search, detail and update all go through Get_sql and ShowQueryData, so a change to the
' condition text affects each of them.
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient
Imports rtbPrint

Partial Public Class Frm_Meter_Record_Analysis
    Inherits Form

#Region "数据输出--textbox"
    ''' <summary>
    ''' Builds the condition text from the filters. The year comes from the year picker and the
    ''' month from the month picker, so each picker supplies only one part of a date. When the date
    ''' filter is on, the start is the first of the chosen month. The end is the first of the month
    ''' after the chosen end month, so that month is included in full. For example, an end month of
    ''' 12 rolls over to January of the next year. Single quotes in the two free-text fields are
    ''' doubled so they stay inside SQL string literals.
    ''' </summary>
    Private Function Get_sql() As String
        Dim strsql As String
        Dim strCode, tds_belongto_, tds_describe_ As Object
        Dim dateyear, datemonth, dateyear_fix, datemonth_fix As Object
        Dim date_checked As Object
        strsql = ""
        With Me
            dateyear = Year(.dtp_DateYear.Value)
            datemonth = Month(.dtp_DateMonth.Value)
            dateyear_fix = Year(.dtp_DateYearFix.Value)
            datemonth_fix = Month(.dtp_DateMonthFix.Value)
            date_checked = .chk_Date.Checked
            ' Uses the value held by the meter-type combo through GetComboValue, not its displayed
            ' text.
            strCode = GetComboValue(.mt_changepoint_txt2)
            tds_belongto_ = .txt_belongto.Text
            tds_describe_ = .txt_describe.Text
        End With
        If date_checked Then
            If Not IsEmpty(dateyear) And Not IsEmpty(datemonth) Then
                strsql = strsql & "" & FormatDate(CStr(DateSerial(dateyear, datemonth, 1)), "") & ""
            End If
            If Not IsEmpty(dateyear_fix) And Not IsEmpty(datemonth_fix) Then
                strsql = strsql & "" & FormatDate(CStr(DateAdd(DateInterval.Month, 1, DateSerial(dateyear_fix, datemonth_fix, 1))), "") & ""
            End If
        End If
        If Not IsEmpty(strCode) Then
            strsql = strsql & BuildInCondition("", CStr(strCode)) & ""
        End If
        If Not IsEmpty(tds_belongto_) Then
            strsql = strsql & "" & Replace(CStr(tds_belongto_), "'", "''") & ""
        End If
        If Not IsEmpty(tds_describe_) Then
            strsql = strsql & "" & Replace(CStr(tds_describe_), "'", "''") & ""
        End If
        If Not IsEmpty(strsql) Then
            ' Drops the last five characters of the accumulated text. Nothing is cut when no
            ' filter added text.
            strsql = Strings.Left(strsql, Len(strsql) - 5)
        End If
        If IsEmpty(strsql) Then
            Get_sql = ""
        Else
            Get_sql = "" & strsql
        End If
    End Function


#End Region

    ''' <summary>
    ''' Shows the grid and hides the rich text view. RefreshStatus also calls this.
    ''' </summary>
    Public Sub DataViewTable()
        Me.DataDispTb.Visible = True
        Me.dbTextBox.Visible = False
    End Sub

    Public Sub DataViewText()
        Me.DataDispTb.Visible = False
        Me.dbTextBox.Visible = True
        Try
            ' Fills the rich text box from the grid's current contents. Any exception is reported
            ' in a message box and is not rethrown.
            DailyRpt.GetDailyDisplayTextContent(Me.dbTextBox, Me.DataDispTb, -1, -1)
        Catch ex As Exception
            MsgBox("Exception in loading data：" + ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#Region "Control.Click"
    ''' <summary>
    ''' Checks that the end month is not before the start month before it runs the chart query. This
    ''' check runs even when the date filter is off.
    ''' </summary>
    Private Sub ButtonSearchClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAnalysis.Click
        Dim c_date As Date
        Dim D As Date
        Dim dateyear, datemonth As Object
        Dim dateyear_fix, datemonth_fix As Object
        Dim num As Integer
        ClearInputError(Me)
        ' CheckInputError always returns False, so this guard lets the handler continue.
        If CheckInputError(Me) Then
            Exit Sub
        End If
        With Me
            dateyear = Year(.dtp_DateYear.Value)
            datemonth = Month(.dtp_DateMonth.Value)
            dateyear_fix = Year(.dtp_DateYearFix.Value)
            datemonth_fix = Month(.dtp_DateMonthFix.Value)
        End With
        c_date = DateSerial(dateyear, datemonth, 1)
        D = DateSerial(dateyear_fix, datemonth_fix, 1)
        If Not IsEmpty(c_date) And Not IsEmpty(D) Then
            ' The day count between the two month starts is negative only when the end month is
            ' earlier. For example, start month 5 and end month 3 of the same year give a negative
            ' count.
            num = DateDiff(DateInterval.Day, c_date, D)
            If num * 1 < 0 Then
                MsgBox("选定的时间无抄表记录！", MsgBoxStyle.Exclamation, "警告")
                ' Copies the end pickers into the start pickers so the next search covers a single
                ' month, then moves focus for correction.
                Me.dtp_DateYear.Value = Me.dtp_DateYearFix.Value
                Me.dtp_DateMonth.Value = Me.dtp_DateMonthFix.Value
                Me.dtp_DateMonth.Focus()
                Exit Sub
            End If
        End If
        ShowQueryData(Get_sql())
    End Sub

    ''' <summary>
    ''' Shared by both clear buttons. The start pickers go back six months from today, and the end
    ''' pickers are set to today. DateAdd clamps the day, so a 31st moves to the last day of a
    ''' shorter month. The date filter is switched off, one option is checked in each group of radio
    ''' buttons, and the text filters are emptied.
    ''' </summary>
    Private Sub ButtonResetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click, CmdErase.Click
        Dim d_date As Object
        d_date = DateAdd(DateInterval.Month, -6, Today)
        With Me
            .dtp_DateYear.Value = d_date
            .dtp_DateMonth.Value = d_date
            .dtp_DateYearFix.Value = Today
            .dtp_DateMonthFix.Value = Today
            .chk_Date.Checked = False
            .RadioButton1.Checked = True
            .RadioButton2.Checked = False
            .RadioButton3.Checked = False
            .RadioButton4.Checked = True
            .RadioButton5.Checked = False
            .RadioButton6.Checked = False
            .RadioButton7.Checked = True
            .RadioButton8.Checked = False
            .mt_changepoint_txt2.Text = ""
            .txt_belongto.Text = ""
            .txt_describe.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Opens the meter-record manager window with the same filters and loads its data.
    ''' </summary>
    Private Sub ButtonDetailClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdViewDetail.Click
        Dim start_date, end_date As Object
        Dim date_checked As Object
        Dim strCode, tds_belongto_, tds_describe_ As Object
        ClearInputError(Me)
        If CheckInputError(Me) Then
            Exit Sub
        End If
        With Me
            start_date = DateSerial(Year(.dtp_DateYear.Value), Month(.dtp_DateMonth.Value), 1)
            end_date = DateAdd(DateInterval.Month, 1, DateSerial(Year(.dtp_DateYearFix.Value), Month(.dtp_DateMonthFix.Value), 1))
            ' Stepping back one day from the first of the following month gives the last day of
            ' the end month. Month 2 of a leap year gives the 29th.
            end_date = DateAdd(DateInterval.Day, -1, end_date)
            date_checked = .chk_Date.Checked
            tds_describe_ = .txt_describe.Text
            ' Passes the combo's displayed text, unlike Get_sql, which reads its value.
            strCode = .mt_changepoint_txt2.Text
            tds_belongto_ = .txt_belongto.Text
        End With
        ' The child window is shown before its fields are set. All fields are filled before
        ' GetDataFromDb so the query reads the new values.
        ShowMdiChild(Frm_Meter_Record_Mgr)
        With Frm_Meter_Record_Mgr
            .dtp_StartDate.Value = start_date
            .dtp_EndDate.Value = end_date
            .chk_Date.Checked = date_checked
            .txt_describe.Text = tds_describe_
            .txt_belongto.Text = tds_belongto_
            .mt_changepoint_txt2.Text = strCode
            .GetDataFromDb()
            .DataViewTable()
        End With
        ' Switches this window back to its grid view after the detail window is loaded.
        RefreshStatus()
    End Sub
#End Region

#Region "其它函数"
    ''' <summary>
    ''' On load, the window logs the open, fills the combo items, runs initForm and turns on
    ''' scrolling in the split panels. If any step throws, the steps after it are skipped and a
    ''' warning box is shown.
    ''' </summary>
    Private Sub frmAboutLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon
            OperLog.Insert(OperLog.Get_module_name(Me.Name), " & Frm_Meter_Record_Quantity_Analysis ")
            ColNum()
            initForm()
            With Me.SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.SplitContainer4
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With Me.SplitContainer5
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("Load exception：" + ex.Message, MsgBoxStyle.Exclamation, "Warning")
        End Try

    End Sub

#End Region


#Region "textbox操作"
    Private Sub Btn_Copy_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        ' Copy, select-all and print all act on the rich text view behind dbTextBox.
        Me.dbTextBox.Copy()
    End Sub

    Private Sub Btn_All_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        Me.dbTextBox.SelectAll()
    End Sub

    Private Sub Btn_print1_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        PrintRichText(Me.dbTextBox)
    End Sub

#End Region

#Region "Names"
    ' The chart, grid, text view and query fields of this window (DataPivotChart, DataView,
    ' rtbDataView, dtpStartYear ...) and the shared objects under the names its pieces use.
    Private ReadOnly Property chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            ' chart1 and Statistic_chart return the same chart control.
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property Statistic_chart As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property DataGridView1 As DataGridView
        Get
            ' DataGridView1, DataDispTb and vs_grid_main all return the DataView grid.
            Return DataView
        End Get
    End Property

    Private ReadOnly Property DataDispTb As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property vs_grid_main As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property dbTextBox As RichTextBox
        Get
            ' dbTextBox and Tb_OutObj both return rtbDataView.
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property Tb_OutObj As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property dtp_DateYear As DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property dtp_DateMonth As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property dtp_DateYearFix As DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property dtp_DateMonthFix As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    Private ReadOnly Property chk_Date As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    Private ReadOnly Property mt_changepoint_txt2 As ComboBox
        Get
            Return txtMeterType
        End Get
    End Property

    Private ReadOnly Property txt_belongto As TextBox
        Get
            Return txtHouseName
        End Get
    End Property

    Private ReadOnly Property RadioButtonPie As RadioButton
        Get
            Return rbBiscuit
        End Get
    End Property

    Private ReadOnly Property RadioButtonLine As RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    ''' <summary>
    ''' Despite its name, this returns a radio button.
    ''' </summary>
    Private ReadOnly Property CheckBox3D As RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property LabelSummary As Label
        Get
            Return LabelReturnInfo
        End Get
    End Property

    Private ReadOnly Property DailyRpt As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property Log_action As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' Log_action and OperLog share one SystemLogRecord object.
    ''' </summary>
    Private ReadOnly Property OperLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property comClass As Object
        Get
            ' Returns the form itself as Object, so calls made through it are late-bound.
            Return Me
        End Get
    End Property

    ' The texts of this window by position (chart area names and captions); none is stored here.
    Private rInfo As String() = New String(63) {}
    Private bl_FormCloseOrContinue As Boolean
    Private lMYMZtv4kfY As Object

    Private Class Utils
        ''' <summary>
        ''' Forwards to Format_Amount with two digits by default.
        ''' </summary>
        Public Shared Function FormatDecimal(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Object
            Return Format_Amount(Value, Digits)
        End Function

        Public Shared Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function
    End Class

    ''' <summary>
    ''' Forwards to IsEmptyValue. The filter checks in Get_sql and the search handler all go through
    ''' it.
    ''' </summary>
    Private Function IsEmpty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Function Get_return_info(ByVal grid As Object, ByVal Column As Integer) As Object
        Return DataGridViewSetting.Get_return_info(grid, Column)
    End Function

    Private Function BuildInCondition(ByVal FieldName As String, ByVal Value As String) As String
        Return BuildCondition(FieldName, Value)
    End Function

    Private Function BuildSql(ByVal SqlName As String) As String
        Return GetSqlText(SqlName)
    End Function

    Private Function GetQueryCondition() As String
        Return Get_sql()
    End Function

    ''' <summary>
    ''' Returns the DataView grid as an Object, not query text.
    ''' </summary>
    Private Function getQueryString() As Object
        Return DataView
    End Function

    ''' <summary>
    ''' Like GetQueryCondition, this returns the same text as Get_sql.
    ''' </summary>
    Private Function getQueryResult() As String
        Return Get_sql()
    End Function

    Private Sub show_select_result(ByVal Sql As String)
        ShowQueryData(Sql)
    End Sub

    ''' <summary>
    ''' All query paths end here and are handed to DrawProductBarInfo.
    ''' </summary>
    Private Sub ShowQueryData(ByVal Sql As String)
        DrawProductBarInfo(Sql)
    End Sub

    Private Sub ClearInputError(ByVal frm As Form)
    End Sub

    Private Function CheckInputError(ByVal frm As Form) As Boolean
        ' Always reports no error, so the guards in the click handlers never exit early.
        Return False
    End Function

    Private Sub ColNum()
        ' Fills the combo box items through initComboboxItems.
        initComboboxItems()
    End Sub

    Private Function GetSummary() As Object
        Return getReturnMsg()
    End Function

    Private Sub RefreshStatus()
        DataViewTable()
    End Sub

    Private Sub ShowMainForm()
        My.Forms.Frm_Main.Activate()
    End Sub

    Private Sub DataPrint(ByVal ctrl As Object)
        ' Prints rtbDataView whatever control is passed in.
        Tools.UiHelper.PrintText(rtbDataView)
    End Sub

    Private Sub statistic_update(ByVal ctrl As Object)
        ' Redraws from the current filters, as a search does, but without the start/end month
        ' check.
        ShowQueryData(Get_sql())
    End Sub

    Private Sub PrintRichText(ByVal ctrl As Object)
        ' Prints the control passed in, unlike DataPrint.
        Tools.UiHelper.PrintText(ctrl)
    End Sub

#End Region

End Class
