''' <summary>
''' The controls of this window under the other names its pieces use (the layout in
''' Frm_Payout_Analysis.Designer.vb and the code in its .2.vb to .7.vb pieces), the queries of the
''' payout analysis and the helpers the pieces call.
''' </summary>
Partial Public Class Frm_Payout_Analysis

    ''' <summary>
    ''' Each read-write alias below writes straight to the designer field it wraps. Assigning
    ''' through any one name therefore changes what every other alias of that control returns as
    ''' well. The read-only aliases further down have no setter and cannot be assigned.
    ''' </summary>
    Private Property btnSEARCH_DATA_VIEW As Button
        Get
            Return cmdOutputChart
        End Get
        Set(ByVal value As Button)
            cmdOutputChart = value
        End Set
    End Property

    ''' <summary>
    ''' rdo_CN and rdo_CR wrap rb3D and rb2D. Load_Analysis_Data reads rb3D.Checked to turn the
    ''' chart area's Area3DStyle.Enable3D on or off.
    ''' </summary>
    Private Property rdo_CN As RadioButton
        Get
            Return rb3D
        End Get
        Set(ByVal value As RadioButton)
            rb3D = value
        End Set
    End Property

    Private Property rdo_CR As RadioButton
        Get
            Return rb2D
        End Get
        Set(ByVal value As RadioButton)
            rb2D = value
        End Set
    End Property

    Private Property btnCLOSE As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    Private Property btn_SUBMIT As Button
        Get
            Return CmdClear
        End Get
        Set(ByVal value As Button)
            CmdClear = value
        End Set
    End Property

    Private Property btnEXCEL As Button
        Get
            Return CmdViewDetail
        End Get
        Set(ByVal value As Button)
            CmdViewDetail = value
        End Set
    End Property

    Private Property btnSEARCH As Button
        Get
            Return CmdAnalysis
        End Get
        Set(ByVal value As Button)
            CmdAnalysis = value
        End Set
    End Property

    ''' <summary>
    ''' txtOccurSource is a ComboBox. It is also reached as lstCondition_2, txtFilter2 and
    ''' txtFilterCode, and InitInputBoxes fills its list through the txtFilter2 name.
    ''' </summary>
    Private Property cboINDICATOR As ComboBox
        Get
            Return txtOccurSource
        End Get
        Set(ByVal value As ComboBox)
            txtOccurSource = value
        End Set
    End Property

    ''' <summary>
    ''' cbUnderInclude is also reached as chkOver, chkRetired and chkOption1, and SetAllNothing
    ''' unchecks it through chkOption1.
    ''' </summary>
    Private Property chkINSTK As CheckBox
        Get
            Return cbUnderInclude
        End Get
        Set(ByVal value As CheckBox)
            cbUnderInclude = value
        End Set
    End Property

    Private Property txtHOSPNM As TextBox
        Get
            Return txtSubject
        End Get
        Set(ByVal value As TextBox)
            txtSubject = value
        End Set
    End Property

    Private Property txtSEARCH As TextBox
        Get
            Return txtProject
        End Get
        Set(ByVal value As TextBox)
            txtProject = value
        End Set
    End Property

    ''' <summary>
    ''' txtFamilyName, a ComboBox, also appears as txtMember, txtFilter1 and txtFilterName.
    ''' InitInputBoxes fills its list through txtFilter1, and SetAllNothing empties its text through
    ''' the same name.
    ''' </summary>
    Private Property SORTING_CBO As ComboBox
        Get
            Return txtFamilyName
        End Get
        Set(ByVal value As ComboBox)
            txtFamilyName = value
        End Set
    End Property

    ''' <summary>
    ''' chk_rtbSQL, chkDate and chkDetail all return cbDateInclude, so a check made through any of
    ''' the three reads the one date-range box.
    ''' </summary>
    Private Property chk_rtbSQL As CheckBox
        Get
            Return cbDateInclude
        End Get
        Set(ByVal value As CheckBox)
            cbDateInclude = value
        End Set
    End Property

    ''' <summary>
    ''' The end pickers are also reached as dtpEnd2/dtpEnd1 and Dtp_Last_Month/Dtp_Last_Year, and
    ''' SetAllNothing sets both of them to Today.
    ''' </summary>
    Private Property dtpTILNO_MM As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndMonth = value
        End Set
    End Property

    Private Property dtpTILNO_TO As DateTimePicker
        Get
            Return dtpEndYear
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndYear = value
        End Set
    End Property

    Private Property Label10 As Label
        Get
            Return LabelIsEnabled
        End Get
        Set(ByVal value As Label)
            LabelIsEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' dtpStartMonth and dtpStartYear are also dtpStart2 and dtpStart1, and both receive the first
    ''' of the current month from SetAllNothing.
    ''' </summary>
    Private Property dtpAC_SDATE_MM As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartMonth = value
        End Set
    End Property

    Private Property RegionLabel As Label
        Get
            Return LabelSubject
        End Get
        Set(ByVal value As Label)
            LabelSubject = value
        End Set
    End Property

    Private Property dtpAC_SDATE As DateTimePicker
        Get
            Return dtpStartYear
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartYear = value
        End Set
    End Property

    Private Property GroupBox3 As GroupBox
        Get
            Return gbType
        End Get
        Set(ByVal value As GroupBox)
            gbType = value
        End Set
    End Property

    ''' <summary>
    ''' These three wrap the chart-type buttons. Load_Analysis_Data draws a spline for rbCurve, a
    ''' pie for rbBiscuit and columns otherwise. rbPole is never tested by name: it gets columns
    ''' only because the other two are unchecked.
    ''' </summary>
    Private Property rdo_CM As RadioButton
        Get
            Return rbCurve
        End Get
        Set(ByVal value As RadioButton)
            rbCurve = value
        End Set
    End Property

    Private Property rdo_BY As RadioButton
        Get
            Return rbBiscuit
        End Get
        Set(ByVal value As RadioButton)
            rbBiscuit = value
        End Set
    End Property

    Private Property rdo_ALL As RadioButton
        Get
            Return rbPole
        End Get
        Set(ByVal value As RadioButton)
            rbPole = value
        End Set
    End Property

    ''' <summary>
    ''' The four analysis-kind buttons pick the branch in Get_Analysis_Sql, which tests them in the
    ''' order date, family member, source. rbSubjectAnalysis is never tested and gets the subject
    ''' query as the fallthrough.
    ''' </summary>
    Private Property rdoOTHER As RadioButton
        Get
            Return rbSourceAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbSourceAnalysis = value
        End Set
    End Property

    Private Property rdoNI As RadioButton
        Get
            Return rbObjAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbObjAnalysis = value
        End Set
    End Property

    Private Property rdoNRD As RadioButton
        Get
            Return rbDateAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbDateAnalysis = value
        End Set
    End Property

    Private Property rdoMC As RadioButton
        Get
            Return rbSubjectAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbSubjectAnalysis = value
        End Set
    End Property

    ''' <summary>
    ''' Chart1 and Chart_Cns1 both return DataPivotChart, the chart that the keyboard handlers and
    ''' Load_Analysis_Data drive.
    ''' </summary>
    Private Property Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
        Set(ByVal value As System.Windows.Forms.DataVisualization.Charting.Chart)
            DataPivotChart = value
        End Set
    End Property

    Private Property MSG_BoxContextMenuStrip As ContextMenuStrip
        Get
            Return DataContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            DataContextMenu = value
        End Set
    End Property

    Private Property ToolStripMenuItem1 As ToolStripMenuItem
        Get
            Return ContextTableView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ContextTableView = value
        End Set
    End Property

    Private Property ToolStripMenuItem2 As ToolStripMenuItem
        Get
            Return ContextTextView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ContextTextView = value
        End Set
    End Property

    ''' <summary>
    ''' DataView is also reached as DTgv_Output and grdList. Load_Analysis_Data fills it from the
    ''' recordset, and Get_Total_Amount sums its second column.
    ''' </summary>
    Private Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As DataGridView)
            DataView = value
        End Set
    End Property

    Private Property rtb_SQL As RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As RichTextBox)
            rtbDataView = value
        End Set
    End Property

    Private Property RtbContextMenuStrip As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    Private Property ToolStripMenuItem3 As ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    Private Property ToolStripMenuItem4 As ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    ''' <summary>
    ''' ZoomLabel wraps LabelStatisticAnalysis, the label that receives the result of
    ''' Get_Total_Amount after each load.
    ''' </summary>
    Private Property ZoomLabel As Label
        Get
            Return LabelStatisticAnalysis
        End Get
        Set(ByVal value As Label)
            LabelStatisticAnalysis = value
        End Set
    End Property

    Private Property txt_HOSPTEXT As TextBox
        Get
            Return txtSubjectId
        End Get
        Set(ByVal value As TextBox)
            txtSubjectId = value
        End Set
    End Property

    Private Property FolderBrowserDialog1 As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
        Set(ByVal value As FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property

    Private Property SaveFileDialog1 As SaveFileDialog
        Get
            Return myChartSaveFileDialog
        End Get
        Set(ByVal value As SaveFileDialog)
            myChartSaveFileDialog = value
        End Set
    End Property

    Private ReadOnly Property Chart_Cns1 As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property DTgv_Output As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property grdList As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property Txt_output As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property Splitter_Input As SplitContainer
        Get
            Return SplitContainer1
        End Get
    End Property

    Private ReadOnly Property Splitter_Output As SplitContainer
        Get
            Return SplitContainer2
        End Get
    End Property

    Private ReadOnly Property Splitter_Month As SplitContainer
        Get
            Return SplitContainer3
        End Get
    End Property

    Private ReadOnly Property Splitter_Result As SplitContainer
        Get
            Return SplitContainer4
        End Get
    End Property

    Private ReadOnly Property Dtp_First_Year As DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property Dtp_First_Month As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property Dtp_Last_Year As DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property Dtp_Last_Month As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    ''' <summary>
    ''' dtpStart1/2 and dtpEnd1/2 are the names SetAllNothing uses. On each side, 1 is the year
    ''' picker and 2 is the month picker.
    ''' </summary>
    Private ReadOnly Property dtpStart1 As DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property dtpStart2 As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property dtpEnd1 As DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property dtpEnd2 As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    'The conditions: date range on or off, the project, the amount, the source and the family member.
    Private ReadOnly Property chkDate As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    Private ReadOnly Property chkDetail As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    Private ReadOnly Property lstCondition_1 As TextBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property txtCondition1 As TextBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property txtAmount As TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    Private ReadOnly Property txtCondition3 As TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    Private ReadOnly Property txtSubjectCode As TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    ''' <summary>
    ''' pnlOption1 returns the text box txtSubjectId itself, typed as Control. When SetAllNothing
    ''' sets pnlOption1.Visible to False, it hides exactly that box.
    ''' </summary>
    Private ReadOnly Property pnlOption1 As Control
        Get
            Return txtSubjectId
        End Get
    End Property

    Private ReadOnly Property chkOver As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    Private ReadOnly Property chkRetired As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    Private ReadOnly Property chkOption1 As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    Private ReadOnly Property lstCondition_2 As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    Private ReadOnly Property txtFilter2 As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    Private ReadOnly Property txtFilterCode As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    Private ReadOnly Property txtMember As ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property txtFilter1 As ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property txtFilterName As ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property txtCondition2 As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property txtSubjectName As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    ''' <summary>
    ''' pnlOption2 is txtSubject, which SetAllNothing makes visible. After a reset the subject-name
    ''' box shows and the subject-id box is hidden.
    ''' </summary>
    Private ReadOnly Property pnlOption2 As Control
        Get
            Return txtSubject
        End Get
    End Property

    'The defaults the reset (SetAllNothing) restores: by subject, as columns, in 2D.
    Private ReadOnly Property rbOption1 As RadioButton
        Get
            Return rbSubjectAnalysis
        End Get
    End Property

    ''' <summary>
    ''' chkOption2 to chkOption4 are radio buttons despite their prefix. SetAllNothing checks
    ''' rbOption1 (rbSubjectAnalysis) first and then clears these three. Subject analysis is left as
    ''' the only kind checked, so the reset query takes the subject fallthrough in Get_Analysis_Sql.
    ''' </summary>
    Private ReadOnly Property chkOption2 As RadioButton
        Get
            Return rbDateAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption3 As RadioButton
        Get
            Return rbObjAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption4 As RadioButton
        Get
            Return rbSourceAnalysis
        End Get
    End Property

    ''' <summary>
    ''' rbOption2 is rbPole and rbOption3 is rb2D. After a reset neither spline nor pie is selected,
    ''' so Load_Analysis_Data draws flat columns.
    ''' </summary>
    Private ReadOnly Property rbOption2 As RadioButton
        Get
            Return rbPole
        End Get
    End Property

    Private ReadOnly Property rbOption3 As RadioButton
        Get
            Return rb2D
        End Get
    End Property

    ''' <summary>
    ''' chkOption5 and cursor2 both wrap ChkIsInZoomState, which the reset unchecks.
    ''' </summary>
    Private ReadOnly Property chkOption5 As CheckBox
        Get
            Return ChkIsInZoomState
        End Get
    End Property

    Private ReadOnly Property cursor2 As CheckBox
        Get
            Return ChkIsInZoomState
        End Get
    End Property

    Private ReadOnly Property SubjectInfo As clsTree
        Get
            Return TreeHelper
        End Get
    End Property

    Private ReadOnly Property DTView As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property moduleListener As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ' Marks of a point picked on the chart.
    Private MakeNumberOrPensent As String = ""
    Private PointSalectFlag As String = ""
    Private BePoint As String = ""

    ' Set when closing this window is to bring the main window forward.
    Private xAutorefresh As Boolean

    Private Sub Set_Menu_Active()
        ' Only delegates; no state of this form is read or changed here.
        Common.MainFormHelper.ShowMainForm()
    End Sub

    ''' <summary>
    ''' InitForm and InitScreen make the same call. SetAllNothing ends with QueryData, so either one
    ''' resets every input and then runs a full query and redraw.
    ''' </summary>
    Private Sub InitForm()
        SetAllNothing()
    End Sub

    Private Sub InitControl()
        ' Fills the lists of txtFamilyName and txtOccurSource through SetAutoComplete.
        ' SetAllNothing only empties the Text of these combo boxes, so their lists survive a later
        ' reset.
        InitInputBoxes()
    End Sub

    Private Sub InitScreen()
        SetAllNothing()
    End Sub

    ' The conditions of the analysis as a where clause.
    Private Function BuildCondition() As Object
        ' BuildCondition and GetSearchType return the same Get_QueryString result, typed Object.
        ' SetAllNothing converts it with CStr before it reaches QueryData.
        Return Get_QueryString()
    End Function

    Private Function GetSearchType() As Object
        Return Get_QueryString()
    End Function

    Private Sub QueryData(ByVal Condition As String)
        ' QueryData and SearchData are interchangeable. Each passes the condition unchanged to
        ' Load_Analysis_Data, so that method's default of "" is not used from here.
        Load_Analysis_Data(Condition)
    End Sub

    Private Sub SearchData(ByVal Condition As String)
        Load_Analysis_Data(Condition)
    End Sub

    ' The payouts under the conditions, totalled by subject, month, family member or source as the
    ' analysis kind asks: the name first, then the amount.
    Private Function Get_Analysis_Sql(ByVal Condition As String) As String
        ' Condition is appended directly after the table name inside the subquery. An empty string
        ' therefore selects every payout, and a non-empty one has to carry its own leading space
        ' and keyword. Every branch sums Amt * Amount: a row with Amt 3 and Amount 2.5 adds 7.5 to
        ' its group.
        Dim Source_Sql As String = "(SELECT * FROM M_Payout" & Condition & ") p"
        ' Every branch puts the group label first and the sum second, because Load_Analysis_Data
        ' uses column 0 as X values, converts column 1 to Double and sorts on field 1.
        If rbDateAnalysis.Checked Then
            ' strftime keys each payout by its year and month, so all payouts of one month form a
            ' single group and become a single chart point.
            Return "SELECT strftime('%Y-%m', p.Payout_Date) AS 月份, Sum(p.Amt * p.Amount) AS 金额 FROM " & Source_Sql & " GROUP BY strftime('%Y-%m', p.Payout_Date)"
        ElseIf rbObjAnalysis.Checked Then
            ' The left join keeps payouts whose member has no row in M_Sys_Family. Their name
            ' comes back null, and Load_Analysis_Data turns it into an empty label. Grouping by
            ' the id as well as the name keeps two members with the same name apart.
            Return "SELECT f.Member_Name AS 家庭成员, Sum(p.Amt * p.Amount) AS 金额 FROM " & Source_Sql & " LEFT JOIN M_Sys_Family f ON f.Member_Id = p.Member_Id GROUP BY p.Member_Id, f.Member_Name"
        ElseIf rbSourceAnalysis.Checked Then
            Return "SELECT p.Occur_Source AS 来源, Sum(p.Amt * p.Amount) AS 金额 FROM " & Source_Sql & " GROUP BY p.Occur_Source"
        End If
        ' Reached when none of the other three kinds is checked, including after SetAllNothing.
        ' Items missing from M_Sys_Item behave like missing members in the branch above.
        Return "SELECT i.Item_Name AS 科目名称, Sum(p.Amt * p.Amount) AS 金额 FROM " & Source_Sql & " LEFT JOIN M_Sys_Item i ON i.Item_Id = p.Item_Id GROUP BY p.Item_Id, i.Item_Name"
    End Function

    ' The total of the amounts in the grid.
    Private Function Get_Total_Amount() As String
        ' H_total is reset first, so repeated loads do not add up. Non-numeric cells are skipped,
        ' including the empty strings stored for nulls: amounts 12.5, empty and 7.5 give 20, which
        ' goes to Format_Amount with 2. An empty grid gives 0.
        H_total = 0
        For Each Row As DataGridViewRow In DataView.Rows
            If IsNumeric(Row.Cells(1).Value) Then H_total += CDbl(Row.Cells(1).Value)
        Next
        Return Format_Amount(H_total, 2)
    End Function

    ' Keeps the window idle while a condition is read; every control of this window has a value.
    Private Sub SetFormActive(ByVal frm As Form)
        ' Sets the wait cursor on frm only. ClearBusyState restores the cursor of Me, so the two
        ' calls undo each other only when frm is this form.
        frm.Cursor = Cursors.WaitCursor
    End Sub

    Private Function IsFormBusy(ByVal frm As Form) As Boolean
        ' Returns False whatever form is passed.
        Return False
    End Function

    Private Sub ClearBusyState()
        Me.Cursor = Cursors.Default
    End Sub

    Private Function GetOutObj() As Object
        ' Returns the same dialog the FolderBrowserDialog1 alias wraps, typed as Object.
        Return Out_Dg
    End Function

    Private Sub ShowPopup(ByVal frm As Form)
        ShowForm(frm)
    End Sub

    Private Sub ShowSubjectSearch(ByVal frm As Form, ByVal IdControl As Control, ByVal NameControl As Control, ByVal FilterType As String)
        AppModules.AppFunctions.ShowSubjectTree(frm, IdControl, NameControl, FilterType)
    End Sub

    Private Function Get_Checked_Items(ByVal ctrl As Object) As String
        Return GetComboValue(ctrl)
    End Function

    Private Function Get_In_Condition(ByVal FieldText As Object, ByVal Value As Object) As String
        ' The Public_Main qualifier makes this call the module's BuildCondition, not this form's
        ' BuildCondition, which takes no arguments and returns the query string.
        Return Public_Main.BuildCondition(FieldText, Value)
    End Function

    Private Function ToDate_Format(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function

    Private Function ToNumber_Format(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Number(Value, Digits)
    End Function

    Private Sub GetDailyHorzPrintTextContent(ByVal rtb As RichTextBox)
        ' Each of the three print helpers hands the box to a different ModPrint routine:
        ' PrintContent, CopyToPrint and ExportContent. The box is passed unchanged in every case.
        ModPrint.PrintContent(rtb)
    End Sub

    Private Sub GetDailyVertPrintTextContent(ByVal rtb As RichTextBox)
        ModPrint.CopyToPrint(rtb)
    End Sub

    Private Sub GetOnePrintTextContent(ByVal rtb As RichTextBox)
        ModPrint.ExportContent(rtb)
    End Sub

    Private Sub ExpandSelection(ByVal e As KeyEventArgs)
        ' ExpandSelection keeps the anchor, while MoveCursor resets it. With an interval of 1 and
        ' the cursor at 10, MoveCursor Right puts the cursor and anchor at 11 with no selection.
        ' Two ExpandSelection Right steps then select 11 to 13.
        SelectByKey(e)
    End Sub

    Private Sub MoveCursor(ByVal e As KeyEventArgs)
        MoveCursorByKey(e)
    End Sub

End Class

''' <summary>
''' The name of the chart area the payout analysis draws in (the area Load_Analysis_Data adds).
''' </summary>
Public Class _Declare

    ''' <summary>
    ''' Built from the same table entry as the ChartArea that Load_Analysis_Data adds after clearing
    ''' all areas, so this name matches that area once data has loaded. When the grid comes back
    ''' empty, every area is removed and no area carries this name.
    ''' </summary>
    Public Shared ReadOnly ChartArea As String = StringLookup.HiddenStringTable.GetHiddenText(642820)

End Class

''' <summary>
''' Redrawing a chart, as Frm_Payout_Analysis names it.
''' </summary>
Public Class _Function

    Public Shared Sub UpdateChart2(ByVal grid As DataGridView, ByVal chart As System.Windows.Forms.DataVisualization.Charting.Chart)
        ' The grid argument is not read. Invalidate only asks for a repaint of the chart as it
        ' stands, so any new data must already be in its series.
        chart.Invalidate()
    End Sub

End Class

''' <summary>
''' The list of a combo box from a stored SQL, as Frm_Payout_Analysis names it.
''' </summary>
Public Class ModuleCommon

    Public Shared Sub SetAutoComplete(ByVal ctrl As Object, ByVal SqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        ' Passes every argument through unchanged. InitInputBoxes calls it with False, False, ""
        ' and True as the last four.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

End Class

''' <summary>
''' The id of a family member by name, as Frm_Payout_Analysis names it.
''' </summary>
Public Class xMemberFunction

    Public Shared Function Get_Member_Id(ByVal Name As Object) As Object
        ' Delegates to FamilyMember.Get_Member_Id and returns its result as is.
        Return FamilyMember.Get_Member_Id(Name)
    End Function

End Class
