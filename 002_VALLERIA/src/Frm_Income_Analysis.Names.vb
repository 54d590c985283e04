''' <summary>
''' The controls of this window under the other names its pieces use (the layout in
''' Frm_Income_Analysis.Designer.vb and the code in its .2.vb to .7.vb pieces), the queries of the
''' income analysis and the helpers the pieces call.
''' </summary>
Partial Public Class Frm_Income_Analysis

    ''' <summary>
    ''' Each read-write property below gives a designer control a second name. The getter returns
    ''' the designer's field and the setter writes that same field, so assigning through either name
    ''' replaces the control for both names.
    ''' </summary>
    Private Property SplitContainerMain As SplitContainer
        Get
            Return SplitContainer
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer = value
        End Set
    End Property

    ''' <summary>
    ''' SplitContainerTop is SplitContainer1, SplitContainerBottom is SplitContainer3 and
    ''' SplitContainerNote is SplitContainer2, so the numbers in the designer names do not follow
    ''' top-to-bottom order.
    ''' </summary>
    Private Property SplitContainerTop As SplitContainer
        Get
            Return SplitContainer1
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer1 = value
        End Set
    End Property

    Private Property SplitContainerBottom As SplitContainer
        Get
            Return SplitContainer3
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer3 = value
        End Set
    End Property

    Private Property SplitContainerNote As SplitContainer
        Get
            Return SplitContainer2
        End Get
        Set(ByVal value As SplitContainer)
            SplitContainer2 = value
        End Set
    End Property

    ''' <summary>
    ''' The numbered names map onto descriptive ones out of order. GroupBox3 is the style group and
    ''' GroupBox2 is the type group, and RadioButton1 to RadioButton9 run from the subject analysis
    ''' up to 3D.
    ''' </summary>
    Private Property GroupBox3 As GroupBox
        Get
            Return gbStyle
        End Get
        Set(ByVal value As GroupBox)
            gbStyle = value
        End Set
    End Property

    Private Property RadioButton9 As RadioButton
        Get
            Return rb3D
        End Get
        Set(ByVal value As RadioButton)
            rb3D = value
        End Set
    End Property

    Private Property RadioButton8 As RadioButton
        Get
            Return rb2D
        End Get
        Set(ByVal value As RadioButton)
            rb2D = value
        End Set
    End Property

    Private Property GroupBox2 As GroupBox
        Get
            Return gbType
        End Get
        Set(ByVal value As GroupBox)
            gbType = value
        End Set
    End Property

    Private Property RadioButton7 As RadioButton
        Get
            Return rbCurve
        End Get
        Set(ByVal value As RadioButton)
            rbCurve = value
        End Set
    End Property

    Private Property RadioButton6 As RadioButton
        Get
            Return rbBiscuit
        End Get
        Set(ByVal value As RadioButton)
            rbBiscuit = value
        End Set
    End Property

    ''' <summary>
    ''' RadioButton5 to RadioButton7 are the three chart types: column (rbPole), pie (rbBiscuit) and
    ''' line (rbCurve). RadioButton8 and RadioButton9 are the 2D and 3D styles.
    ''' </summary>
    Private Property RadioButton5 As RadioButton
        Get
            Return rbPole
        End Get
        Set(ByVal value As RadioButton)
            rbPole = value
        End Set
    End Property

    Private Property RadioButton4 As RadioButton
        Get
            Return rbSourceAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbSourceAnalysis = value
        End Set
    End Property

    ''' <summary>
    ''' RadioButton1 to RadioButton4 choose how Recordset_Query groups the incomes: by subject, by
    ''' month, by family member or by source.
    ''' </summary>
    Private Property RadioButton3 As RadioButton
        Get
            Return rbObjAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbObjAnalysis = value
        End Set
    End Property

    Private Property RadioButton2 As RadioButton
        Get
            Return rbDateAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbDateAnalysis = value
        End Set
    End Property

    Private Property RadioButton1 As RadioButton
        Get
            Return rbSubjectAnalysis
        End Get
        Set(ByVal value As RadioButton)
            rbSubjectAnalysis = value
        End Set
    End Property

    Private Property TextBox3 As TextBox
        Get
            Return txtSubjectId
        End Get
        Set(ByVal value As TextBox)
            txtSubjectId = value
        End Set
    End Property

    Private Property TextBox2 As TextBox
        Get
            Return txtSubject
        End Get
        Set(ByVal value As TextBox)
            txtSubject = value
        End Set
    End Property

    Private Property TextBox1 As TextBox
        Get
            Return txtProject
        End Get
        Set(ByVal value As TextBox)
            txtProject = value
        End Set
    End Property

    ''' <summary>
    ''' ComboBox1 and ComboBox2 keep their designer field names txtFamilyName and txtOccurSource, so
    ''' despite the "txt" prefix these fields are combo boxes and not text boxes.
    ''' </summary>
    Private Property ComboBox1 As ComboBox
        Get
            Return txtFamilyName
        End Get
        Set(ByVal value As ComboBox)
            txtFamilyName = value
        End Set
    End Property

    Private Property ComboBox2 As ComboBox
        Get
            Return txtOccurSource
        End Get
        Set(ByVal value As ComboBox)
            txtOccurSource = value
        End Set
    End Property

    Private Property CheckBox1 As CheckBox
        Get
            Return cbDateInclude
        End Get
        Set(ByVal value As CheckBox)
            cbDateInclude = value
        End Set
    End Property

    Private Property CheckBox2 As CheckBox
        Get
            Return cbUnderInclude
        End Get
        Set(ByVal value As CheckBox)
            cbUnderInclude = value
        End Set
    End Property

    Private Property DateTimePicker1 As DateTimePicker
        Get
            Return dtpStartYear
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartYear = value
        End Set
    End Property

    Private Property DateTimePicker2 As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartMonth = value
        End Set
    End Property

    Private Property DateTimePicker3 As DateTimePicker
        Get
            Return dtpEndYear
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndYear = value
        End Set
    End Property

    Private Property DateTimePicker4 As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndMonth = value
        End Set
    End Property

    Private Property Label9 As Label
        Get
            Return LabelSubject
        End Get
        Set(ByVal value As Label)
            LabelSubject = value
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

    Private Property Label11 As Label
        Get
            Return LabelReturnInfo
        End Get
        Set(ByVal value As Label)
            LabelReturnInfo = value
        End Set
    End Property

    Private Property Label12 As Label
        Get
            Return LabelStatisticAnalysis
        End Get
        Set(ByVal value As Label)
            LabelStatisticAnalysis = value
        End Set
    End Property

    Private Property ButtonQuery As Button
        Get
            Return CmdAnalysis
        End Get
        Set(ByVal value As Button)
            CmdAnalysis = value
        End Set
    End Property

    ''' <summary>
    ''' Button1 to Button5 map to view detail, export, clear, output chart and close. ButtonQuery is
    ''' the analysis button.
    ''' </summary>
    Private Property Button1 As Button
        Get
            Return CmdViewDetail
        End Get
        Set(ByVal value As Button)
            CmdViewDetail = value
        End Set
    End Property

    Private Property Button2 As Button
        Get
            Return CmdExport
        End Get
        Set(ByVal value As Button)
            CmdExport = value
        End Set
    End Property

    Private Property Button3 As Button
        Get
            Return CmdClear
        End Get
        Set(ByVal value As Button)
            CmdClear = value
        End Set
    End Property

    Private Property Button4 As Button
        Get
            Return cmdOutputChart
        End Get
        Set(ByVal value As Button)
            cmdOutputChart = value
        End Set
    End Property

    Private Property Button5 As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    ''' <summary>
    ''' Chart1, Chart and Chart_Income all return DataPivotChart, so code using any of the three
    ''' names draws on the same chart.
    ''' </summary>
    Private Property Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
        Set(ByVal value As System.Windows.Forms.DataVisualization.Charting.Chart)
            DataPivotChart = value
        End Set
    End Property

    Private Property ContextMenuStripGrid As ContextMenuStrip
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

    Private Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As DataGridView)
            DataView = value
        End Set
    End Property

    Private Property RichTextBox1 As RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As RichTextBox)
            rtbDataView = value
        End Set
    End Property

    Private Property ContextMenuStripText As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    Private Property SelectAllToolStripMenuItem As ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    Private Property CopyToolStripMenuItem As ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    ''' <summary>
    ''' FolderBrowserDialog1 is the Out_Dg folder dialog, which GetData also returns.
    ''' SaveFileDialog1 is the dialog for saving the chart.
    ''' </summary>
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

    ''' <summary>
    ''' From here on the aliases are read-only. They let code written under other control names
    ''' reach this window's controls without any setter. Several of them point at the same control.
    ''' </summary>
    Private ReadOnly Property Chart As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property Chart_Income As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    ''' <summary>
    ''' Panel1 is not a separate panel: it is the second panel of SplitContainer1, the top splitter,
    ''' and it is typed only as Control.
    ''' </summary>
    Private ReadOnly Property Panel1 As Control
        Get
            Return SplitContainer1.Panel2
        End Get
    End Property

    ''' <summary>
    ''' MSHFlex_Data, vsgrid and txtDIAG_DESC all return the DataView grid, so Get_Total_Income and
    ''' any code using these names read the same rows.
    ''' </summary>
    Private ReadOnly Property MSHFlex_Data As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property vsgrid As DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' RB_Chart_Pie and RB_Chart_Line are the pie and line radio buttons. CB_Chart_3D, despite its
    ''' prefix, is the 3D radio button and not a check box.
    ''' </summary>
    Private ReadOnly Property RB_Chart_Pie As RadioButton
        Get
            Return rbBiscuit
        End Get
    End Property

    Private ReadOnly Property RB_Chart_Line As RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    Private ReadOnly Property CB_Chart_3D As RadioButton
        Get
            Return rb3D
        End Get
    End Property

    ''' <summary>
    ''' Lbl_Analysis_Status writes to LabelReturnInfo, and Lbl_Total writes to
    ''' LabelStatisticAnalysis.
    ''' </summary>
    Private ReadOnly Property Lbl_Analysis_Status As Label
        Get
            Return LabelReturnInfo
        End Get
    End Property

    Private ReadOnly Property Lbl_Total As Label
        Get
            Return LabelStatisticAnalysis
        End Get
    End Property

    ''' <summary>
    ''' scContext, scData, scDateTime and scAllText are read-only views of the same four splitters
    ''' named above, in the order SplitContainer, 1, 3 and 2.
    ''' </summary>
    Private ReadOnly Property scContext As SplitContainer
        Get
            Return SplitContainer
        End Get
    End Property

    Private ReadOnly Property scData As SplitContainer
        Get
            Return SplitContainer1
        End Get
    End Property

    Private ReadOnly Property scDateTime As SplitContainer
        Get
            Return SplitContainer3
        End Get
    End Property

    Private ReadOnly Property scAllText As SplitContainer
        Get
            Return SplitContainer2
        End Get
    End Property

    Private ReadOnly Property txtDIAG_DESC As DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' XXTAB is the rich text box that shows the text view of the data.
    ''' </summary>
    Private ReadOnly Property XXTAB As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' Three names lead to each date picker. StartYear, dtpBeginYear and dtpStart_Order return
    ''' dtpStartYear. StartMon, dtpBeginMonth and dtpStart_Deal return dtpStartMonth. The end
    ''' pickers follow the same pattern.
    ''' </summary>
    Private ReadOnly Property StartYear As DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property StartMon As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property EndYear As DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property EndMon As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    Private ReadOnly Property dtpBeginYear As DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property dtpBeginMonth As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property dtpStart_Order As DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property dtpStart_Deal As DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property dtbEnd_Order As DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property dtbEnd_Deal As DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    'The conditions: date range on or off, the subject (its code in the hidden txtSubjectId) with or
    'without the subjects under it, the family member, the project and the source.
    Private ReadOnly Property rbtnMR As CheckBox
        Get
            ' rbtnMR, chkAllRef and Chk_Customer all return the cbDateInclude check box, so
            ' checking any of them means checking the one date-range switch.
            Return cbDateInclude
        End Get
    End Property

    Private ReadOnly Property chkAllRef As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    Private ReadOnly Property Chk_Customer As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    ''' <summary>
    ''' txtItemName, cmbDoctor and txt_SalesPerson return txtSubjectId as a TextBox, whatever their
    ''' prefixes suggest.
    ''' </summary>
    Private ReadOnly Property txtItemName As TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    Private ReadOnly Property cmbDoctor As TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    Private ReadOnly Property txt_SalesPerson As TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    ''' <summary>
    ''' Chk_Amt_TWD also returns txtSubjectId, but it is typed as Control, so only Control members
    ''' such as Text or Enabled can be reached through it.
    ''' </summary>
    Private ReadOnly Property Chk_Amt_TWD As Control
        Get
            Return txtSubjectId
        End Get
    End Property

    ''' <summary>
    ''' txtOpCmnt, txt_Department and txt_Amt_Unit return txtSubject, the subject's shown name as
    ''' opposed to its code. txt_Amt_Unit is again typed only as Control.
    ''' </summary>
    Private ReadOnly Property txtOpCmnt As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property txt_Department As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property txt_Amt_Unit As Control
        Get
            Return txtSubject
        End Get
    End Property

    ''' <summary>
    ''' chkExact, chkSubItem and Chk_Start_Order are all the cbUnderInclude switch, which decides
    ''' whether the subjects under the chosen one are included.
    ''' </summary>
    Private ReadOnly Property chkExact As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    Private ReadOnly Property chkSubItem As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    Private ReadOnly Property Chk_Start_Order As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    ''' <summary>
    ''' txtMemberName, cmbAllYear and txt_Deal are the family member combo box. The next three names
    ''' are the project text box, and the three after that are the source combo box.
    ''' </summary>
    Private ReadOnly Property txtMemberName As ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property cmbAllYear As ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property txt_Deal As ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property cboCondition2 As TextBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property cboYear As TextBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property txt_Customer As TextBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property cboCondition1 As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    Private ReadOnly Property cboMonth As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    Private ReadOnly Property txt_Units As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    'The defaults the reset (Initialize) restores: by subject, as columns, in 2D.
    Private ReadOnly Property Chk_Deal As RadioButton
        Get
            ' Chk_Deal, Chk_Department, Chk_EndOrder and Chk_Unit are the four analysis-kind radio
            ' buttons. The defaults named in the comment above refer to the controls behind these
            ' names.
            Return rbSubjectAnalysis
        End Get
    End Property

    Private ReadOnly Property Chk_Department As RadioButton
        Get
            Return rbDateAnalysis
        End Get
    End Property

    Private ReadOnly Property Chk_EndOrder As RadioButton
        Get
            Return rbObjAnalysis
        End Get
    End Property

    Private ReadOnly Property Chk_Unit As RadioButton
        Get
            Return rbSourceAnalysis
        End Get
    End Property

    ''' <summary>
    ''' RB_Sales is the column chart button (rbPole), and Chk_AmtPer is the 3D style button.
    ''' </summary>
    Private ReadOnly Property RB_Sales As RadioButton
        Get
            Return rbPole
        End Get
    End Property

    Private ReadOnly Property Chk_AmtPer As RadioButton
        Get
            Return rb3D
        End Get
    End Property

    ''' <summary>
    ''' chkSales is the only alias here for chkCursor.
    ''' </summary>
    Private ReadOnly Property chkSales As CheckBox
        Get
            Return chkCursor
        End Get
    End Property

    ' The conditions of the analysis as a where clause.
    Private Function GetQueryCondition() As Object
        ' GetQueryCondition and Get_Sql both return the result of MonthReadData as Object. Callers
        ' that need text, such as DrawChart, convert it with CStr.
        Return MonthReadData()
    End Function

    Private Function Get_Sql() As Object
        Return MonthReadData()
    End Function

    ''' <summary>
    ''' DrawChart builds its own condition and then draws. AutoRefreshData and Show_Analysis draw
    ''' with a condition the caller supplies. All three end in Display_Chart.
    ''' </summary>
    Private Sub DrawChart()
        Display_Chart(CStr(GetQueryCondition()))
    End Sub

    Private Sub AutoRefreshData(ByVal Condition As String)
        Display_Chart(Condition)
    End Sub

    Private Sub Show_Analysis(ByVal Condition As String)
        Display_Chart(Condition)
    End Sub

    ''' <summary>
    ''' DataViewGridData1 performs the window's reset through Initialize.
    ''' </summary>
    Private Sub DataViewGridData1()
        Initialize()
    End Sub

    ''' <summary>
    ''' LoadMenu fills the condition boxes through Init_TextBoxes rather than loading a menu.
    ''' </summary>
    Private Sub LoadMenu()
        Init_TextBoxes()
    End Sub

    ' The incomes under the conditions, totalled by subject, month, family member or source as
    ' the analysis kind asks: the name first, then the amount.
    Private Function Recordset_Query(ByVal Condition As String) As String
        ' The condition is appended straight after the table name, so it must be empty or start
        ' with a space, for example " WHERE Item_Id = 'x'". That condition yields the inner query
        ' "(SELECT * FROM M_Income WHERE Item_Id = 'x') n", which the outer queries read as n.
        Dim Source_Sql As String = "(SELECT * FROM M_Income" & Condition & ") n"
        ' The kinds are tested in the order month, family member, source. When none of these three
        ' is checked, the query falls through to the subject grouping at the end. Every branch
        ' sums Amt * Amount per row, so a row with Amt 2 and Amount 50 adds 100.
        If rbDateAnalysis.Checked Then
            ' SQLite's strftime('%Y-%m') cuts each date to year and month. All incomes of one
            ' month therefore collapse into one row named by that year-month text.
            Return "SELECT strftime('%Y-%m', n.Income_Date) AS 月份, Sum(n.Amt * n.Amount) AS 金额 FROM " & Source_Sql & " GROUP BY strftime('%Y-%m', n.Income_Date)"
        ElseIf rbObjAnalysis.Checked Then
            ' The LEFT JOIN keeps incomes whose Member_Id has no family row. Grouping by Member_Id
            ' as well as by name keeps two such unknown ids as separate rows, each with a null
            ' name.
            Return "SELECT f.Member_Name AS 家庭成员, Sum(n.Amt * n.Amount) AS 金额 FROM " & Source_Sql & " LEFT JOIN M_Sys_Family f ON f.Member_Id = n.Member_Id GROUP BY n.Member_Id, f.Member_Name"
        ElseIf rbSourceAnalysis.Checked Then
            Return "SELECT n.Occur_Source AS 收入来源, Sum(n.Amt * n.Amount) AS 金额 FROM " & Source_Sql & " GROUP BY n.Occur_Source"
        End If
        ' This is the default grouping by subject. Grouping by Item_Id keeps two subjects that
        ' share a name apart, and an unmatched Item_Id gives a row with a null name.
        Return "SELECT i.Item_Name AS 科目名称, Sum(n.Amt * n.Amount) AS 金额 FROM " & Source_Sql & " LEFT JOIN M_Sys_Item i ON i.Item_Id = n.Item_Id GROUP BY n.Item_Id, i.Item_Name"
    End Function

    ' The total of the amounts in the grid.
    Private Function Get_Total_Income() As String
        ' inCome is reset on every call, so calling this twice does not double the total.
        inCome = 0
        ' The sum reads the second column, which every query in Recordset_Query fills with the
        ' amount. Cells that are not numeric, such as empty or null ones, are skipped. Cells 100,
        ' empty and 250.5 give 350.5 before formatting with two decimals.
        For Each Row As DataGridViewRow In DataView.Rows
            If IsNumeric(Row.Cells(1).Value) Then inCome += CDbl(Row.Cells(1).Value)
        Next
        Return Format_Amount(inCome, 2)
    End Function

    ' Keeps the window idle while a condition is read; every control of this window has a value.
    Private Sub CntrlInit(ByVal frm As Form)
        ' The wait cursor is set on the form passed in, while CntrlDone restores the cursor only
        ' on this window. The pair therefore undo each other only when frm is this window.
        frm.Cursor = Cursors.WaitCursor
    End Sub

    Private Function CntrlIsEmpty(ByVal frm As Form) As Boolean
        ' CntrlIsEmpty returns False whatever form it is given, so a caller never stops on an
        ' empty condition.
        Return False
    End Function

    Private Sub CntrlDone()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' IsNullDate applies the general null test and checks nothing specific to dates.
    ''' </summary>
    Private Function IsNullDate(ByVal Value As Object) As Boolean
        Return IsNullValue(Value)
    End Function

    ''' <summary>
    ''' GetData returns the Out_Dg folder dialog itself, not any data read through it.
    ''' </summary>
    Private Function GetData() As Object
        Return Out_Dg
    End Function

    Private Sub InitMDIChild(ByVal frm As Form)
        ShowForm(frm)
    End Sub

    ''' <summary>
    ''' QueryResult opens the subject tree. The tree is handed the control for the chosen code and
    ''' the control for its name, plus a filter type, all passed on unchanged.
    ''' </summary>
    Private Sub QueryResult(ByVal frm As Form, ByVal IdControl As Control, ByVal NameControl As Control, ByVal FilterType As String)
        AppModules.AppFunctions.ShowSubjectTree(frm, IdControl, NameControl, FilterType)
    End Sub

    ''' <summary>
    ''' ChangeSelectionByKey runs the key-up handler and MoveCursorByKey runs the key-down handler,
    ''' so each must be wired to the matching key event.
    ''' </summary>
    Private Sub ChangeSelectionByKey(ByVal e As KeyEventArgs)
        KeyUp_LR(e)
    End Sub

    Private Sub MoveCursorByKey(ByVal e As KeyEventArgs)
        KeyDown_LR(e)
    End Sub

