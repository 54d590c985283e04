Partial Public Class Frm_FixedAssets_Analysis
    Inherits Form

    ''' <summary>
    ''' Sets every filter control to its start value, then loads through GetData, BindData and
    ''' Set_A_Chart. That path reads its query by name and takes its period from Get_Condition.
    ''' </summary>
    Public Sub initForm()

        ' Untyped, so it holds the Date that DateAdd returns as an Object.
        Dim xDate

        ' Start pickers get one year before today and end pickers get today, so the first load
        ' covers the past year.
        xDate = DateAdd(DateInterval.Year, -1, Today)

        With Me
            .dtp_OpenDateTime_F_1.Value = xDate
            .dtp_BuildDateTime_F_2.Value = xDate
            .dtp_OpenDateTime_L_1.Value = Today
            .dtp_BuildDateTime_L_2.Value = Today

            .chk_Type_NO_0.Checked = True
            .ck_isIncludeNextDir_0.Checked = True
            ' With options 2 to 5 cleared, GetString_SQL uses state 1.
            .rb_Query_2.Checked = False
            .rb_Query_3.Checked = False
            .rb_Query_4.Checked = False
            .rb_Query_5.Checked = False
            .chk_OpenDateTime_1.Checked = True
            .chk_WarrantyExpirationDate_1.Checked = False
            .chk_Number_1.Checked = False
            .chk_IncludeYears_1.Checked = True
            .chk_StartUseDateTime_2.Checked = False

            .txt_Type_NO_0.Text = ""
            .txt_TypeEnd_NO_0.Text = ""
            ' The combo texts are emptied along with the two type boxes, so no typed filter from
            ' earlier use carries into the reload below.
            .ComboBox4.Text = ""
            .ComboBox1.Text = ""
            .ComboBox5.Text = ""
            .ComboBox6.Text = ""
            .ComboBox7.Text = ""
        End With

        ' Filters are reset before loading so the first load uses these defaults.
        BindData(GetData())

    End Sub

    ''' <summary>
    ''' The return type is undeclared, so the result comes back as Object. The result is whatever
    ''' GetSqlText gives for tmp, reached through DBModule.GetSQLData.
    ''' </summary>
    Private Function GetString_SQL()

        Dim State, tmp_SQL
        Dim tmp As String

        tmp = ""

        ' rb_Query_5 is tested first, so it wins if several options are checked; with none of 2 to
        ' 5 checked, the state falls back to 1.
        If Me.rb_Query_5.Checked Then
            State = 5
        ElseIf Me.rb_Query_2.Checked Then
            State = 2
        ElseIf Me.rb_Query_3.Checked Then
            State = 3
        ElseIf Me.rb_Query_4.Checked Then
            State = 4
        Else
            State = 1
        End If

        ' State 5 has no Case, so tmp keeps the value set before the Select.
        Select Case State
            Case 1
                tmp = ""
            Case 2
                tmp = ""
            Case 3
                tmp = ""
            Case 4
                tmp = ""
        End Select

        ' The chosen state affects only tmp; this lookup is the single source of the returned
        ' text.
        tmp_SQL = DBModule.GetSQLData(tmp)

        Return tmp_SQL

    End Function


