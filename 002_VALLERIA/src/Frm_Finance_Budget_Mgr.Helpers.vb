''' <summary>
''' The names the pieces of Frm_Finance_Budget_Mgr use for its controls, objects, texts and
''' helpers; each reads the control the designer lays out, or hands on to the program's own.
''' </summary>
Partial Public Class Frm_Finance_Budget_Mgr

#Region "The pieces' names of the controls"
    ''' <summary>
    ''' DataGridView1, DgvMain, DataGridView_datasource and Dgv_ItemSelect all return
    ''' DataGridView_Main. Code written against any of these names therefore reads and changes one
    ''' and the same grid, including its selection and current cell.
    ''' </summary>
    Private ReadOnly Property DataGridView1() As DataGridView
        Get
            Return DataGridView_Main
        End Get
    End Property

    Private ReadOnly Property DgvMain() As DataGridView
        Get
            Return DataGridView_Main
        End Get
    End Property

    Private ReadOnly Property DataGridView_datasource() As DataGridView
        Get
            Return DataGridView_Main
        End Get
    End Property

    Private ReadOnly Property Dgv_ItemSelect() As DataGridView
        Get
            Return DataGridView_Main
        End Get
    End Property

    ''' <summary>
    ''' btnFlexScreen, RTB1_DataSource, RTB2_Target and Current_Rtb all return RichTextBox_Remark.
    ''' The text view that DataViewText shows and the box rTBPrint prints are that one control.
    ''' </summary>
    Private ReadOnly Property btnFlexScreen() As RichTextBox
        Get
            Return RichTextBox_Remark
        End Get
    End Property

    Private ReadOnly Property RTB1_DataSource() As RichTextBox
        Get
            Return RichTextBox_Remark
        End Get
    End Property

    Private ReadOnly Property RTB2_Target() As RichTextBox
        Get
            Return RichTextBox_Remark
        End Get
    End Property

    Private Function Current_Rtb() As RichTextBox
        Return RichTextBox_Remark
    End Function

    ''' <summary>
    ''' lblRecordCount and Lbl_Budget_state both return Label_Caption, so text written through one
    ''' name replaces text written through the other.
    ''' </summary>
    Private ReadOnly Property lblRecordCount() As Label
        Get
            Return Label_Caption
        End Get
    End Property

    Private ReadOnly Property Lbl_Budget_state() As Label
        Get
            Return Label_Caption
        End Get
    End Property

    ''' <summary>
    ''' SplitContainer3 is SplitContainer_Main under another name.
    ''' </summary>
    Private ReadOnly Property SplitContainer3() As SplitContainer
        Get
            Return SplitContainer_Main
        End Get
    End Property

    ''' <summary>
    ''' GroupBox1 returns GroupBox_Code. DataViewTable disables this box and DataViewText enables
    ''' it.
    ''' </summary>
    Private ReadOnly Property GroupBox1() As GroupBox
        Get
            Return GroupBox_Code
        End Get
    End Property

    ' The toolbar: add, modify, delete, refresh, views, first/previous/next/last, magnify, shrink,
    ' recover, export.
    Private ReadOnly Property bt_mod() As ToolStripButton
        Get
            ' The names used elsewhere in the form and the designer control names differ. Each of
            ' these getters always returns the one control named in its body, so trace a toolbar
            ' role by the getter and not by the designer name. bt_mod and Cmd_Edit share one
            ' button.
            Return ToolStripButton_printPreview
        End Get
    End Property

    Private ReadOnly Property Cmd_Edit() As ToolStripButton
        Get
            Return ToolStripButton_printPreview
        End Get
    End Property

    ''' <summary>
    ''' bt_del, Btn_Delete and Cmd_Delete are three names for ToolStripButton_Title, so enabling or
    ''' disabling one of them affects all three.
    ''' </summary>
    Private ReadOnly Property bt_del() As ToolStripButton
        Get
            Return ToolStripButton_Title
        End Get
    End Property

    Private ReadOnly Property Btn_Delete() As ToolStripButton
        Get
            Return ToolStripButton_Title
        End Get
    End Property

    Private ReadOnly Property Cmd_Delete() As ToolStripButton
        Get
            Return ToolStripButton_Title
        End Get
    End Property

    ''' <summary>
    ''' The four navigation names map to four separate buttons. Set_Navigate_Buttons, DataViewTable
    ''' and DataViewText enable and disable them through these names.
    ''' </summary>
    Private ReadOnly Property Button_First() As ToolStripButton
        Get
            Return ToolStripButton_Adg_num_psn
        End Get
    End Property

    Private ReadOnly Property Button_Previous() As ToolStripButton
        Get
            Return ToolStripButton_Adg_number
        End Get
    End Property

    Private ReadOnly Property Button_Next() As ToolStripButton
        Get
            Return ToolStripButton_Adg_date
        End Get
    End Property

    Private ReadOnly Property Button_Last() As ToolStripButton
        Get
            Return ToolStripButton_Adg_Exec_status
        End Get
    End Property

    ''' <summary>
    ''' button_Search and Button_Print are enabled by DataViewText and disabled by DataViewTable,
    ''' the opposite of the navigation buttons.
    ''' </summary>
    Private ReadOnly Property button_Search() As ToolStripButton
        Get
            Return ToolStripButton_Adg_Exec_schdule
        End Get
    End Property

    Private ReadOnly Property Button_Print() As ToolStripButton
        Get
            Return ToolStripButton_Adg_Exec_status_show
        End Get
    End Property

    ''' <summary>
    ''' Bt_Export and Cmd_Export share one button.
    ''' </summary>
    Private ReadOnly Property Bt_Export() As ToolStripButton
        Get
            Return ToolStripButton_Month_End
        End Get
    End Property

    Private ReadOnly Property Cmd_Export() As ToolStripButton
        Get
            Return ToolStripButton_Month_End
        End Get
    End Property

    ' The query fields.
    Private ReadOnly Property dtpDateFr() As DateTimePicker
        Get
            ' dtpDateFr and Dtp_BgtCreateDate are one picker. dtpDateTo and Dtp_BgtCraeteDate_1
            ' below are the other picker.
            Return DateTimePicker_Adg_start_date
        End Get
    End Property

    Private ReadOnly Property Dtp_BgtCreateDate() As DateTimePicker
        Get
            Return DateTimePicker_Adg_start_date
        End Get
    End Property

    Private ReadOnly Property dtpDateTo() As DateTimePicker
        Get
            Return DateTimePicker_Adg_end_date
        End Get
    End Property

    Private ReadOnly Property Dtp_BgtCraeteDate_1() As DateTimePicker
        Get
            Return DateTimePicker_Adg_end_date
        End Get
    End Property

    ''' <summary>
    ''' chkDate and Cbx_Budget_type are the same check box, so one Checked state serves both names.
    ''' </summary>
    Private ReadOnly Property chkDate() As CheckBox
        Get
            Return CheckBox_used_code
        End Get
    End Property

    Private ReadOnly Property Cbx_Budget_type() As CheckBox
        Get
            Return CheckBox_used_code
        End Get
    End Property

    ''' <summary>
    ''' txtAmountFr and tbx_Budget_No share TextBox_Adg_key, while txtAmountTo alone maps to
    ''' TextBox_Adg_number.
    ''' </summary>
    Private ReadOnly Property txtAmountFr() As TextBox
        Get
            Return TextBox_Adg_key
        End Get
    End Property

    Private ReadOnly Property tbx_Budget_No() As TextBox
        Get
            Return TextBox_Adg_key
        End Get
    End Property

    Private ReadOnly Property txtAmountTo() As TextBox
        Get
            Return TextBox_Adg_number
        End Get
    End Property

    Private ReadOnly Property txtName() As TextBox
        Get
            Return TextBox_Title
        End Get
    End Property

    Private ReadOnly Property tbx_Budget_Title() As TextBox
        Get
            Return TextBox_Title
        End Get
    End Property

    Private ReadOnly Property txtKeyword() As TextBox
        Get
            Return TextBox_Adg_id
        End Get
    End Property

    Private ReadOnly Property tbx_ItemCode() As TextBox
        Get
            Return TextBox_Adg_id
        End Get
    End Property

    ''' <summary>
    ''' txtCode, txtOther and tbx_BugetCreater are three names for TextBox_Cde, so a value typed
    ''' under one name is read back by the others.
    ''' </summary>
    Private ReadOnly Property txtCode() As TextBox
        Get
            Return TextBox_Cde
        End Get
    End Property

    Private ReadOnly Property txtOther() As TextBox
        Get
            Return TextBox_Cde
        End Get
    End Property

    Private ReadOnly Property tbx_BugetCreater() As TextBox
        Get
            Return TextBox_Cde
        End Get
    End Property

    ''' <summary>
    ''' This returns the text box TextBox_Adg_num_psn, which is a different control from the toolbar
    ''' button ToolStripButton_Adg_num_psn behind Button_First.
    ''' </summary>
    Private ReadOnly Property tbx_Remark() As TextBox
        Get
            Return TextBox_Adg_num_psn
        End Get
    End Property

    ''' <summary>
    ''' chkKeyword1 and rdi_notDelete share RadioButton_Share_Department. chkKeyword2 and
    ''' Cbx_Budget_state share RadioButton_Department.
    ''' </summary>
    Private ReadOnly Property chkKeyword1() As RadioButton
        Get
            Return RadioButton_Share_Department
        End Get
    End Property

    Private ReadOnly Property rdi_notDelete() As RadioButton
        Get
            Return RadioButton_Share_Department
        End Get
    End Property

    Private ReadOnly Property chkKeyword2() As RadioButton
        Get
            Return RadioButton_Department
        End Get
    End Property

    Private ReadOnly Property Cbx_Budget_state() As RadioButton
        Get
            Return RadioButton_Department
        End Get
    End Property

    ''' <summary>
    ''' Cbx_ApplyDept, Cbx_BudgetItem and Cbo_Card_Type are all ComboBox_Adg_type, the kind of box
    ''' MatchCardType works on.
    ''' </summary>
    Private ReadOnly Property Cbx_ApplyDept() As ComboBox
        Get
            Return ComboBox_Adg_type
        End Get
    End Property

    Private ReadOnly Property Cbx_BudgetItem() As ComboBox
        Get
            Return ComboBox_Adg_type
        End Get
    End Property

    Private ReadOnly Property Cbo_Card_Type() As ComboBox
        Get
            Return ComboBox_Adg_type
        End Get
    End Property
