''' <summary>
''' The controls of this window under the names its code pieces use (the layout is in
''' Frm_Family_Member_Mgr.Designer.vb), and the program's objects and small helpers the pieces call.
''' </summary>
Partial Public Class Frm_Family_Member_Mgr

#Region "Frm_Family_Member_Mgr.vb (the search fields, the list and its buttons)"
    ''' <summary>
    ''' DataTimeStart and Member_Birth_Begin_WhenStart both return dtpStartDate, and many properties
    ''' below are likewise second names for one control, so a change made through one name is seen
    ''' through every other.
    ''' </summary>
    Private ReadOnly Property DataTimeStart As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property DataTimeEnd As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    Private ReadOnly Property ChkDateRange As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    ''' <summary>
    ''' TxtQuery1 to TxtQuery4 return the same four text boxes as TB_Member_Name,
    ''' TB_Member_Family_No, TB_Current_Member_Home_Addr and TB_Member_Zip, in that order.
    ''' </summary>
    Private ReadOnly Property TxtQuery1 As TextBox
        Get
            Return txtFamilyName
        End Get
    End Property
    Private ReadOnly Property TxtQuery2 As TextBox
        Get
            Return txtCertificateId
        End Get
    End Property
    Private ReadOnly Property TxtQuery3 As TextBox
        Get
            Return txtRelation
        End Get
    End Property
    Private ReadOnly Property TxtQuery4 As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    ''' <summary>
    ''' CmbQuery1 and TB_Member_Tel_Name both return txtGender, which is a ComboBox even though its
    ''' name starts with txt.
    ''' </summary>
    Private ReadOnly Property CmbQuery1 As ComboBox
        Get
            Return txtGender
        End Get
    End Property
    Private ReadOnly Property CmbQuery2 As ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property DetailView As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    Private ReadOnly Property DataToolQuery As ToolStripButton
        Get
            Return DataToolRefresh
        End Get
    End Property
    ''' <summary>
    ''' DataToolEdit and tsbUpDate both return DataToolMidify, the button that UpdateStatusInfo
    ''' enables only while the list has rows.
    ''' </summary>
    Private ReadOnly Property DataToolEdit As ToolStripButton
        Get
            Return DataToolMidify
        End Get
    End Property
    ''' <summary>
    ''' DataToolSave and 导出ToolStripMenuItem both return DataToolOutData, so the export handler's
    ''' permission check uses the Name of DataToolOutData.
    ''' </summary>
    Private ReadOnly Property DataToolSave As ToolStripButton
        Get
            Return DataToolOutData
        End Get
    End Property
#End Region

#Region "Frm_Family_Member_Mgr.FilterAndOpen.vb (the condition, add and modify)"
    Private ReadOnly Property Member_Birth_Begin_WhenStart As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property Member_Birth_End_WhenStart As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    Private ReadOnly Property Is_Member_Birth_Name_Check As CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    Private ReadOnly Property TB_Member_Name As TextBox
        Get
            Return txtFamilyName
        End Get
    End Property
    Private ReadOnly Property TB_Member_Family_No As TextBox
        Get
            Return txtCertificateId
        End Get
    End Property
    Private ReadOnly Property TB_Current_Member_Home_Addr As TextBox
        Get
            Return txtRelation
        End Get
    End Property
    Private ReadOnly Property ComboBox_Member_Flag As ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property TB_Member_Tel_Name As ComboBox
        Get
            Return txtGender
        End Get
    End Property
    Private ReadOnly Property TB_Member_Zip As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    ''' <summary>
    ''' DGV_Member_Family_Info, DataGridViewMaster and dgvMembers all return DataView, so
    ''' navigation, export and UpdateStatusInfo all act on this one grid.
    ''' </summary>
    Private ReadOnly Property DGV_Member_Family_Info As DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property Btn_Member_Add As ToolStripButton
        Get
            Return DataToolAdd_Add
        End Get
    End Property
#End Region

#Region "Frm_Family_Member_Mgr.DeleteAndNavigate.vb and .4.vb (delete, views, moves, export)"
    Private ReadOnly Property DataGridViewMaster As DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property dgvMembers As DataGridView
        Get
            Return DataView
        End Get
    End Property
    ''' <summary>
    ''' rtbDetail, rtbRemark and DetailView all return rtbDataView, so the cut, copy, paste and
    ''' delete menu handlers edit the box that shows the record details.
    ''' </summary>
    Private ReadOnly Property rtbDetail As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    Private ReadOnly Property rtbRemark As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    Private ReadOnly Property tsbFirst As ToolStripButton
        Get
            Return DataToolFirst
        End Get
    End Property
    Private ReadOnly Property tsbPrevious As ToolStripButton
        Get
            Return DataToolPreview
        End Get
    End Property
    Private ReadOnly Property tsbNext As ToolStripButton
        Get
            Return DataToolNext
        End Get
    End Property
    Private ReadOnly Property tsbLast As ToolStripButton
        Get
            Return DataToolLast
        End Get
    End Property
    Private ReadOnly Property tsbPrint As ToolStripButton
        Get
            Return DataToolMagnify
        End Get
    End Property
    Private ReadOnly Property tsbPrintPreview As ToolStripButton
        Get
            Return DataToolShrink
        End Get
    End Property
    Private ReadOnly Property tsbPageSetup As ToolStripButton
        Get
            Return DataToolRecover
        End Get
    End Property
    Private ReadOnly Property tsbUpDate As ToolStripButton
        Get
            Return DataToolMidify
        End Get
    End Property
    Private ReadOnly Property tsbDelete As ToolStripButton
        Get
            Return DataToolDelete
        End Get
    End Property
    ''' <summary>
    ''' The export handler reads this property's Name for its permission lookup, so the result
    ''' depends on the Name of the button returned here.
    ''' </summary>
    Private ReadOnly Property 导出ToolStripMenuItem As ToolStripButton
        Get
            Return DataToolOutData
        End Get
    End Property
    ''' <summary>
    ''' The Load handler turns on AutoScroll for both panels of the container returned here.
    ''' </summary>
    Private ReadOnly Property SplitContainer2 As SplitContainer
        Get
            Return SplitMainArea
        End Get
    End Property
#End Region
#Region "The program's objects and helpers"
    Private Const MsgBoxTitle As String = "温馨提示"

    ''' <summary>
    ''' These properties return the program-wide objects under the names the form's code uses, and
    ''' the form keeps no field of its own for them.
    ''' </summary>
    Private ReadOnly Property PubGridSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property PubSheng_Xiao As clsConvertAndCalcDate
        Get
            Return ConvertAndCalcDate
        End Get
    End Property

    Private ReadOnly Property Product_Reg As clsProductRegInfo
        Get
            Return ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property UserRbac As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    ''' <summary>
    ''' Typed as Object, this value is handed unchanged to Frm_ProcessBar.OutObj when an export
    ''' starts.
    ''' </summary>
    Private ReadOnly Property Export_Object As Object
        Get
            Return Out_Dg
        End Get
    End Property

    ''' <summary>
    ''' Each shared function here only forwards its argument to a program-wide helper and returns
    ''' that helper's result.
    ''' </summary>
    Private Class clsADODB
        Public Shared Function Get_Control_Text(ByVal ctrl As Object) As String
            Return Public_Main.GetControlValue(ctrl)
        End Function

        Public Shared Function Format_Date_String(ByVal Value As String, ByVal FormatText As String) As String
            Return Public_Main.FormatDate(Value, FormatText)
        End Function

        Public Shared Function IsFieldValueEmpty(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        ' The SQL piece followed by the value, its quotes doubled.
        Public Shared Function Sql_Concat(ByVal Sql_Piece As String, ByVal Value As String) As String
            ' For example, Sql_Concat("name = '", "O'Neil") returns name = 'O''Neil, and the
            ' caller still has to add the closing quote.
            Return Sql_Piece & Replace(Value, "'", "''")
        End Function
    End Class

    ''' <summary>
    ''' The shared objects are exposed as Shared properties, so they can be reached without an
    ''' instance of the form.
    ''' </summary>
    Private Class g_existing_select_info
        Public Shared ReadOnly Property FamilyMember As clsFamilyMember
            Get
                Return SharedState.GlobalDefinitions.FamilyMember
            End Get
        End Property

        Public Shared ReadOnly Property Db As clsDatabaseLink
            Get
                Return DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property User As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property

        Public Shared ReadOnly Property TextDisplay As clsDataGridViewSetting
            Get
                Return DataGridViewSetting
            End Get
        End Property

        Public Shared ReadOnly Property DateHelper As clsHuangLi
            Get
                Return HuangLi
            End Get
        End Property

        Public Shared ReadOnly Property ModuleLang As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property

        ''' <summary>
        ''' Being Shared, this flag is one value for every instance of the form, and it starts
        ''' False.
        ''' </summary>
        Public Shared RestoreOnClose As Boolean = False
    End Class

    Private Class g_UserSession
        Public Shared Sub WriteLog(ByVal Module_Name As String, ByVal Operation As String, ByVal Text As String, ByVal Id As Object, ByVal n As Integer)
            ' The log text is Operation, a colon, Text, a space and Id. For example, ("M",
            ' "Delete", "row", 5, 0) writes "Delete:row 5" under module M.
            SystemLogRecord.Insert(Module_Name, Operation & ":" & Text & " " & Id)
        End Sub

        ' A user is logged in once Frm_Login has kept the account.
        Public Shared Function IsLoggedIn() As Boolean
            Return Not IsEmptyValue(LoginName)
        End Function

        Public Shared Sub ShowLogin()
            AppCommon.CommonModule.ShowLoginForm()
        End Sub

        Public Shared Sub RestoreNormalState()
        End Sub
    End Class

    Private Function GetWhereString() As String
        Return My_Where_Statement()
    End Function

    Private Function IsDBConnected() As Boolean
        Return Db_Is_Ready()
    End Function

    Private Sub Show_DB_Connect_Form()
    End Sub

    ' The lunar birthday of a birth date (clsHuangLi). Its calendar tables are hidden strings here,
    ' so it fails and the column stays empty instead of ending the list.
    Private Function GetBirthDayInfo(ByVal Birth_Date As Object) As Object
        ' A value that is not a date, such as Nothing or "abc", returns "" before CDate runs, so
        ' the conversion cannot throw on that input.
        If Not IsDate(Birth_Date) Then Return ""
        Try
            ' The date is formatted without leading zeros. For example, 5 March 1990 at 14:00
            ' becomes "1990-3-5-14".
            Return HuangLi.getNongliFromDate(Format(CDate(Birth_Date), "yyyy-M-d-H"), 0, SharedState.RuntimeState.GanZhiCalcMethod, False)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' The query the list shows, kept with the grid.
    Private Sub Set_DataView_Info(ByVal grid As DataGridView, ByVal Sql As String, ByVal b As Boolean)
        ' Storing the query in Tag replaces any query stored there before.
        grid.Tag = Sql
    End Sub

    ' The commands on a row are open while the list has rows; the first row is then selected.
    Private Sub UpdateStatusInfo()
        ' With 0 rows, modify, delete and export are all disabled. With 1 or more rows, all three
        ' are enabled.
        Dim Has_Rows As Boolean = DataView.RowCount > 0
        DataToolMidify.Enabled = Has_Rows
        DataToolDelete.Enabled = Has_Rows
        DataToolOutData.Enabled = Has_Rows
        ' FirstRow is called whether or not the grid has rows.
        FirstRow()
    End Sub

    Private Sub Load_Members()
        GetDataFromDb()
    End Sub

    Private Sub Init_Controls()
        InitQueryCombos()
    End Sub

    Private Sub Show_Selected_Record()
        ' The navigation handlers call this after they change the selected row, so the record
        ' shown follows the grid.
        FirstLast()
    End Sub

    Private Sub ClosingProcess()
        ' ClosingProcess and Save_Form_Settings do the same thing. The FormClosing handler calls
        ' Save_Form_Settings, so the link is dropped on every close.
        DatabaseLink.DbDisconnect()
    End Sub

    Private Sub Save_Form_Settings()
        DatabaseLink.DbDisconnect()
    End Sub

    Private Sub Save_Data()
        导出ToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Close_Edit()
        ' Close raises FormClosing, which disconnects the database through Save_Form_Settings.
        Close()
    End Sub

    Private Sub Rtb_Cut(ByVal rtb As RichTextBox)
        rtb.Cut()
    End Sub

    Private Sub Rtb_Paste(ByVal rtb As RichTextBox)
        rtb.Paste()
    End Sub

    Private Sub Rtb_Delete(ByVal rtb As RichTextBox)
        ' Setting SelectedText to "" removes the selection without touching the clipboard, unlike
        ' Rtb_Cut.
        rtb.SelectedText = ""
    End Sub
#End Region

End Class
