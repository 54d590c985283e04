''' <summary>
''' The names the pieces of Frm_Bank_Withdraw_Analysis (and its analysis in
''' Frm_Bank_Withdraw_Analysis_DATA_VIEW_2018.vb) use for the controls of its designer, and the helpers they call.
''' </summary>
Partial Public Class Frm_Bank_Withdraw_Analysis

#Region "控件名"
    ''' <summary>
    ''' Chart1 and Chart2 both return the same DataPivotChart, so the hover, zoom and tooltip
    ''' handlers that use Chart1 act on the pivot chart, and anything done through Chart2 shows
    ''' there too.
    ''' </summary>
    Private ReadOnly Property Chart1() As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    Private ReadOnly Property Chart2() As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    ''' <summary>
    ''' DgvHistory, DataGridView1 and vsgrid are three names for the one DataView grid, so setting
    ''' Visible or passing the grid under any of these names affects the same control.
    ''' </summary>
    Private ReadOnly Property DgvHistory() As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property DataGridView1() As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property vsgrid() As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' TxtHistory and rtb_info_detail both give rtbDataView, so the copy, select-all and alignment
    ''' menu items all work on the single text view.
    ''' </summary>
    Private ReadOnly Property TxtHistory() As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property rtb_info_detail() As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    ''' <summary>
    ''' Year and month come from separate pickers, and each picker has three names: DtStartYear,
    ''' dtp_start_year and txtTranDate1_ad all return dtpStartYear. Callers read Year() from the
    ''' year picker and Month() from the month picker and build the date from the two.
    ''' </summary>
    Private ReadOnly Property DtStartYear() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property DtStartMonth() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property DtEndYear() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property DtEndMonth() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    Private ReadOnly Property dtp_start_year() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property dtp_start_month() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property dtp_end_year() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property dtp_end_month() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    ''' <summary>
    ''' ChkDate, chk_all and ckSumByBank all return cbDateInclude, so a check read under any of
    ''' these names sees the same state.
    ''' </summary>
    Private ReadOnly Property ChkDate() As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    Private ReadOnly Property chk_all() As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    ''' <summary>
    ''' txtStartAmt is reached as TxtSBSums, txtAmtN1 and txt_keyword. The detail window's keyword
    ''' is therefore copied from this box.
    ''' </summary>
    Private ReadOnly Property TxtSBSums() As System.Windows.Forms.TextBox
        Get
            Return txtStartAmt
        End Get
    End Property

    ''' <summary>
    ''' txtEndEnd is reached as TxtSBID, txtAmtN2 and txt_card, so the card text copied to the
    ''' detail window comes from this box.
    ''' </summary>
    Private ReadOnly Property TxtSBID() As System.Windows.Forms.TextBox
        Get
            Return txtEndEnd
        End Get
    End Property

    Private ReadOnly Property TxtSBBank() As System.Windows.Forms.TextBox
        Get
            Return txtSubAccountNo
        End Get
    End Property

    ''' <summary>
    ''' txtFamilyName is a ComboBox, not a TextBox. InitControls fills its list from "FamilyMember",
    ''' and its Text is what gets copied as the user name.
    ''' </summary>
    Private ReadOnly Property TxtSBCustomer() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property TxtSBCardno() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    ''' <summary>
    ''' RdoOption1 to RdoOption3 point at the date-analysis, pole and 2D buttons. ckFee_Type_One,
    ''' ckAccByMonth and ckAllBank are second names for the same three buttons.
    ''' </summary>
    Private ReadOnly Property RdoOption1() As System.Windows.Forms.RadioButton
        Get
            Return rbDateAnalysis
        End Get
    End Property

    Private ReadOnly Property RdoOption2() As System.Windows.Forms.RadioButton
        Get
            Return rbPole
        End Get
    End Property

    Private ReadOnly Property RdoOption3() As System.Windows.Forms.RadioButton
        Get
            Return rb2D
        End Get
    End Property

    ''' <summary>
    ''' ChkOption1 to ChkOption8 are typed as RadioButton, and each one returns the same button as
    ''' one of the lowercase aliases further down.
    ''' </summary>
    Private ReadOnly Property ChkOption1() As System.Windows.Forms.RadioButton
        Get
            Return rbSaveTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property ChkOption2() As System.Windows.Forms.RadioButton
        Get
            Return rbCardNoAnalysis
        End Get
    End Property

    Private ReadOnly Property ChkOption3() As System.Windows.Forms.RadioButton
        Get
            Return rbCardTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property ChkOption4() As System.Windows.Forms.RadioButton
        Get
            Return rbBankNameAnalysis
        End Get
    End Property

    Private ReadOnly Property ChkOption5() As System.Windows.Forms.RadioButton
        Get
            Return rbFamilyMemberAnalysis
        End Get
    End Property

    Private ReadOnly Property ChkOption6() As System.Windows.Forms.RadioButton
        Get
            Return rbTransferAccountNoAnalysis
        End Get
    End Property

    Private ReadOnly Property ChkOption7() As System.Windows.Forms.RadioButton
        Get
            Return rbOperateTypeAnalysis
        End Get
    End Property

    ''' <summary>
    ''' rb3D has two names, ChkOption8 and chkTotOwnRate. A state change made through one name is
    ''' seen through the other.
    ''' </summary>
    Private ReadOnly Property ChkOption8() As System.Windows.Forms.RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property txtTranDate1_ad() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property txtPayDate1_ad() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property txtTranDate2_ad() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property txtPayDate2_ad() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    Private ReadOnly Property ckFee_Type_One() As System.Windows.Forms.RadioButton
        Get
            Return rbDateAnalysis
        End Get
    End Property

    Private ReadOnly Property ckAccByMonth() As System.Windows.Forms.RadioButton
        Get
            Return rbPole
        End Get
    End Property

    Private ReadOnly Property ckItem() As System.Windows.Forms.RadioButton
        Get
            Return rbSaveTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property seqnoRB() As System.Windows.Forms.RadioButton
        Get
            Return rbCardNoAnalysis
        End Get
    End Property

    Private ReadOnly Property subcostRB() As System.Windows.Forms.RadioButton
        Get
            Return rbCardTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property itemRB() As System.Windows.Forms.RadioButton
        Get
            Return rbBankNameAnalysis
        End Get
    End Property

    Private ReadOnly Property manageRB() As System.Windows.Forms.RadioButton
        Get
            Return rbFamilyMemberAnalysis
        End Get
    End Property

    Private ReadOnly Property chkHsgBase() As System.Windows.Forms.RadioButton
        Get
            Return rbTransferAccountNoAnalysis
        End Get
    End Property

    Private ReadOnly Property ckAllBank() As System.Windows.Forms.RadioButton
        Get
            Return rb2D
        End Get
    End Property

    Private ReadOnly Property chkBidNo() As System.Windows.Forms.RadioButton
        Get
            Return rbOperateTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property chkTotOwnRate() As System.Windows.Forms.RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property ckSumByBank() As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    ''' <summary>
    ''' ckDetail is the only name for rbCurve.
    ''' </summary>
    Private ReadOnly Property ckDetail() As System.Windows.Forms.RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    ''' <summary>
    ''' txtSubAccountNo has three names: TxtSBBank, txtAccDefine_ad and txt_account. The last of
    ''' these supplies the account copied to the detail window.
    ''' </summary>
    Private ReadOnly Property txtAccDefine_ad() As System.Windows.Forms.TextBox
        Get
            Return txtSubAccountNo
        End Get
    End Property

    Private ReadOnly Property Txt_Show_Rptno1() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property txtAmtN1() As System.Windows.Forms.TextBox
        Get
            Return txtStartAmt
        End Get
    End Property

    Private ReadOnly Property txtAmtN2() As System.Windows.Forms.TextBox
        Get
            Return txtEndEnd
        End Get
    End Property

    ''' <summary>
    ''' txtRemark is also reached as TxtSBCardno and txt_remark.
    ''' </summary>
    Private ReadOnly Property Txt_Show_Rptno2() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Private ReadOnly Property txt_keyword() As System.Windows.Forms.TextBox
        Get
            Return txtStartAmt
        End Get
    End Property

    Private ReadOnly Property txt_account() As System.Windows.Forms.TextBox
        Get
            Return txtSubAccountNo
        End Get
    End Property

    Private ReadOnly Property txt_card() As System.Windows.Forms.TextBox
        Get
            Return txtEndEnd
        End Get
    End Property

    Private ReadOnly Property txt_name() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyName
        End Get
    End Property

    Private ReadOnly Property txt_remark() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    ''' <summary>
    ''' These three names wrap the designer's split containers. The form's Load handler turns on
    ''' AutoScroll for both panels of each one.
    ''' </summary>
    Private ReadOnly Property spltcntnr_search_analysis() As System.Windows.Forms.SplitContainer
        Get
            Return SplitContainer1
        End Get
    End Property

    Private ReadOnly Property spltcntnr_analysis_detail() As System.Windows.Forms.SplitContainer
        Get
            Return SplitContainer
        End Get
    End Property

    Private ReadOnly Property spltcntnr_detail_info() As System.Windows.Forms.SplitContainer
        Get
            Return SplitContainer2
        End Get
    End Property

    ''' <summary>
    ''' Despite the label-style name, this returns the FolderBrowserDialog Out_Dg. The export button
    ''' passes it to Frm_ProcessBar as OutObj, together with the grid.
    ''' </summary>
    Private ReadOnly Property lbl_status() As System.Windows.Forms.FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

#End Region

#Region "另一版本的控件"
    ' The chart's mouse and key handlers (Frm_Bank_Withdraw_Analysis.ChartClick.vb and .5.vb) and miOther_Click,
    ' which nothing wires, name check boxes and a tree of another version of this form; it does not
    ' create them.
    Friend WithEvents CheckBox1, chkShowLabel As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These fields are declared WithEvents but are not created here. They stay Nothing until
    ''' something assigns them, and the handlers that read CheckBox1 or tv_treeview depend on that
    ''' assignment.
    ''' </summary>
    Friend WithEvents tv_treeview As System.Windows.Forms.TreeView
#End Region

#Region "分析"
    ''' <summary>
    ''' Returns whatever string Get_Bank_Statistic produces, unchanged.
    ''' </summary>
    Private Function GetChartData() As String
        Return Get_Bank_Statistic()
    End Function

    ''' <summary>
    ''' RefreshChart and LoadBankData both pass the condition string unchanged to
    ''' Show_Withdraw_Analysis, so the two calls behave the same.
    ''' </summary>
    Private Sub RefreshChart(ByVal Condition As String)
        Show_Withdraw_Analysis(Condition)
    End Sub

    Private Sub LoadBankData(ByVal Condition As String)
        Show_Withdraw_Analysis(Condition)
    End Sub

    ''' <summary>
    ''' Load calls this before initForm, so the family-member list is filled before the form's own
    ''' initialisation runs.
    ''' </summary>
    Private Sub InitControls()
        FillComboBox(txtFamilyName, "FamilyMember")
    End Sub

    ''' <summary>
    ''' The KeyUp handler calls this for Shift+Left or Shift+Right, passing the event on to
    ''' ChartKeyDown.
    ''' </summary>
    Private Sub SelectByKey(ByVal e As KeyEventArgs)
        ChartKeyDown(e)
    End Sub

    ''' <summary>
    ''' The same arrow keys without Shift come here and go on to ChartKeyUp, which moves the cursor
    ''' instead of extending the selection.
    ''' </summary>
    Private Sub MoveCursorByKey(ByVal e As KeyEventArgs)
        ChartKeyUp(e)
    End Sub
#End Region

End Class

''' <summary>
''' The helpers the withdrawal analysis calls under these names.
''' </summary>
Class mDataBases
    ''' <summary>
    ''' Each member of mDataBases forwards to a shared helper of the same purpose, so callers
    ''' written against these names reach the common routines.
    ''' </summary>
    Public Shared Function GetControlValue(ByVal ctrl As Object) As String
        Return Public_Main.GetControlValue(ctrl)
    End Function

    Public Shared Function IsDBFieldEmpty(ByVal Value As Object) As Boolean
        ' True or False comes straight from IsEmptyValue. How null, DBNull or blank values are
        ' judged is decided there.
        Return IsEmptyValue(Value)
    End Function

    Public Shared Function FormatDateText(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function

    ' A condition "and field like '%text%'", in the form the other conditions of the analysis take.
    Public Shared Function BuildLikeText(ByVal FieldName As String, ByVal Value As String) As String
        ' Single quotes in Value are doubled so they cannot end the SQL literal; FieldName is
        ' inserted as given. Example: BuildLikeText("remark", "a'b") gives " AND remark Like
        ' '%a''b%'", a substring match. The leading " AND " lets the result be appended after an
        ' existing condition.
        Return " AND " & FieldName & " Like '%" & Replace(Value, "'", "''") & "%'"
    End Function

    ''' <summary>
    ''' Only the wait cursor is set; frm is not used. ClsFormHelper.EndAction is what sets the
    ''' cursor back to the default.
    ''' </summary>
    Public Shared Sub PrepareForm(ByVal frm As Object)
        Cursor.Current = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Returns False for every form, so no caller is ever stopped by a lock.
    ''' </summary>
    Public Shared Function IsFormLocked(ByVal frm As Object) As Boolean
        Return False
    End Function
End Class

Class mStatisticsAndAnalyse
    ''' <summary>
    ''' Both optional column arguments default to -1 and are passed through unchanged to
    ''' DataGridViewSetting.GetDailyDisplayTextContent.
    ''' </summary>
    Public Shared Sub GetDailyDisplayTextContent(ByVal rtb As Object, ByVal grid As Object, Optional ByVal DateColumn As Integer = -1, Optional ByVal HideColumn As Integer = -1)
        DataGridViewSetting.GetDailyDisplayTextContent(rtb, grid, DateColumn, HideColumn)
    End Sub
End Class

Class m_VBEF
    ''' <summary>
    ''' Returns the shared SystemLogRecord. The form's Load and FormClosed handlers write their log
    ''' entries through it, keyed by Get_module_name(Me.Name).
    ''' </summary>
    Public Shared ReadOnly Property SysLog() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' Reads IsMdiContainer from the default instance of Frm_Main. FormClosed uses it to decide
    ''' whether to activate the main form.
    ''' </summary>
    Public Shared ReadOnly Property IsMdiMode() As Boolean
        Get
            Return My.Forms.Frm_Main.IsMdiContainer
        End Get
    End Property
End Class

Class ClsFormHelper
    ''' <summary>
    ''' Sets the wait cursor for the work that follows; frm is not read. miDetail_Click pairs this
    ''' with EndAction once the detail window is filled.
    ''' </summary>
    Public Shared Sub BeginAction(ByVal frm As Object)
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Public Shared Function IsBusy(ByVal frm As Object) As Boolean
        ' Always False, so the early return that miDetail_Click makes on a busy form is never
        ' taken.
        Return False
    End Function

    Public Shared Sub EndAction()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Activates the My.Forms default instance of Frm_Main, which is the same instance IsMdiMode
    ''' reads.
    ''' </summary>
    Public Shared Sub FocusMainForm()
        My.Forms.Frm_Main.Activate()
    End Sub
End Class

Class Frm_TranAccDef_popup_Select
    Public Shared Sub _DoQuery(ByVal ctrl As Object, ByVal Title As String, ByVal a As Boolean, ByVal b As Boolean, ByVal c As String, ByVal d As Boolean)
    End Sub
End Class

Class 筛选网格
    Public Shared Sub 双击赋值(ByVal grid As Object, ByVal chart As Object)
    End Sub
End Class