#End Region

#Region "Objects"
    ''' <summary>
    ''' The form that opened this one (the main window).
    ''' </summary>
    Public ReadOnly Property MyParentForm() As Form
        Get
            ' Returns the MDI parent when the form is hosted in one, and otherwise the form
            ' itself. When the form is not hosted, Open_Add_Form's permission check is therefore
            ' given this form's own name twice.
            If Me.MdiParent IsNot Nothing Then Return Me.MdiParent
            Return Me
        End Get
    End Property

    Private ReadOnly Property moProc() As clsSystemLogRecord
        Get
            ' moProc, moUserMgr, User_Rights and moBudgetInfo return shared objects and keep no
            ' copies. moUserMgr and User_Rights are both UserInfo.
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property moUserMgr() As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property User_Rights() As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property moBudgetInfo() As clsBudgetInfo
        Get
            Return BudgetInfo
        End Get
    End Property

    ''' <summary>
    ''' The objects Frm_Finance_Budget_Mgr.DeleteAndNavigate.vb reaches through GblTyHjk_UISYS.
    ''' </summary>
    Private NotInheritable Class GblTyHjk_UISYS
        ''' <summary>
        ''' UI_Permission and the form's User_Rights return the same UserInfo object.
        ''' Open_Add_Form's User_Cmd_Operation_Allowed call therefore runs on that object.
        ''' </summary>
        Public Shared ReadOnly Property UI_Permission() As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property

        Public Shared ReadOnly Property BudgetInfo() As clsBudgetInfo
            Get
                ' BudgetInfo is read from SharedState.GlobalDefinitions on every access.
                ' DeleteRecord reads it once into tmpInfo and uses that reference for GetInfo,
                ' Operate_Allowed and Delete.
                Return SharedState.GlobalDefinitions.BudgetInfo
            End Get
        End Property

        Public Shared ReadOnly Property User_Info() As clsFamilyMember
            Get
                Return FamilyMember
            End Get
        End Property

        Public Shared ReadOnly Property DbConnection() As clsDatabaseLink
            Get
                Return DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property TextDisplay() As clsDataGridViewSetting
            Get
                Return DataGridViewSetting
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The database, recordset and grid settings Frm_Finance_Budget_Mgr.LoadData.vb reaches through
    ''' cpbDml.
    ''' </summary>
    Private NotInheritable Class cpbDml
        ''' <summary>
        ''' Rs reads and writes the shared recordset held in SharedState.GlobalDefinitions. A
        ''' recordset assigned through cpbDml is the one any other code reading that global sees.
        ''' </summary>
        Public Shared Property Rs() As Object
            Get
                Return SharedState.GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                SharedState.GlobalDefinitions.Rs = value
            End Set
        End Property

        Public Shared ReadOnly Property Db() As clsDatabaseLink
            Get
                Return DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property DgvSetting() As clsDataGridViewSetting
            Get
                Return DataGridViewSetting
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The text helpers Frm_Finance_Budget_Mgr.LoadData.vb calls through Dml.
    ''' </summary>
    Private NotInheritable Class Dml
        Public Shared Function IsBlank(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        Public Shared Function GetInputText(ByVal ctrl As Object) As String
            Return Get_Control_Value(ctrl)
        End Function

        Public Shared Function FormatDateText(ByVal Value As Object, ByVal FormatText As String) As String
            Return FormatDate(Value, FormatText)
        End Function

        ''' <summary>
        ''' BuildLike wraps the value in percent signs and doubles each single quote in it. For
        ''' example, field Name and value ab'c give: Name like '%ab''c%'. Appending "" before CStr
        ''' turns a Nothing value into an empty string.
        ''' </summary>
        Public Shared Function BuildLike(ByVal FieldText As Object, ByVal Value As Object) As String
            Return FieldText & " like '%" & Replace(CStr(Value & ""), "'", "''") & "%'"
        End Function

        ' The statement goes to the database as it is written.
        Public Shared Function PrepareSql(ByVal SqlText As String) As String
            Return SqlText
        End Function
    End Class

    ''' <summary>
    ''' The length of an order code in the statement of Frm_Finance_Budget_Mgr.LoadData.vb.
    ''' </summary>
    Private NotInheritable Class ParameterInformation
        Public Const List_leng As Integer = 20
    End Class

    ''' <summary>
    ''' The value in column ColumnIndex of the selected row of a grid.
    ''' </summary>
    Private NotInheritable Class DgvReturnInfo
        ''' <summary>
        ''' Returns "" when no row is selected. Otherwise it returns the cell value of the first
        ''' selected row as it is, which may itself be Nothing or DBNull. An out-of-range
        ''' ColumnIndex throws.
        ''' </summary>
        Public Function Get_return_info(ByVal dgv As DataGridView, ByVal ColumnIndex As Integer) As Object
            If dgv.SelectedRows.Count < 1 Then Return ""
            Return dgv.SelectedRows(0).Cells(ColumnIndex).Value
        End Function
    End Class

    Private ReadOnly Property PubDgvSetting() As DgvReturnInfo
        Get
            ' Each access builds a new DgvReturnInfo. The class holds no fields, so every instance
            ' behaves the same.
            Return New DgvReturnInfo()
        End Get
    End Property

    Private NotInheritable Class FRM_BASE_CLASS_MDI
        Public Shared Function MRDPBSCLT(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
#End Region

#Region "Texts"
    ' The table of budgets, its key, and the fields whose third is the budget's owner (Creator).
    Private ReadOnly Budget_Table_Name As String = TableBudget
    Private ReadOnly Budget_Id_Field As String = KeyBudget
    ''' <summary>
    ''' DeleteRecord splits the text that GetInfo returns for these fields on Delimit1 and takes
    ''' index 2 as the owner. Creator must therefore stay third, and Delimit1 must match the
    ''' separator GetInfo joins with.
    ''' </summary>
    Private Const Budget_Owner_Field As String = "Budget_Id|Budget_Name|Creator"
    Private Const Delimit1 As String = "|"
    ''' <summary>
    ''' vbCrLf separates the lines of the delete confirmation and of the deleted-record summary.
    ''' </summary>
    Private ReadOnly Line_Break As String = vbCrLf

    ' The message texts are empty, as the program's other message texts.
    Private Const Notice As String = ""
    Private Const You_havent_selected_any_record As String = ""
    Private Const An_Error_Occured_Info As String = ""
    Private Const Not_Logged_In_Info As String = ""
    Private Const You_havent_permission_to_operate As String = ""
    Private Const You_havent_permission As String = ""
    Private Const Ready_to_Delete As String = ""
    Private Const Item_Label As String = ""
    Private Const Project_No As String = ""
    Private Const Project_Name As String = ""
    Private Const Amount_Label As String = ""
    Private Const DP_Member As String = ""
    Private Const Delete_Confirm As String = ""
    Private Const Delete_Title As String = ""
    Private Const Deleted_Info As String = ""
    Private Const No_Delete_Allowed As String = ""
    Private Const A_NoDataOccured_Info As String = ""
#End Region

#Region "Helpers"
    ' The list is loaded and queried by GetDataFromDb.
    Private Sub Load_Data()
        ' Load_Data and Query_Data both call GetDataFromDb, so they give the same result.
        GetDataFromDb()
    End Sub

    Private Sub Query_Data()
        GetDataFromDb()
    End Sub

    Private Sub Init_Controls()
        ClearConditions()
    End Sub

    Private Sub load_form(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    Private Sub Show_Record()
        Select_Current_Row()
    End Sub

    Private Function GetRecordCount() As Integer
        ' Counts every grid row. When the grid allows users to add rows, this includes the new-row
        ' placeholder at the bottom.
        Return DataGridView_Main.RowCount
    End Function

    Private Sub SetDgvLayout()
        ' DisplayedCells sizes each column only from the rows on screen, so a longer value in a
        ' row scrolled out of view can be cut off.
        DataGridView_Main.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

    Private Function FmtValue(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Num(Value, Digits)
    End Function

    Private Function Cut_Text(ByVal Text As Object, ByVal Length As Integer) As String
        ' Appending "" turns Nothing into an empty string before Left takes at most Length
        ' characters. For example, "ABCDEF" with 4 gives "ABCD", and a shorter text comes back
        ' whole.
        Return Strings.Left(CStr(Text & ""), Length)
    End Function

    ' The database file is there to be opened.
    Private Function CheckConnection() As Boolean
        ' Only tests that a file exists at MainDbPath and does not open it. Btn_Is_ALLOW_IT
        ' returns this same result.
        Return IO.File.Exists(clsDatabaseLink.MainDbPath)
    End Function

    Private Function Btn_Is_ALLOW_IT() As Boolean
        Return CheckConnection()
    End Function

    ' Drops the kept connection, so the next query opens the file afresh.
    Private Sub ReConnect()
        DatabaseLink.DbApiDisconnect()
    End Sub

    Private Sub Btn_Allow_Reset()
        ' Btn_Allow_Reset does nothing beyond ReConnect.
        ReConnect()
    End Sub

    Private Function User_Logged_In() As Boolean
        Return IsUserLoggedIn()
    End Function

    Private Sub Show_Login()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    ' No budget is closed for changes.
    Private Function Is_Record_Locked(ByVal id As String) As Boolean
        ' The id is not consulted, and False is returned for every id.
        Return False
    End Function

    ' Nothing of the module is changed on this form (module_modify is never set).
    Private module_modify As Boolean

    Private Sub Save_Module_Modify()
        module_modify = False
    End Sub

    Private Sub Cancel_Edit()
        ' Discards the pending edit in the grid's current cell and restores the cell's previous
        ' value.
        DataGridView_Main.CancelEdit()
    End Sub

    Private Function Get_Out_Object() As FolderBrowserDialog
        Return FolderBrowserDialog1
    End Function

    Private Sub Show_Dialog_Form(ByVal frm As Form)
        ShowForm(frm)
    End Sub

    Private Sub Print_Report(ByVal frm As Form, ByVal Source As RichTextBox, ByVal Target As RichTextBox, ByVal Title As String)
        ' Only the Source box is handed to Common.Print. rTBPrint passes the remark box as Source.
        Common.Print(Source)
    End Sub

    Private Sub rTBPrint()
        Print_Report(Me, RTB1_DataSource, RTB2_Target, "")
    End Sub

    Private Sub Rtb_Style_Table(ByVal rtb As RichTextBox)
        ' These two switch the whole form between grid view and text view whatever box is passed
        ' in. Rtb_Style_Plain hands its box to Font_Recover.
        DataViewTable()
    End Sub

    Private Sub Rtb_Style_Text(ByVal rtb As RichTextBox)
        DataViewText()
    End Sub

    Private Sub Rtb_Style_Plain(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

    Private Sub Add_ItemNew()
        ' Both add helpers call Open_Add_Form with Me, so the editor's MyParentForm becomes this
        ' list form.
        Open_Add_Form(Me)
    End Sub

    Private Sub Add_ItemLBX(ByVal Text As String)
        Open_Add_Form(Me)
    End Sub

    ' Selects the list item that starts with the text typed in the box.
    Private Sub MatchCardType(ByVal cbo As ComboBox)
        ' FindString returns the first item that starts with the typed text, ignoring case, or -1
        ' when none matches. Setting SelectedIndex to -1 clears the selection.
        cbo.SelectedIndex = cbo.FindString(cbo.Text)
    End Sub
#End Region

End Class
