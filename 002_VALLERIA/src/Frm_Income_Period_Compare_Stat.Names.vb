''' <summary>
''' The controls of this window under the other names its pieces use (the layout in
''' Frm_Income_Period_Compare_Stat.Layout.Designer.vb and the code in its .vb/.PeriodFormats.vb/.ShowData.vb/.FormEvents.vb
''' pieces), and the shared objects and helpers they call.
''' </summary>
Partial Public Class Frm_Income_Period_Compare_Stat

    ''' <summary>
    ''' The getter and setter both go through the designer field ToolStripMenuItem1. Assigning
    ''' through this name replaces the item that field holds.
    ''' </summary>
    Private Property StripMenuWps As ToolStripMenuItem
        Get
            Return ToolStripMenuItem1
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuItem1 = value
        End Set
    End Property

    ''' <summary>
    ''' This is the same pass-through as StripMenuWps, over ToolStripMenuItem2.
    ''' </summary>
    Private Property StripMenuEdit As ToolStripMenuItem
        Get
            Return ToolStripMenuItem2
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuItem2 = value
        End Set
    End Property

    ''' <summary>
    ''' This is the writable alias of SplitMainArea. SplitContainer3 reads the same field, so a
    ''' container set here is what SplitContainer3 then returns.
    ''' </summary>
    Private Property SplitContainer1 As SplitContainer
        Get
            Return SplitMainArea
        End Get
        Set(ByVal value As SplitContainer)
            SplitMainArea = value
        End Set
    End Property

    ''' <summary>
    ''' This is the only name in this piece for the box txtSubjectId. Reads and writes both go to
    ''' that field.
    ''' </summary>
    Private Property txtHidden As TextBox
        Get
            Return txtSubjectId
        End Get
        Set(ByVal value As TextBox)
            txtSubjectId = value
        End Set
    End Property

    ''' <summary>
    ''' Both accessors use CmdOutFile, so code that enables, hides or replaces btnDelete acts on
    ''' that button.
    ''' </summary>
    Private Property btnDelete As Button
        Get
            Return CmdOutFile
        End Get
        Set(ByVal value As Button)
            CmdOutFile = value
        End Set
    End Property

    ''' <summary>
    ''' btnQuery and CmdQuery are the same button field.
    ''' </summary>
    Private Property btnQuery As Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As Button)
            CmdQuery = value
        End Set
    End Property

    ''' <summary>
    ''' btnExit is CmdClose under another name.
    ''' </summary>
    Private Property btnExit As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    ''' <summary>
    ''' dtpEnd, TO_Date and DateTimePickerPeriod2 all resolve to dtpEndDate. When Show_Data resets
    ''' TO_Date.Value after a reversed range, the change shows through all three names.
    ''' </summary>
    Private Property dtpEnd As DateTimePicker
        Get
            Return dtpEndDate
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' dtpStart, Start_Date, Udt_P_YM and DateTimePickerPeriod1 all resolve to dtpStartDate.
    ''' Show_Data reads Start_Date.Value as the range start and may overwrite it with twelve months
    ''' before today.
    ''' </summary>
    Private Property dtpStart As DateTimePicker
        Get
            Return dtpStartDate
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' lblDateSep is the label field LabelPwd2.
    ''' </summary>
    Private Property lblDateSep As Label
        Get
            Return LabelPwd2
        End Get
        Set(ByVal value As Label)
            LabelPwd2 = value
        End Set
    End Property

    ''' <summary>
    ''' chkInsertBefore and CheckExact both resolve to cbUnderInclude. When it is checked, Show_Data
    ''' filters Item_Id with a like pattern ending in *; otherwise it uses equality.
    ''' </summary>
    Private Property chkInsertBefore As CheckBox
        Get
            Return cbUnderInclude
        End Get
        Set(ByVal value As CheckBox)
            cbUnderInclude = value
        End Set
    End Property

    Private Property lblSubject As Label
        Get
            Return LabelSubject
        End Get
        Set(ByVal value As Label)
            LabelSubject = value
        End Set
    End Property

    ''' <summary>
    ''' cboMode and ComboBox_Item both resolve to the ComboBox field txtOccurSource. Its value, read
    ''' through Get_Combo_Value, becomes Show_Data's Occur_Source filter.
    ''' </summary>
    Private Property cboMode As ComboBox
        Get
            Return txtOccurSource
        End Get
        Set(ByVal value As ComboBox)
            txtOccurSource = value
        End Set
    End Property

    Private Property lblMode As Label
        Get
            Return Label6
        End Get
        Set(ByVal value As Label)
            Label6 = value
        End Set
    End Property

    ''' <summary>
    ''' grpPeriod is the group box gbCondition.
    ''' </summary>
    Private Property grpPeriod As GroupBox
        Get
            Return gbCondition
        End Get
        Set(ByVal value As GroupBox)
            gbCondition = value
        End Set
    End Property

    ''' <summary>
    ''' rdoBillNo, Check3Month and RadioButtonNWeek all resolve to rbQuarterReport, so checking it
    ''' through any of these names puts Show_Data in quarter mode.
    ''' </summary>
    Private Property rdoBillNo As RadioButton
        Get
            Return rbQuarterReport
        End Get
        Set(ByVal value As RadioButton)
            rbQuarterReport = value
        End Set
    End Property

    ''' <summary>
    ''' rdoYear, CheckYear and RadioButtonYear resolve to rbYearReport. Show_Data picks its year
    ''' query when neither the month nor the quarter button is checked, and it uses CheckYear to
    ''' size the columns.
    ''' </summary>
    Private Property rdoYear As RadioButton
        Get
            Return rbYearReport
        End Get
        Set(ByVal value As RadioButton)
            rbYearReport = value
        End Set
    End Property

    ''' <summary>
    ''' rdoMonth, CheckMonth and RadioButtonNMonth resolve to rbMonthReport, which Show_Data tests
    ''' before the other two modes.
    ''' </summary>
    Private Property rdoMonth As RadioButton
        Get
            Return rbMonthReport
        End Get
        Set(ByVal value As RadioButton)
            rbMonthReport = value
        End Set
    End Property

    ''' <summary>
    ''' dgvData, DataGridView1, UltraGrid1 and Grid_Result are all DataView. The rows Show_Data
    ''' writes through DataGridView1 are therefore what every other name shows.
    ''' </summary>
    Private Property dgvData As DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As DataGridView)
            DataView = value
        End Set
    End Property

    ''' <summary>
    ''' cms_grid is the context menu field DataContextMenu.
    ''' </summary>
    Private Property cms_grid As ContextMenuStrip
        Get
            Return DataContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            DataContextMenu = value
        End Set
    End Property

    ''' <summary>
    ''' StripMenuPrintPreview and btnDataView_tb both resolve to ContextTableView.
    ''' </summary>
    Private Property StripMenuPrintPreview As ToolStripMenuItem
        Get
            Return ContextTableView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ContextTableView = value
        End Set
    End Property

    ''' <summary>
    ''' StripMenuCurrentPrinter resolves to ContextTextView.
    ''' </summary>
    Private Property StripMenuCurrentPrinter As ToolStripMenuItem
        Get
            Return ContextTextView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ContextTextView = value
        End Set
    End Property

    ''' <summary>
    ''' rtbReport is the only writable name for rtbDataView. rtbPrint, seekGrid and Chart_Result
    ''' read the same field, so a box assigned here is what they return.
    ''' </summary>
    Private Property rtbReport As RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As RichTextBox)
            rtbDataView = value
        End Set
    End Property

    ''' <summary>
    ''' cms_rich is the context menu field CopyContextMenu.
    ''' </summary>
    Private Property cms_rich As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    Private Property StripMenuCopy As ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    Private Property StripMenuSelectAll As ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    ''' <summary>
    ''' FolderBrowserDialog1 and the read-only Panel_Output both resolve to Out_Dg.
    ''' </summary>
    Private Property FolderBrowserDialog1 As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
        Set(ByVal value As FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property

    Private ReadOnly Property rtbPrint As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property seekGrid As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' This is typed as Control, so callers using this name reach only the Control members of
    ''' rtbDataView.
    ''' </summary>
    Private ReadOnly Property Chart_Result As Control
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property UltraGrid1 As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property Grid_Result As DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' The type is FolderBrowserDialog, so this is a read-only view of the same dialog Out_Dg.
    ''' </summary>
    Private ReadOnly Property Panel_Output As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

    Private ReadOnly Property btnDataView_tb As ToolStripMenuItem
        Get
            Return ContextTableView
        End Get
    End Property

    Private ReadOnly Property SplitContainer3 As SplitContainer
        Get
            Return SplitMainArea
        End Get
    End Property

    Private ReadOnly Property Start_Date As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property TO_Date As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property Udt_P_YM As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property DateTimePickerPeriod1 As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property DateTimePickerPeriod2 As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property CheckMonth As RadioButton
        Get
            Return rbMonthReport
        End Get
    End Property

    Private ReadOnly Property Check3Month As RadioButton
        Get
            Return rbQuarterReport
        End Get
    End Property

    Private ReadOnly Property CheckYear As RadioButton
        Get
            Return rbYearReport
        End Get
    End Property

    Private ReadOnly Property RadioButtonNMonth As RadioButton
        Get
            Return rbMonthReport
        End Get
    End Property

    Private ReadOnly Property RadioButtonNWeek As RadioButton
        Get
            Return rbQuarterReport
        End Get
    End Property

    Private ReadOnly Property RadioButtonYear As RadioButton
        Get
            Return rbYearReport
        End Get
    End Property

    Private ReadOnly Property ComboBox_Item As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    'The subject typed in txtSubject; "include lower levels" widens it to the subjects under it.
    Private ReadOnly Property TextBox_Query As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property CheckExact As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    ''' <summary>
    ''' DataGridViewToText and Public_DataGridView_Set both return the shared DataGridViewSetting.
    ''' Show_Data copies it into a local variable and afterwards clears only that local.
    ''' </summary>
    Private ReadOnly Property DataGridViewToText As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property Public_DataGridView_Set As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ''' <summary>
    ''' Show_Data runs QueryExt through this link. It calls DbDisconnect after closing the last
    ''' recordset, and again in its error path once a query has started.
    ''' </summary>
    Private ReadOnly Property Public_Db As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property sys_log As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' Typed Object, so Show_Data's calls on it (RecordCount, Filter, MoveNext, Close) bind late at
    ''' run time. The setter writes Rs itself, the field DB_Access.rs_data also reads and writes, so
    ''' setting Nothing here clears it there too.
    ''' </summary>
    Private Property Public_Rs As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ''' <summary>
    ''' This is read once, when the window object is created, from the application's product name.
    ''' </summary>
    Private Gn_AppName As String = Application.ProductName

    ' Set when closing this window is to free what the windows hold.
    Private IsRegenerateSysLog As Boolean

    ''' <summary>
    ''' The method has no logic of its own. The release work is all in
    ''' FormRoutines.ReleaseMemoryOnFormClose, which receives this window.
    ''' </summary>
    Private Sub Create_Form_XML()
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    ''' <summary>
    ''' Delegates to ReportReconstruction with no arguments.
    ''' </summary>
    Private Sub Init_Controls()
        ReportReconstruction()
    End Sub

    ''' <summary>
    ''' frm is passed through unchanged, so the style goes to whatever form the caller gives, not
    ''' necessarily this one.
    ''' </summary>
    Private Sub Init_Form_Position(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    ''' <summary>
    ''' Delegates to UpdatePeriodDateFormats with no arguments.
    ''' </summary>
    Private Sub Change_Period()
        UpdatePeriodDateFormats()
    End Sub

    ''' <summary>
    ''' Show_Data uses the result as the Occur_Source value. A null or empty result means no source
    ''' filter is added.
    ''' </summary>
    Private Function Get_Combo_Value(ByVal ctrl As Object) As String
        Return GetComboValue(ctrl)
    End Function

    ''' <summary>
    ''' Show_Data appends " and " to each result and later drops the last five characters. The
    ''' returned text must therefore end with the condition itself, not with a joiner.
    ''' </summary>
    Private Function Build_Condition(ByVal FieldText As Object, ByVal Value As Object) As String
        Return BuildCondition(FieldText, Value)
    End Function

    Private Sub Show_ProcessBar(ByVal frm As Form)
        ShowForm(frm)
    End Sub

    ' The export of the grid (Frm_ProcessBar), as the export button runs it.
    Private Sub Export_Excel(ByVal ctrl As Object)
        ' ctrl is passed as the sender and EventArgs.Empty as the event data, so the handler runs
        ' as it would for a click with that sender.
        btnSearch_Click(ctrl, EventArgs.Empty)
    End Sub

    Private Sub Export_Document(ByVal rtb As RichTextBox)
        ' Hands rtb to rtbPrint_dll.rtbPrint.SaveRtf, which does the saving.
        rtbPrint_dll.rtbPrint.SaveRtf(rtb)
    End Sub

    Private Sub Print_Grid(ByVal rtb As RichTextBox)
        ModPrint.PrintContent(rtb)
    End Sub

    Private Sub Print_Form(ByVal frm As Form, ByVal grid As DataGridView, ByVal ctrl As Control, ByVal Title As String)
        ' Print_Grid and Print_Form both end in ModPrint.PrintContent. This one passes the Control
        ' argument ctrl.
        ModPrint.PrintContent(ctrl)
    End Sub

End Class

''' <summary>
''' The list of a combo box from a stored SQL, as Frm_Income_Period_Compare_Stat names it.
''' </summary>
Public Class FormatCombo

    Public Shared Sub ComboAddTypeItem(ByVal ctrl As ComboBox, ByVal SqlName As String, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        ' This is the same FillComboFromSql call as Frm_Income_Subject_Stat.initcbxData. Here
        ' SqlName is typed String, and the other four settings are passed unchanged.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

End Class
