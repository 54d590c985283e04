Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' The names the pieces of Frm_Finance_Budget_Analysis use for its controls, objects and helpers;
''' each reads the control the designer lays out, or hands on to the program's own.
''' </summary>
Partial Public Class Frm_Finance_Budget_Analysis

#Region "The pieces' names of the controls"
    ''' <summary>
    ''' Chart, Chart1 and Chart_Budget all return DataGridView3, so the query's drawing, the
    ''' mouse-move labels and the arrow-key cursor all act on one chart control.
    ''' </summary>
    Private ReadOnly Property Chart() As Chart
        Get
            Return DataGridView3
        End Get
    End Property

    Private ReadOnly Property Chart1() As Chart
        Get
            Return DataGridView3
        End Get
    End Property

    Private ReadOnly Property Chart_Budget() As Chart
        Get
            Return DataGridView3
        End Get
    End Property

    Private ReadOnly Property DataGridView_List() As DataGridView
        Get
            Return dgv
        End Get
    End Property

    ''' <summary>
    ''' DataGridView_List and FarPoint both return dgv, so the grid the query fills is the one
    ''' DataViewTable shows and the export hands to Frm_ProcessBar.
    ''' </summary>
    Private ReadOnly Property FarPoint() As DataGridView
        Get
            Return dgv
        End Get
    End Property

    ' The text view, a RichTextBox that prints.
    Private ReadOnly Property rtbPrint() As Global.rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Get
            ' Print, preview and the Excel menu all pass this box on, and DataViewText fills it
            ' from the grid.
            Return DataGridView5
        End Get
    End Property

    ''' <summary>
    ''' Load sets AutoScroll on this name, so SplitContainer4's panels are the ones changed.
    ''' </summary>
    Private ReadOnly Property SplitContainer3() As SplitContainer
        Get
            Return SplitContainer4
        End Get
    End Property

    ' The query: dates, subject (code and name), member, exact subject.
    Private ReadOnly Property Dtp_Start() As DateTimePicker
        Get
            Return ksrq
        End Get
    End Property

    ''' <summary>
    ''' CB_Start and Dtp_Start are both ksrq, so the reset's date six months back is the start date
    ''' the filter reads.
    ''' </summary>
    Private ReadOnly Property CB_Start() As DateTimePicker
        Get
            Return ksrq
        End Get
    End Property

    Private ReadOnly Property Dtp_End() As DateTimePicker
        Get
            Return jsrq
        End Get
    End Property

    ''' <summary>
    ''' CB_Chart_Date is Dtp_End under another name, so after a reset the end date is today.
    ''' </summary>
    Private ReadOnly Property CB_Chart_Date() As DateTimePicker
        Get
            Return jsrq
        End Get
    End Property

    Private ReadOnly Property Chk_Date() As CheckBox
        Get
            ' InitControls never sets this box, so a reset leaves the date filter on or off as it
            ' was.
            Return date2
        End Get
    End Property

    Private ReadOnly Property Txt_Item() As TextBox
        Get
            Return ds6
        End Get
    End Property

    Private ReadOnly Property ToolStripTextBox3() As TextBox
        Get
            ' Clearing ToolStripTextBox3 on reset clears Txt_Item, the subject filter.
            Return ds6
        End Get
    End Property

    Private ReadOnly Property Lst_Item() As TextBox
        Get
            Return TextBox2
        End Get
    End Property

    Private ReadOnly Property ToolStripTextBox2() As TextBox
        Get
            ' Clicking TextBox2 opens the subject picker, which fills this box and ds6.
            Return TextBox2
        End Get
    End Property

    Private ReadOnly Property Txt_Member() As ComboBox
        Get
            Return ComboBox2
        End Get
    End Property

    Private ReadOnly Property Cmb_Item() As ComboBox
        Get
            ' Txt_Member and Cmb_Item are one combo: LoadItemCombo fills it, reset blanks it, and
            ' the filter reads it as the member.
            Return ComboBox2
        End Get
    End Property

    Private ReadOnly Property Chk_Exact() As CheckBox
        Get
            Return CheckBox11
        End Get
    End Property

    Private ReadOnly Property ChkBox() As CheckBox
        Get
            ' The reset unticks this, so the default subject filter is a prefix match (like 'x%').
            Return CheckBox11
        End Get
    End Property

    ' The chart: column (ys_wh1), line (ys_zx1) or pie (ys_zx2); flat (tj_year) or 3D (tj_jd).
    Private ReadOnly Property ChkLinear_S() As RadioButton
        Get
            Return ys_wh1
        End Get
    End Property

    Private ReadOnly Property RadioButton_Line() As RadioButton
        Get
            ' RadioButton_Line and ChkMarker are one button; the reset ticks ys_wh1 and unticks
            ' this and ys_zx2, so btn_Query_Click falls to column mode.
            Return ys_zx1
        End Get
    End Property

    Private ReadOnly Property ChkMarker() As RadioButton
        Get
            Return ys_zx1
        End Get
    End Property

    Private ReadOnly Property RadioButton_Pie() As RadioButton
        Get
            Return ys_zx2
        End Get
    End Property

    Private ReadOnly Property ChkAutoScale() As RadioButton
        Get
            Return ys_zx2
        End Get
    End Property

    Private ReadOnly Property ChkPanel() As RadioButton
        Get
            Return tj_year
        End Get
    End Property

    Private ReadOnly Property CheckBox_3D() As RadioButton
        Get
            ' The reset unticks this after ticking tj_year, so Is3D starts False.
            Return tj_jd
        End Get
    End Property

    Private ReadOnly Property RadFitHor() As RadioButton
        Get
            Return tj_jd
        End Get
    End Property

    ' Whether a point's value is labelled when the mouse is on it.
    Private ReadOnly Property Ck_ShowLabels() As ToolStripMenuItem
        Get
            Return ToolStripMenuItem4
        End Get
    End Property

    Private ReadOnly Property ChkShowValue() As ToolStripMenuItem
        Get
            Return ToolStripMenuItem4
        End Get
    End Property

    Private ReadOnly Property Lbl_Tip() As Label
        Get
            Return Label2
        End Get
    End Property