#Region "Names"
    ' The chart, grid, text view and option buttons of this window (DataPivotChart, dgvResult,
    ' rtbDataView, gbCalender ...) and the shared objects under the names its pieces use.
    Private ReadOnly Property chtAnalysis As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            ' The three chart names all return DataPivotChart. So the chart that SelectChart
            ' hit-tests as BarChart is the same one Set_A_Chart draws through chtAnalysis.
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property BarChart As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property Chart_Analysis As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property dgAnalysis As DataGridView
        Get
            ' dgAnalysis, dgvData and vsgResult all return dgvResult, so writes through any of
            ' them land in one grid.
            Return dgvResult
        End Get
    End Property

    Private ReadOnly Property dgvData As DataGridView
        Get
            Return dgvResult
        End Get
    End Property

    Private ReadOnly Property vsgResult As DataGridView
        Get
            Return dgvResult
        End Get
    End Property

    Private ReadOnly Property rtbText As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property ctlOutput As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property lblCondition As Label
        Get
            ' Both ApplyLimit and Set_A_Chart write the period text here through their own names
            ' for this label.
            Return LabelReturnInfo
        End Get
    End Property

    Private ReadOnly Property rbGroup2 As RadioButton
        Get
            ' rbGroup2 to rbGroup5 are the names Set_A_Chart and Get_Group_Sql test when choosing
            ' the grouping kind.
            Return rbFixedPeopleAnalysis
        End Get
    End Property

    Private ReadOnly Property rbGroup3 As RadioButton
        Get
            Return rbAcquireWayAnalysis
        End Get
    End Property

    Private ReadOnly Property rbGroup4 As RadioButton
        Get
            Return rbScrapWayAnalysis
        End Get
    End Property

    Private ReadOnly Property rbGroup5 As RadioButton
        Get
            Return rbSituationAnalysis
        End Get
    End Property

    Private ReadOnly Property rbPie As RadioButton
        Get
            Return rbBiscuit
        End Get
    End Property

    Private ReadOnly Property rbLine As RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    ''' <summary>
    ''' Despite its name this is a RadioButton; Set_A_Chart reads its Checked state to switch every
    ''' chart area to 3D.
    ''' </summary>
    Private ReadOnly Property chk3D As RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property txtBase_Date As ComboBox
        Get
            ' Set_A_Chart reads the Text of this combo as the base date it passes on for each
            ' record.
            Return txtDepreciationWay
        End Get
    End Property

    Private ReadOnly Property Get_Datetime As DateTimePicker
        Get
            ' The Shown handler gives this start-year picker the focus.
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property Dg_Setting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property FA_Info As clsFixedAssetsInfo
        Get
            Return FixedAssetsInfo
        End Get
    End Property

    Private ReadOnly Property DbCon As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property CurrentProjectFile As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property SaveLog As clsSystemLogRecord
        Get
            ' SaveLog and CurrentProjectFile return the same log object, so entries written
            ' through either go to one record.
            Return SystemLogRecord
        End Get
    End Property

    ' Set when the window changed data the main window shows.
    Private NeedRefresh As Boolean

    ' The texts of this window, by key; the key names the text, which is not stored here.
    Private Class Localization
        Public Shared Function GetString(ByVal Key As String) As String
            Return ""
        End Function
    End Class

    Private Class StringResources
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    Private Class ControlHelper
        Public Shared Sub SetupControl(ByVal ctrl As Object, ByVal SqlName As String, ByVal h As Boolean, ByVal m As Boolean, ByVal Filter As String, ByVal AddBlank As Boolean)
            ' Looks up the SQL text by name first, then passes it with the flags unchanged to
            ' ModPublic.Fill_Control.
            ModPublic.Fill_Control(ctrl, GetSqlText(SqlName), h, m, Filter, AddBlank)
        End Sub
    End Class

    Private Class basemodule
        Public Shared Sub FormatInput(ByVal frm As Form)
        End Sub

        Public Shared Function HasInvalidInput(ByVal frm As Form) As Boolean
            Return False
        End Function

        Public Shared Function IsEmpty(ByVal Value As Object) As Boolean
            ' Forwards to IsEmptyValue, the same test Set_A_Chart uses on every cell.
            Return IsEmptyValue(Value)
        End Function

        Public Shared Sub RefreshStatus()
        End Sub
    End Class

    Private Class GridModule
        ' 打开管理窗口 (主窗口中的子窗口)
        Public Shared Sub ConnectMdb(ByVal frm As Object)
            OpenForm(frm)
        End Sub

        Public Shared Sub SelectFirstRecord(ByVal grid As DataGridView)
            ' The row-count check keeps index 0 in range on an empty grid.
            If grid.RowCount > 0 Then grid.Rows(0).Selected = True
        End Sub

        Public Shared Sub SelectLastRecord(ByVal grid As DataGridView)
            ' The last row is RowCount minus 1, so a grid of 5 rows selects index 4.
            If grid.RowCount > 0 Then grid.Rows(grid.RowCount - 1).Selected = True
        End Sub

        Public Shared Sub SelectPrevRecord(ByVal grid As DataGridView)
            ' Works from the first selected row only. Nothing happens when no row is selected or
            ' the top row is. Whether the old row stays selected depends on the grid's MultiSelect
            ' setting.
            If grid.SelectedRows.Count > 0 AndAlso grid.SelectedRows(0).Index > 0 Then grid.Rows(grid.SelectedRows(0).Index - 1).Selected = True
        End Sub

        Public Shared Sub RunModaless(ByVal frm As Object)
            ShowChildForm(frm, True)
        End Sub
    End Class

    Private Class DBModule
        Public Shared Function GetSQLData(ByVal SqlName As String) As String
            Return GetSqlText(SqlName)
        End Function
    End Class

    Private Sub InitControls()
        ' Calls the load handler directly, with this form as sender and empty event arguments.
        LoadFormatData(Me, EventArgs.Empty)
    End Sub

    ' 分析：读出资产并按所选方式汇总到表格和图形
    Private Function GetData() As String
        Return GetString_SQL()
    End Function

    Private Sub BindData(ByVal Sql As Object)
        ' The drawing is done by Set_A_Chart, which builds and runs its own queries from the
        ' form's controls.
        Set_A_Chart()
    End Sub

    ' 所选期间 (起始年月的第一天到结束年月的最后一天) 的条件
    Private Function Get_Condition() As String
        ' The year comes from the year picker and the month from the month picker. Year Y with
        ' month 3 gives day 1 of March Y.
        Dim dStart As Date = DateSerial(Year(dtpStartYear.Value), Month(dtpStartMonth.Value), 1)
        ' Takes the first day of the month after the end month. End month 12 of year Y gives 1
        ' January of Y+1, so the strict "<" below takes in the whole last month.
        Dim dEnd As Date = DateAdd(DateInterval.Month, 1, DateSerial(Year(dtpEndYear.Value), Month(dtpEndMonth.Value), 1))
        ' Both bounds are worked out before this check; with the box clear no filter text is
        ' added.
        If Not cbDateInclude.Checked Then Return ""
        ' Uses # as the date delimiter, as Access SQL does. The text starts with " where", so
        ' callers append it to a query without its own WHERE; Set_A_Chart splices it in before "
        ' Group By".
        Return " where Fixed_Acquire_Date >= #" & Format(dStart, "yyyy-MM-dd") & "# and Fixed_Acquire_Date < #" & Format(dEnd, "yyyy-MM-dd") & "#"
    End Function

    Private Function Get_Condition_Text() As String
        If Not cbDateInclude.Checked Then Return ""
        ' Shows only year and month, e.g. a March-to-June period within year Y reads "Y-03 ~
        ' Y-06".
        Return Format(dtpStartYear.Value, "yyyy") & "-" & Format(dtpStartMonth.Value, "MM") & " ~ " & Format(dtpEndYear.Value, "yyyy") & "-" & Format(dtpEndMonth.Value, "MM")
    End Function

    ' 按所选方式分组汇总的查询 (M_Sql_Table: FixedAssetsGroup2 ... FixedAssetsGroup4, 类别为 FixedAssetsGroup1)
    Private Function Get_Group_Sql() As String
        ' The checks run in order, so if several were checked the last one, rbGroup4, wins.
        ' rbGroup5 is not tested, so kind 5 gets FixedAssetsGroup1; Set_A_Chart calls this only
        ' for kinds 1 to 4.
        Dim Kind As Integer = 1
        If rbGroup2.Checked Then Kind = 2
        If rbGroup3.Checked Then Kind = 3
        If rbGroup4.Checked Then Kind = 4
        Return Get_Sql("FixedAssetsGroup" & Kind)
    End Function

    Private Sub ResetYearPicker(ByVal dtp As DateTimePicker)
        dtp.Value = Today
    End Sub

    Private Sub ResetMonthPicker(ByVal dtp As DateTimePicker)
        ' Takes today's full date as well; Get_Condition reads only the month from it.
        dtp.Value = Today
    End Sub

    Private Function GetLimitText() As String
        ' Joins the two limit boxes with a bar, e.g. "3" and "12" give "3|12".
        Return txtSearchMonth_limit1.Text & "|" & txtSearchMonth_limit2.Text
    End Function

    Private Sub ApplyLimit(ByVal LimitText As String)
        LabelReturnInfo.Text = Get_Condition_Text()
    End Sub

    Private Sub RefreshMainForm()
        ' Uses the default instance of the main form. FormClosed reaches this only when
        ' NeedRefresh is set.
        My.Forms.Frm_Main.Refresh()
    End Sub

    Private Sub SeacrhChartControl(ByVal tv As TreeView, ByVal lv As ListView)
    End Sub

    Private Sub SelectRangeByKey(ByVal e As KeyEventArgs)
        ' Both key handlers pass the same key arguments to MoveCursorXWithSelection, so they
        ' behave alike.
        MoveCursorXWithSelection(e)
    End Sub

    Private Sub MoveCursorByKey(ByVal e As KeyEventArgs)
        MoveCursorXWithSelection(e)
    End Sub
#End Region

End Class