End Class

''' <summary>
''' The list of a combo box from a stored SQL, as Frm_Income_Analysis names it.
''' </summary>
Public Class ModTools

    ''' <summary>
    ''' Bind_TextBox fills a combo box list, not a text box. The six arguments go on in the same
    ''' order that Frm_Income_Edit.SetupComboBox passes them to FillComboFromSql.
    ''' </summary>
    Public Shared Sub Bind_TextBox(ByVal ctrl As Object, ByVal SqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

End Class

''' <summary>
''' The empty check as Frm_Income_Analysis names it.
''' </summary>
Public Class Mod_Function

    ''' <summary>
    ''' IsNullOrEmptyValue hands the value to Public_Main unchanged.
    ''' </summary>
    Public Shared Function IsNullOrEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsNullOrEmptyValue(Value)
    End Function

End Class

''' <summary>
''' Saving a chart as a picture, as Frm_Income_Analysis names it.
''' </summary>
Public Class ChartHelper

    ''' <summary>
    ''' ProcessChart passes the panel and the chart to Common.ChartHelper.ExportChart.
    ''' </summary>
    Public Shared Sub ProcessChart(ByVal panel As Object, ByVal chart As Object)
        Common.ChartHelper.ExportChart(panel, chart)
    End Sub

End Class