#End Region

#Region "Objects and helpers"
    Private ReadOnly Property SystemModule() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property Member_Function() As clsFamilyMember
        Get
            ' Its Get_Member_Id turns the member text into the id put into the filter.
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property Public_Function() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' The folder the export writes to.
    Private ReadOnly Property OutObject() As FolderBrowserDialog
        Get
            Return FolderBrowserDialog1
        End Get
    End Property

    ' This form does not switch the main window to full screen.
    Private FullSCreen As Boolean

    Private Sub CloseFullSCreen()
        FullSCreen = False
    End Sub

    ''' <summary>
    ''' The condition is appended straight after the table name, which is why GetQueryCondition
    ''' returns either empty text or text starting with " where ".
    ''' </summary>
    Private Sub LoadBudgetData(ByVal Condition As String)
        btn_Query_Click(Condition)
    End Sub

    Private Sub ShowBudgetChart(ByVal Condition As String)
        LoadBudgetData(Condition)
    End Sub

    Private Function GetSelectedPeriod() As Object
        Return GetQueryCondition()
    End Function

    ''' <summary>
    ''' Reset therefore also re-runs the query, since InitControls ends with ShowBudgetChart; Load
    ''' calls both InitControls and this, so the query runs twice there.
    ''' </summary>
    Private Sub SetDefaultConditions()
        InitControls()
    End Sub

    Private Sub CommitFormInput(ByVal frm As Form)
        ' Validate commits an edit still pending in the focused control before the search reads
        ' the inputs.
        frm.Validate()
    End Sub

    Private Function HasInvalidInput(ByVal frm As Form) As Boolean
        ' Always False, so the search goes on to the date-order test.
        Return False
    End Function

    ' The subject picker, filling the code box and the name box.
    Private Sub Sort_Input_Data(ByVal frm As Object, ByVal idBox As Object, ByVal nameBox As Object, ByVal filter As String)
        AppModules.AppFunctions.ShowSubjectTree(frm, idBox, nameBox, filter)
    End Sub

    Private Sub ShowProcessForm(ByVal frm As Form)
        ShowForm(frm)
    End Sub

    Private Sub PrintReport(ByVal rtb As RichTextBox)
        Common.Print(rtb)
    End Sub

    Private Sub PrintReportPreview(ByVal rtb As RichTextBox)
        ' Preview makes the same call as print.
        Common.Print(rtb)
    End Sub

    Private Sub PrintToExecl(ByVal rtb As RichTextBox)
        ' The text box is passed only as the sender, which the export handler does not read; it
        ' hands over the grid and the folder dialog.
        toolStripButton_Export_Click(rtb, EventArgs.Empty)
    End Sub

    ' Arrow keys move the chart's cursor; with Shift they also stretch the selection.
    Private Sub MoveCursor(ByVal e As KeyEventArgs)
        UpdateChartCursor(e)
    End Sub

    ''' <summary>
    ''' Both key handlers pass the event to the same routine.
    ''' </summary>
    Private Sub SelectRange(ByVal e As KeyEventArgs)
        UpdateChartCursor(e)
    End Sub

    ' Selects the grid row of the point under the chart's cursor.
    Private Sub RefreshDataViewSelection()
        Dim Position As Double = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
        ' NaN means the cursor has not been placed, so there is no row to select.
        If Double.IsNaN(Position) Then Exit Sub
        ' Points with text X values sit at positions 1, 2, 3, so rounding and subtracting 1 gives
        ' the row: 2.6 gives row 2, and 2.5 rounds to even, 2, giving row 1.
        Dim RowIndex As Integer = CInt(Math.Round(Position)) - 1
        ' Guards a cursor left beyond the rows after a query with fewer rows.
        If RowIndex >= 0 And RowIndex < dgv.RowCount Then
            dgv.CurrentCell = dgv.Rows(RowIndex).Cells(0)
        End If
    End Sub
#End Region

End Class
