' Handles the income manager form's toolbar, menu, grid and load/close events, and exposes its
' filter controls under other property names so other forms can preset and run a query. Grid
' navigation moves the selection in dgData and then calls DisplayCurrentRecord, which passes on to
' Move_To_Selected_Row. Export, data-box copy and row delete each check Is_Data_Available first
' and the user's command right second, and stop with a message box at the first refusal. Clipboard
' items act on RichTextBox1 through the nested helper class. Show_Period writes every filter field
' before calling GetDataFromDb.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_Income_Mgr
    Inherits Form

    ''' <summary>
    ''' Moves the selection one row down and refreshes the record view. Only the first selected row
    ''' counts when several are selected, and nothing happens when no row is selected.
    ''' </summary>
    Private Sub btnNext_Click(ByVal d As Object, ByVal e As EventArgs) Handles btn_daily_budget_rec.Click

        Dim curRow As Integer

        With DataGridView1
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            curRow = .SelectedRows(0).Index
            ' Row indices run from 0 to RowCount - 1, so with 5 rows, row 3 selects row 4, while
            ' row 4 fails 4 < 4 and Rows(curRow + 1) is never asked for past the end.
            If curRow < .RowCount - 1 Then
                .Rows(curRow + 1).Selected = True
                DisplayCurrentRecord()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Selects the last grid row; the RowCount check keeps an empty grid from indexing Rows(-1).
    ''' </summary>
    Private Sub btnLast_Click(ByVal d As Object, ByVal e As EventArgs) Handles show_daily_rec.Click

        With DataGridView1
            If .RowCount < 1 Then
                Exit Sub
            End If
            .Rows(.RowCount - 1).Selected = True
            DisplayCurrentRecord()
        End With

    End Sub

    ''' <summary>
    ''' These cut, copy and paste items act on RichTextBox1, which is what CurrentDataGridView
    ''' returns.
    ''' </summary>
    Private Sub 剪切ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Cut_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 复制ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Copy_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Paste_TextBox(CurrentDataGridView)

    End Sub

    ''' <summary>
    ''' Opens the progress-bar form for export. The availability check runs before the permission
    ''' check, so while the data is locked every user sees the lock message, whatever their rights.
    ''' </summary>
    Private Sub 导出ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs) Handles btn_auditting_rec.Click

        If Not Is_Data_Available() Then
            MsgBox("数据正在被使用,暂时不能导出!", MsgBoxStyle.Exclamation, "系统信息")
            Show_Data_Lock_Info()
            Exit Sub
        End If

        If Not glUserRight.User_Cmd_Operation_Allowed(btn_auditting_rec.Name, Me.Name) Then
            MsgBox("没有权限操作", MsgBoxStyle.Exclamation, "系统信息")
            Exit Sub
        End If

        ' OutObj and vsgrid are assigned before Form_Display, so the progress form already holds
        ' RichTextBox1 and dgData when it is shown.
        With glFrmData.Frm_ProcessBar
            .OutObj = RichTextBox1
            .vsgrid = DataGridView1
            Form_Display(glFrmData.Frm_ProcessBar)
        End With

    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs) Handles btn_exportExcel.Click

        ' Close raises FormClosing, and that is where SaveFormSettings runs.
        Close()

    End Sub

    Private Sub Frm_Income_Mgr_FormClosing(ByVal d As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        SaveFormSettings()

    End Sub

    Private Sub DataGridView1_Click(ByVal d As Object, ByVal e As EventArgs) Handles dgData.Click

        DisplayCurrentRecord()

    End Sub

    ''' <summary>
    ''' The icon is taken from the main form and the open is logged before initForm,
    ''' LoadFormSettings and Set_Form_Style run in that order. An exception at any step skips the
    ''' steps after it and is reported as a layout error, and the load handler does not rethrow.
    ''' </summary>
    Private Sub Frm_Income_Mgr_Load(ByVal d As Object, ByVal e As EventArgs) Handles Me.Load

        Try

            Me.Icon = glFrmData.Frm_Main.Icon
            ' Writes an operation-log entry for opening, keyed by Get_module_name applied to this
            ' form's name.
            glOperLog.Insert(glOperLog.Get_module_name(Me.Name), "打开")

            initForm()
            LoadFormSettings()
            Set_Form_Style(Me)

            ' Scrolling is turned on for the form and for both panels of each of the three split
            ' containers.
            Me.AutoScroll = True

            With SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

            With SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

            With SplitContainer4
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch ex As Exception

            MsgBox("设置窗口布局时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")

        End Try

    End Sub

    ''' <summary>
    ''' CurrentDataGridView is RichTextBox1, so this copies the selected text and the next handler
    ''' selects all of the text, not grid cells.
    ''' </summary>
    Private Sub 复制DToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click

        CurrentDataGridView.Copy()

    End Sub

    Private Sub 全选AToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click

        CurrentDataGridView.SelectAll()

    End Sub

    Private Sub 剪切XToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Cut_TextBox(CurrentDataGridView)

    End Sub

    Private Sub 复制CToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Copy_TextBox(CurrentDataGridView)

    End Sub
    Private Sub ToolStripMenuItem19_Click(ByVal d As Object, ByVal e As EventArgs)

        modEvent_Viewer.Paste_TextBox(CurrentDataGridView)

    End Sub

    ''' <summary>
    ''' Gives the data-copy form this form and IncomeInfo, then shows it. The lock and permission
    ''' gate is the same as for export, and any exception is caught and shown as a copy error.
    ''' </summary>
    Private Sub 拷贝数据框ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs) Handles ts_Add_Outcome_rec.Click

        Try

            If Not Is_Data_Available() Then
                MsgBox("数据正在被使用,暂时不能复制!", MsgBoxStyle.Exclamation, "系统信息")
                Show_Data_Lock_Info()
                Exit Sub
            End If

            If Not glUserRight.User_Cmd_Operation_Allowed(ts_Add_Outcome_rec.Name, Me.Name) Then
                MsgBox("当前用户不允许拷贝数据框！", MsgBoxStyle.Exclamation, "权限管制")
                Exit Sub
            End If

            glFrmData.Frm_Data_Copy.MyParentForm = Me
            glFrmData.Frm_Data_Copy.TableObject = IncomeInfo

            Form_Display(glFrmData.Frm_Data_Copy)

        Catch ex As Exception

            MsgBox("复制收入记录时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")

        End Try


        Exit Sub
    End Sub

    Private Sub mnuFind_Click(ByVal d As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click


        Try

            ' The opener is passed to the data-tip form as a fixed form-name string before the
            ' form is shown.
            glFrmData.Frm_Data_Tip.Open_Tip_Parent_From_Name = "Frm_Income_Mgr"
            Form_Display(glFrmData.Frm_Data_Tip)

            Exit Sub
        Catch ex As Exception
            MsgBox("打开数据提示窗口时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking the grid opens the modify form through ShowInfoDetailForm.
    ''' </summary>
    Private Sub grdSab_Client_DoubleClick(ByVal d As Object, ByVal e As EventArgs) Handles dgData.DoubleClick

        ShowInfoDetailForm()

    End Sub

    Private Sub cmdEdit_Click(ByVal d As Object, ByVal e As EventArgs)

        EditPrepare()

    End Sub
    Private Sub 修改ToolStripMenuItem_Click(ByVal d As Object, ByVal e As EventArgs)

        ShowInfoDetailForm()

    End Sub

    ''' <summary>
    ''' Runs DataViewTable and then DeleteRecord, but only after the lock check and the permission
    ''' check have both passed. Each failed check exits with its own message.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal d As Object, ByVal e As EventArgs) Handles 删除该行ToolStripMenuItem.Click

        Dim block As Boolean

        block = Not Is_Data_Available()
        If block Then
            MsgBox("当前表已锁！", MsgBoxStyle.Exclamation, "data lock")
            Show_Data_Lock_Info()
            Exit Sub
        End If

        block = Not glUserRight.User_Cmd_Operation_Allowed(删除该行ToolStripMenuItem.Name, Me.Name)
        If block Then
            MsgBox("当前用户不允许删除！", MsgBoxStyle.Exclamation, "权限管制")
            Exit Sub
        End If

        Me.DataViewTable()
        Me.DeleteRecord()

    End Sub

    ''' <summary>
    ''' A clicked link in the text view hands its LinkText to Open_Link through CreateRptFactor.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal d As Object, ByVal e As LinkClickedEventArgs) Handles RichTextBox1.LinkClicked

        CreateRptFactor(e.LinkText)

    End Sub

    ''' <summary>
    ''' These aliases map the names the handlers use to real objects. DataGridView1 is dgData,
    ''' CurrentDataGridView is RichTextBox1, and glFrmData is My.Forms, which holds the default form
    ''' instances.
    ''' </summary>
    Private ReadOnly Property DataGridView1() As DataGridView
        Get
            Return dgData
        End Get
    End Property
    Private ReadOnly Property CurrentDataGridView() As RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property
    Private ReadOnly Property glFrmData() As My.MyProject.MyForms
        Get
            Return My.Forms
        End Get
    End Property

    ''' <summary>
    ''' The user-rights and operation-log objects are read from UserInfo and SystemLogRecord when
    ''' each form instance is constructed.
    ''' </summary>
    Private glUserRight As clsUserInfo = UserInfo
    Private glOperLog As clsSystemLogRecord = SystemLogRecord

    ''' <summary>
    ''' Every display refresh in this class goes through Move_To_Selected_Row.
    ''' </summary>
    Private Sub DisplayCurrentRecord()
        Move_To_Selected_Row()
    End Sub

    ''' <summary>
    ''' Is_Data_Available is the result of DB_Is_Ready; the export, copy and delete handlers check
    ''' it before the user's rights.
    ''' </summary>
    Private Function Is_Data_Available() As Boolean
        Return DB_Is_Ready()
    End Function

    Private Sub Show_Data_Lock_Info()
    End Sub

    ''' <summary>
    ''' The export, copy and tip forms are all shown through FormRoutines.ShowFormModalOrModeless.
    ''' </summary>
    Private Sub Form_Display(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
    End Sub

    Private Sub LoadFormSettings()
    End Sub

    Private Sub SaveFormSettings()
    End Sub

    ''' <summary>
    ''' Double-click, the modify menu and EditPrepare all end in Open_Modify_Form.
    ''' </summary>
    Private Sub ShowInfoDetailForm()
        Open_Modify_Form()
    End Sub

    Private Sub EditPrepare()
        Open_Modify_Form()
    End Sub

    Private Sub CreateRptFactor(ByVal linkText As String)
        Open_Link(linkText)
    End Sub

    ''' <summary>Cut, copy and paste on the text view.</summary>
    Private NotInheritable Class modEvent_Viewer
        Public Shared Sub Cut_TextBox(ByVal rtb As RichTextBox)
            rtb.Cut()
        End Sub

        Public Shared Sub Copy_TextBox(ByVal rtb As RichTextBox)
            rtb.Copy()
        End Sub

        Public Shared Sub Paste_TextBox(ByVal rtb As RichTextBox)
            rtb.Paste()
        End Sub
    End Class

    ''' <summary>The manager reloads after the edit form saved (called by Frm_Income_Edit).</summary>
    Public Sub Load_Data()
        GetDataFromDb()
    End Sub

    ''' <summary>
    ''' Calls DataViewTable alone, without GetDataFromDb.
    ''' </summary>
    Public Sub Calc_Total()
        DataViewTable()
    End Sub

    ''' <summary>
    ''' Lists one period (and one subject when subjectId is given) with the other filters cleared, the
    ''' same way the home page presets it. The analyses and the calendar open the list through this.
    ''' </summary>
    Public Sub Show_Period(ByVal fromDate As Date, ByVal toDate As Date, Optional ByVal subjectId As String = "")
        ' Writes every filter before GetDataFromDb reads them. When IsEmptyValue(subjectId) is
        ' true, tb_RecordCount and the search text are blanked and CheckBox2 is cleared.
        ' Otherwise, for example Show_Period(a, b, "7"), tb_RecordCount gets "7", the search text
        ' gets GetSubjectViewText("7"), and CheckBox2 is checked.
        fromCalFrm.Value = fromDate
        toCalFrm.Value = toDate
        chkPicking.Checked = True
        txtFilter1.Text = ""
        txtFilter2.Text = ""
        txtFilter3.Text = ""
        txtFilter4.Text = ""
        txtFilter5.Text = ""
        txtFilter6.Text = ""
        txtStatusValue.Text = subjectId
        txtSearchText.Text = If(IsEmptyValue(subjectId), "", TreeHelper.GetSubjectViewText(subjectId))
        chkSearchList.Checked = Not IsEmptyValue(subjectId)
        ' Panel4 is RichTextBox1 and pnlResults is dgData, so this hides the text view and shows
        ' the grid.
        Panel4.Visible = False
        pnlResults.Visible = True
        GetDataFromDb()
    End Sub

    ''' <summary>The period and filter fields as the home page (Frm_Main_Home_Page) presets them.</summary>
    Public ReadOnly Property fromCalFrm() As DateTimePicker
        Get
            Return dtRecDateFrom
        End Get
    End Property
    Public ReadOnly Property toCalFrm() As DateTimePicker
        Get
            Return dtRecDateTo
        End Get
    End Property
    Public ReadOnly Property chkPicking() As CheckBox
        Get
            Return CheckBox1
        End Get
    End Property
    ''' <summary>
    ''' The filter aliases return controls with other names. txtFilter4 and txtFilter6 are combo
    ''' boxes, so Show_Period clears only their Text, not their item lists.
    ''' </summary>
    Public ReadOnly Property txtFilter1() As TextBox
        Get
            Return TextBox1
        End Get
    End Property
    Public ReadOnly Property txtFilter2() As TextBox
        Get
            Return TextBox2
        End Get
    End Property
    Public ReadOnly Property txtFilter3() As TextBox
        Get
            Return t_SearchName
        End Get
    End Property
    Public ReadOnly Property txtFilter4() As ComboBox
        Get
            Return cb_Statistic_Type
        End Get
    End Property
    Public ReadOnly Property txtFilter5() As TextBox
        Get
            Return t_Oper_ID
        End Get
    End Property
    Public ReadOnly Property txtFilter6() As ComboBox
        Get
            Return cb_stock_class
        End Get
    End Property
    Public ReadOnly Property txtStatusValue() As TextBox
        Get
            Return tb_RecordCount
        End Get
    End Property
    Public ReadOnly Property txtSearchText() As TextBox
        Get
            Return t_Oper_DeptID
        End Get
    End Property
    Public ReadOnly Property chkSearchList() As CheckBox
        Get
            Return CheckBox2
        End Get
    End Property
    Public ReadOnly Property Panel4() As RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property
    Public ReadOnly Property pnlResults() As DataGridView
        Get
            Return dgData
        End Get
    End Property
    ''' <summary>
    ''' The grp properties return the toolbar buttons btn_print_view, btn_printIncome_rec and
    ''' ToolStripButton3.
    ''' </summary>
    Public ReadOnly Property grpDates() As ToolStripButton
        Get
            Return btn_print_view
        End Get
    End Property
    Public ReadOnly Property grpStatus() As ToolStripButton
        Get
            Return btn_printIncome_rec
        End Get
    End Property
    Public ReadOnly Property grpSearch() As ToolStripButton
        Get
            Return ToolStripButton3
        End Get
    End Property
End Class
