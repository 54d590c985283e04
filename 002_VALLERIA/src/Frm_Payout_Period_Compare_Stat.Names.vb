''' <summary>
''' The controls of this window under the other names its pieces use (the layout in
''' Frm_Payout_Period_Compare_Stat.Layout.Designer.vb and the code in its .vb/.TimeFormat.vb/.ShowData.vb/.FormEvents.vb pieces),
''' and the shared objects and helpers they call.
''' </summary>
Partial Public Class Frm_Payout_Period_Compare_Stat

    ''' <summary>
    ''' The export menu items under the names the other pieces use. Each setter writes back to the
    ''' designer field, so assigning through either name replaces the same control.
    ''' </summary>
    Private Property menuvioExcel2007 As ToolStripMenuItem
        Get
            Return ToolStripMenuItem1
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuItem1 = value
        End Set
    End Property

    Private Property menuvioCSV As ToolStripMenuItem
        Get
            Return ToolStripMenuItem2
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuItem2 = value
        End Set
    End Property

    ''' <summary>
    ''' Like every read-write alias here, the getter and setter go straight to one designer control,
    ''' so both names always refer to the same object.
    ''' </summary>
    Private Property vsbLine2 As Splitter
        Get
            Return Splitter1
        End Get
        Set(ByVal value As Splitter)
            Splitter1 = value
        End Set
    End Property

    Private Property SplitContainer3 As SplitContainer
        Get
            Return SplitMainArea
        End Get
        Set(ByVal value As SplitContainer)
            SplitMainArea = value
        End Set
    End Property

    ''' <summary>
    ''' Btn_view, Button2 and Btn_export are CmdQuery, CmdClose and CmdOutFile, the buttons whose
    ''' Click events FormEvents handles.
    ''' </summary>
    Private Property Btn_view As Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As Button)
            CmdQuery = value
        End Set
    End Property

    Private Property Button2 As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    Private Property Btn_export As Button
        Get
            Return CmdOutFile
        End Get
        Set(ByVal value As Button)
            CmdOutFile = value
        End Set
    End Property

    ''' <summary>
    ''' Dv_begin, Pic_Begin_Date, dtpStartTime and dtpDate all return dtpStartDate, so the day-back
    ''' and day-forward handlers move the start of the period.
    ''' </summary>
    Private Property Dv_begin As DateTimePicker
        Get
            Return dtpStartDate
        End Get
        Set(ByVal value As DateTimePicker)
            dtpStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Dv_end, Pic_End_Date and dtpEndTime all return dtpEndDate.
    ''' </summary>
    Private Property Dv_end As DateTimePicker
        Get
            Return dtpEndDate
        End Get
        Set(ByVal value As DateTimePicker)
            dtpEndDate = value
        End Set
    End Property

    Private Property Label1 As Label
        Get
            Return LabelPwd2
        End Get
        Set(ByVal value As Label)
            LabelPwd2 = value
        End Set
    End Property

    ''' <summary>
    ''' Rad_Y, Chk_Exact_Match and chkDateRange are all cbUnderInclude, one checkbox read under
    ''' three names.
    ''' </summary>
    Private Property Rad_Y As CheckBox
        Get
            Return cbUnderInclude
        End Get
        Set(ByVal value As CheckBox)
            cbUnderInclude = value
        End Set
    End Property

    Private Property Label2 As Label
        Get
            Return Label6
        End Get
        Set(ByVal value As Label)
            Label6 = value
        End Set
    End Property

    Private Property Txt_Title As TextBox
        Get
            Return txtSubject
        End Get
        Set(ByVal value As TextBox)
            txtSubject = value
        End Set
    End Property

    ''' <summary>
    ''' Cbo_Year and Cmb_Category are both txtOccurSource, a ComboBox despite the txt prefix.
    ''' </summary>
    Private Property Cbo_Year As ComboBox
        Get
            Return txtOccurSource
        End Get
        Set(ByVal value As ComboBox)
            txtOccurSource = value
        End Set
    End Property

    Private Property Label3 As Label
        Get
            Return LabelSubject
        End Get
        Set(ByVal value As Label)
            LabelSubject = value
        End Set
    End Property

    Private Property Panel10 As GroupBox
        Get
            Return gbCondition
        End Get
        Set(ByVal value As GroupBox)
            gbCondition = value
        End Set
    End Property

    ''' <summary>
    ''' The three rad_Earn_CaclPath names, the Rdo_ names and the Payday names map to rbMonthReport,
    ''' rbQuarterReport and rbYearReport, in that order.
    ''' </summary>
    Private Property rad_Earn_CaclPath_YYMM As RadioButton
        Get
            Return rbMonthReport
        End Get
        Set(ByVal value As RadioButton)
            rbMonthReport = value
        End Set
    End Property

    Private Property rad_Earn_CaclPath_YM As RadioButton
        Get
            Return rbQuarterReport
        End Get
        Set(ByVal value As RadioButton)
            rbQuarterReport = value
        End Set
    End Property

    Private Property rad_Earn_CaclPath_G As RadioButton
        Get
            Return rbYearReport
        End Get
        Set(ByVal value As RadioButton)
            rbYearReport = value
        End Set
    End Property

    ''' <summary>
    ''' VB names are case-insensitive, so the dataGridView1 that the export button passes to the
    ''' progress form is this property, which is DataView.
    ''' </summary>
    Private Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As DataGridView)
            DataView = value
        End Set
    End Property

    Private Property ContextMenuStripx As ContextMenuStrip
        Get
            Return DataContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            DataContextMenu = value
        End Set
    End Property

    Private Property menu_browser As ToolStripMenuItem
        Get
            Return ContextTextView
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ContextTextView = value
        End Set
    End Property

    ''' <summary>
    ''' Txt_Memo, MsgReport and rtbPrint1 all return rtbDataView. The copy, select-all, cut, font
    ''' and page-setup handlers therefore all act on the same report text.
    ''' </summary>
    Private Property Txt_Memo As RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As RichTextBox)
            rtbDataView = value
        End Set
    End Property

    Private Property MenuStrip1 As ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    Private Property Menu_EditSelectAll As ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    ' menu_editcopy and Menu_EditCopy are one name: the copy item, which ends in MenuStrip1.
    Private Property Menu_EditCopy As ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    ''' <summary>
    ''' txtCsvEncoding is the txtSubjectId box under this name.
    ''' </summary>
    Private Property txtCsvEncoding As TextBox
        Get
            Return txtSubjectId
        End Get
        Set(ByVal value As TextBox)
            txtSubjectId = value
        End Set
    End Property

    ''' <summary>
    ''' FolderBrowserDialog1 and ctlOutObj both return Out_Dg, the dialog that the export button
    ''' gives the progress form as OutObj.
    ''' </summary>
    Private Property FolderBrowserDialog1 As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
        Set(ByVal value As FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property

    Private ReadOnly Property MsgReport As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property rtbPrint1 As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' Data_Show_DataGV and dGV_Main also return DataView, so every grid name in this class reaches
    ''' one control.
    ''' </summary>
    Private ReadOnly Property Data_Show_DataGV As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property dGV_Main As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property ctlOutObj As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

    Private ReadOnly Property Pic_Begin_Date As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property Pic_End_Date As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property dtpStartTime As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property dtpEndTime As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property dtpDate As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property Rdo_Month As RadioButton
        Get
            Return rbMonthReport
        End Get
    End Property

    Private ReadOnly Property Rdo_Quarter As RadioButton
        Get
            Return rbQuarterReport
        End Get
    End Property

    Private ReadOnly Property Rdo_Year As RadioButton
        Get
            Return rbYearReport
        End Get
    End Property

    Private ReadOnly Property rbcMonthPayday As RadioButton
        Get
            Return rbMonthReport
        End Get
    End Property

    Private ReadOnly Property rbtDayPayday As RadioButton
        Get
            Return rbQuarterReport
        End Get
    End Property

    Private ReadOnly Property rbtYearPayday As RadioButton
        Get
            Return rbYearReport
        End Get
    End Property

    Private ReadOnly Property Cmb_Category As ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    'The subject typed in txtSubject; "include lower levels" widens it to the subjects under it.
    Private ReadOnly Property Txt_Keyword As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    ''' <summary>
    ''' txtTitle is txtSubject, so the title BtnExcel passes to GLUI.OutFile is the subject box.
    ''' </summary>
    Private ReadOnly Property txtTitle As TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property Chk_Exact_Match As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    Private ReadOnly Property chkDateRange As CheckBox
        Get
            Return cbUnderInclude
        End Get
    End Property

    ''' <summary>
    ''' RTB_Main and Report_Data_Table_Setting are both the shared DataGridViewSetting helper,
    ''' despite the RTB name.
    ''' </summary>
    Private ReadOnly Property RTB_Main As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property Report_Data_Table_Setting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property Db_Access As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    ''' <summary>
    ''' Sj_Heart_Yh is the shared SystemLogRecord, which the load and close handlers use to log the
    ''' open and the close.
    ''' </summary>
    Private ReadOnly Property Sj_Heart_Yh As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' rsCHARTSOURCE reads and writes Rs, so a recordset stored under either name is the same
    ''' object.
    ''' </summary>
    Private Property rsCHARTSOURCE As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ' Set when closing this window is to free what the windows hold.
    Private bExit As Boolean

    ''' <summary>
    ''' Called from the Load handler after the open is logged, it sets the default query conditions.
    ''' </summary>
    Private Sub SYS_GET_INI()
        InitDefaultQuery()
    End Sub

    ''' <summary>
    ''' Every chart control change reruns the full Show_Data query, not only the chart.
    ''' </summary>
    Private Sub SheetShow_Graphic()
        Show_Data()
    End Sub

    ''' <summary>
    ''' All six arguments pass through unchanged to FillComboFromSql.
    ''' </summary>
    Private Sub ComboFillData(ByVal ctrl As Object, ByVal SqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub

    ''' <summary>
    ''' Returns whatever GetComboValue reads from the given control.
    ''' </summary>
    Private Function Get_Selected_Code(ByVal ctrl As Object) As String
        Return GetComboValue(ctrl)
    End Function

    ''' <summary>
    ''' Passes the field text and value to BuildCondition and returns its condition string.
    ''' </summary>
    Private Function Get_Condition_String(ByVal FieldText As Object, ByVal Value As Object) As String
        Return BuildCondition(FieldText, Value)
    End Function

End Class

''' <summary>
''' The hidden-string look-up as Frm_Payout_Period_Compare_Stat names it (no decoding).
''' </summary>
Public Class G9

    ''' <summary>
    ''' Returns the text stored under the given id in HiddenStringTable. The ids are passed
    ''' unchanged.
    ''' </summary>
    Public Shared Function [Get](ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

End Class

''' <summary>
''' Window helpers as Frm_Payout_Period_Compare_Stat names them: the form style, freeing what
''' closed windows held, and the export of a grid.
''' </summary>
Public Class GLUI

    ''' <summary>
    ''' Applies Set_Form_Style to the given form.
    ''' </summary>
    Public Shared Sub Split(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    ''' <summary>
    ''' Calls subReleseMemoryExt. The close handler reaches it only when bExit is set.
    ''' </summary>
    Public Shared Sub Show_Heart()
        PublicModules.PublicFunctions.subReleseMemoryExt()
    End Sub

    ''' <summary>
    ''' Gives the progress form a new FolderBrowserDialog and the grid before showing it, so both
    ''' are in place when it starts.
    ''' </summary>
    Public Shared Sub OutFile(ByVal frm As Form, ByVal grid As DataGridView, ByVal title As Control, ByVal name As String)
        My.Forms.Frm_ProcessBar.OutObj = New FolderBrowserDialog
        My.Forms.Frm_ProcessBar.vsgrid = grid
        ShowForm(My.Forms.Frm_ProcessBar)
    End Sub

End Class

''' <summary>
''' Editing, font, page setup and the export window for a report's RichTextBox, as
''' Frm_Payout_Period_Compare_Stat names them.
''' </summary>
Public Class UiTool

    Public Shared Sub Cut(ByVal rtb As RichTextBox)
        rtb.Cut()
    End Sub

    ''' <summary>
    ''' The dialog opens on the box's current font. Cancelling leaves the font unchanged, and Using
    ''' disposes the dialog either way.
    ''' </summary>
    Public Shared Sub SetFont(ByVal rtb As RichTextBox)
        Using dlg As New FontDialog
            dlg.Font = rtb.Font
            If dlg.ShowDialog() = DialogResult.OK Then rtb.Font = dlg.Font
        End Using
    End Sub

    ''' <summary>
    ''' Hands the RichTextBox to ModPrint.ExportContent.
    ''' </summary>
    Public Shared Sub PageSetup(ByVal rtb As RichTextBox)
        ModPrint.ExportContent(rtb)
    End Sub

    ''' <summary>
    ''' Shows the form through ShowForm. Callers set the form's targets before this call.
    ''' </summary>
    Public Shared Sub WaitForm(ByVal frm As Form)
        ShowForm(frm)
    End Sub

End Class
