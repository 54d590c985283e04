' Manages a list of records for a form that shows them either in a grid or as text in a rich text
' box, with toolbar and menu handlers for adding, editing, deleting, refreshing, switching the
' view and previewing. Data reaches the grid through GetDataFromDb, both on load and after each
' change. Deleting reads the ID from the first cell of the selected row, lets the item table
' object refuse or perform the delete, then reloads the grid. DataViewTable and DataViewText are
' the two view states: each one decides which control is visible and which navigation buttons can
' be used. Shared service objects are copied into fields when the form is built, and read-only
' properties give the designer controls descriptive names.
Partial Public Class Frm_Subject
    Inherits System.Windows.Forms.Form

#Region "打开添加记录"
    ''' <summary>
    ''' Prepares the edit form for a new record and then shows it. It stops early if a blank record
    ''' cannot be obtained or if the user lacks permission for the add button on this form.
    ''' tmpParentForm becomes the edit form's parent, and isOpenedFromMe tells the edit form whether
    ''' this manager opened it.
    ''' </summary>
    Public Sub Open_Add_Form(ByVal tmpParentForm As System.Windows.Forms.Form, _
                             Optional ByVal isOpenedFromMe As Boolean = True)
        Try
            '添加记录的窗体

            Dim _Service_Lst_Frm As Frm_Subject_Edit

            '获取空记录
            If Get_Null_Record() = False Then
                MsgBox(gMySvar("Get_Null_Record"), _
                        MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                        gMySvar("Add_A_Record"))

                Create_Null_Record()

                Exit Sub
            End If

            ' The permission lookup is keyed by the add button's control name together with this
            ' form's name, so renaming either control in the designer changes which permission
            ' applies.
            If gUser_Class.User_Cmd_Operation_Allowed(Me.cadd_toolBtn.Name, _
                                                      Me.Name) = False Then
                MsgBox(gMySvar("Operation_Not_Allowed"), _
                        MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                        gMySvar("Add_A_Record"))

                Exit Sub
            End If

            _Service_Lst_Frm = My.Forms.Frm_Subject_Edit

            ' An empty ItemId marks the edit form as creating a new record rather than loading an
            ' existing one.
            _Service_Lst_Frm.ItemId = ""

            _Service_Lst_Frm.MyParentForm = tmpParentForm

            If isOpenedFromMe Then
                ' Switches to the grid view before the edit form opens, so the grid is the visible
                ' control when it is reloaded after a save.
                DataViewTable()

                _Service_Lst_Frm.isOpenedFromMainMgr = True
            Else
                _Service_Lst_Frm.isOpenedFromMainMgr = False
            End If

            ' Only the local reference is cleared. My.Forms.Frm_Subject_Edit returns the same
            ' default instance, so the values set above remain on the form that is opened next.
            _Service_Lst_Frm = Nothing

            Open_Sub_Form(My.Forms.Frm_Subject_Edit)

        Catch ex As Exception

            ' Each failure text ends in a separator, so the exception message is appended directly
            ' after it.
            MsgBox(gMySvar("Add_A_Record_failure") & ex.Message, _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                   gMySvar("Add_A_Record"))

        End Try

    End Sub
#End Region

#Region "删除记录"
    ''' <summary>
    ''' Deletes the record selected in the grid, after a check for related data and a Yes/No
    ''' confirmation, then reloads the grid. Nothing is deleted when no row is selected, when
    ''' related data exists, or when the user answers No.
    ''' </summary>
    Sub DeleteRecord()
        Try
            Dim tmpDataGridView As DataGridView
            Dim sTmpRecordId As String
            Dim sTmpRecordName As String
            Dim tmpClsItemLst As clsmyClsItemTable
            Dim tmpTableRowLsts() As String
            Dim tmpBol_Have_Dat As Boolean
            tmpDataGridView = Me.cDataGView

            If tmpDataGridView.SelectedRows.Count < 1 Then
                MsgBox(gMySvar("Select_A_Record"), _
                       MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                       gMySvar("Delete_A_Record"))

                Exit Sub
            End If

            ' The record ID is taken from column 0 of the first selected row. The grid's first
            ' column must therefore hold the ID.
            sTmpRecordId = CStr(tmpDataGridView.SelectedRows(0).Cells.Item(0).Value)

            tmpClsItemLst = GblTbClsItemLst

            '检查是否有相关的数据，若有则不能删除。
            tmpBol_Have_Dat = tmpClsItemLst.Have_Data_In_Relate_Table(sTmpRecordId)

            ' This exits without a message of its own. Any explanation to the user has to come
            ' from Have_Data_In_Relate_Table.
            If tmpBol_Have_Dat = True Then
                Exit Sub
            End If

            '获取项目的名称
            sTmpRecordName = tmpClsItemLst.Get_Item_Name(sTmpRecordId)

            ' The pieces are joined without separators. With ID 1001 and name A, the prompt is the
            ' Delete_1 text followed by 1001, then a line break with the name label followed by A,
            ' then the warning that sub-records are deleted too.
            tmpTableRowLsts = New String() {gMySvar("Delete_1"), _
                                            sTmpRecordId, _
                                            gMySvar("Delete_2"), _
                                            sTmpRecordName, _
                                            gMySvar("Record_Will_Be_Deleted")}

            '提示，确实要删除名称为XXX的项目吗？此操作不可恢复! ID 为 XXX的项目将被删除!

            If MsgBox(String.Concat(tmpTableRowLsts), _
                       MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, _
                       gMySvar("Delete_A_Record")) = MsgBoxResult.No Then

                Exit Sub
            End If

            ' Delete_Under is called only after the check for related data and the user's
            ' confirmation have both passed.
            tmpClsItemLst.Delete_Under(sTmpRecordId)

            ' The completion message repeats the ID and name that were read before the delete,
            ' because the record no longer exists to be looked up.
            tmpTableRowLsts = New String() {gMySvar("Delete"), _
                                            sTmpRecordId, _
                                            gMySvar("Delete_2"), _
                                            sTmpRecordName, _
                                            "!"}

            MsgBox(String.Concat(tmpTableRowLsts), _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                   gMySvar("Delete_A_Record"))

            ' Reloads the grid so the deleted row disappears.
            GetDataFromDb()

            tmpClsItemLst = Nothing

            tmpDataGridView = Nothing

        Catch ex As Exception
            MsgBox(gMySvar("Delete_A_Record_failure") & ex.Message, _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                   gMySvar("Delete_A_Record"))

        End Try

    End Sub
#End Region

#Region "DataViewTable"
    ''' <summary>
    ''' Grid mode: the grid is shown and the rich text box is hidden. The four row-navigation
    ''' buttons are enabled, and the three text-mode buttons are disabled.
    ''' </summary>
    Sub DataViewTable()

        Me.cDataGView.Visible = True
        Me.cNavigation.Visible = False
        Me.cDateShow_comBox.Enabled = False
        Me.cDisTextContent.Enabled = False
        Me.cDateShow_Label.Enabled = False
        Me.cFirstRow_Toolbtn.Enabled = True
        Me.cPreviousRow_Toolbtn.Enabled = True
        Me.cLastRow_Toolbtn.Enabled = True
        Me.cNextRow_Toolbtn.Enabled = True

    End Sub
#End Region

#Region "DataViewTexT"
    ''' <summary>
    ''' Text mode is the mirror image of DataViewTable. It then fills the rich text box from the
    ''' grid's contents through the grid-settings service.
    ''' </summary>
    Sub DataViewText()

        Me.cDataGView.Visible = False
        Me.cNavigation.Visible = True
        Me.cDateShow_comBox.Enabled = True
        Me.cDisTextContent.Enabled = True
        Me.cDateShow_Label.Enabled = True
        Me.cFirstRow_Toolbtn.Enabled = False
        Me.cPreviousRow_Toolbtn.Enabled = False
        Me.cLastRow_Toolbtn.Enabled = False
        Me.cNextRow_Toolbtn.Enabled = False

        Try
            ' If rendering fails, the controls have already been switched to text mode, so the
            ' user is left in text view with whatever the box held before.
            gDaily_Scheduling.GetDailyDisplayTextContent(Me.cNavigation, _
                                                         Me.cDataGView, _
                                                         -1, _
                                                         -1)
        Catch ex As Exception
            MsgBox(gMySvar("Display_As_Text_failure") & ex.Message, _
            MsgBoxStyle.Exclamation Or _
            MsgBoxStyle.OkOnly, _
            gMySvar("Display_As_Text"))

        End Try
    End Sub
#End Region

#Region "工具条按钮禁用"
    ''' <summary>
    ''' Enables the First/Previous/Next/Last buttons according to the position of the selected row.
    ''' The buttons are left unchanged when no row is selected.
    ''' </summary>
    Private Sub ToolbtnDisabled()
        Dim i As Integer

        With Me.cDataGView

            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If

            '获取当前所选行的索引
            i = .SelectedRows(0).Index

            ' With a single row, the index is 0 and also equals RowCount - 1. This first branch
            ' wins, so Next and Last stay enabled.
            If i = 0 Then
                Me.cFirstRow_Toolbtn.Enabled = False

                Me.cPreviousRow_Toolbtn.Enabled = False

                Me.cNextRow_Toolbtn.Enabled = True

                Me.cLastRow_Toolbtn.Enabled = True

            ElseIf i = .RowCount - 1 Then
                '获取选择记录所在的行索引等于总行数减一表示最后一条记录

                Me.cFirstRow_Toolbtn.Enabled = True

                Me.cPreviousRow_Toolbtn.Enabled = True

                Me.cNextRow_Toolbtn.Enabled = False

                Me.cLastRow_Toolbtn.Enabled = False

            Else
                ' A middle row, for example index 2 of 5, enables all four buttons.
                Me.cFirstRow_Toolbtn.Enabled = True

                Me.cPreviousRow_Toolbtn.Enabled = True

                Me.cNextRow_Toolbtn.Enabled = True

                Me.cLastRow_Toolbtn.Enabled = True

            End If

        End With

    End Sub
#End Region

#Region "选择当前行"

    ''' <summary>
    ''' Moves the grid's current cell to column 0 of the selected row, so the focus follows the
    ''' selection, then refreshes the navigation buttons.
    ''' </summary>
    Private Sub SelectCurrentRow()
        Dim currentRowIndex As Integer

        With Me.cDataGView

            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If

            '获取当前所选行的索引
            currentRowIndex = .SelectedRows(0).Index

            .CurrentCell = .Rows(currentRowIndex).Cells(0)

            ToolbtnDisabled()

        End With

    End Sub
#End Region

#Region "选择第一个行"
    ''' <summary>
    ''' Selects row 0 when the grid has any rows and syncs the current cell and buttons. On an empty
    ''' grid it does nothing.
    ''' </summary>
    Private Sub SelectFirstRow()
        Dim tmpDerView As DataGridView
        Dim tmpBol_HasRows As Boolean

        tmpDerView = Me.cDataGView

        tmpBol_HasRows = tmpDerView.RowCount > 0

        If tmpBol_HasRows Then
            '要求至少有一条记录(第一条记录是系统向目录表中添加的)

            tmpDerView.Rows(0).Selected = True

            SelectCurrentRow()

        End If

        tmpDerView = Nothing
    End Sub
#End Region

#Region "加载表单"
    ''' <summary>
    ''' Load order matters: log the open, fill combo boxes, query data into the grid, set grid mode,
    ''' apply the form style, then enable scrolling. Any exception skips the remaining steps,
    ''' including the scrolling setup.
    ''' </summary>
    Private Sub Frm_Subject_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles Me.Load
        Try

            Me.Icon = Frm_Main.Icon

            ' Writes an open entry to the system log, tagged with the module name derived from
            ' this form's name.
            Call gModule_Class.Insert(gModule_Class.Get_module_name(Me.Name), _
                                      gMySvar("Form_Load"))

            LoadComboItems()

            Init_Query()

            Init_Tool_Bar()

            Basic_User_Form_Load(Me)

            Me.AutoScroll = True

            With Me.cSplit_Container
                .Panel1.AutoScroll = True

                .Panel2.AutoScroll = True
            End With

            With Me.cSub_Split_Container
                .Panel1.AutoScroll = True

                .Panel2.AutoScroll = True
            End With

        Catch ex As Exception
            MsgBox(gMySvar("Load_failure") & ex.Message, _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                   gMySvar("Load"))

        End Try
    End Sub

#End Region

#Region "窗体关闭后发生"
    Private Sub Frm_Subject_FormClosed(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Call gModule_Class.Insert(gModule_Class.Get_module_name(Me.Name), _
                                  gMySvar("Form_Closed"))

        ' gFMdiPntframe_Load starts as False, and nothing in this class sets it to anything else.
        If gFMdiPntframe_Load Then

            Reaissye_Form()
        End If

    End Sub
#End Region

#Region "窗体正在关闭时发生"
    Private Sub Frm_Subject_FormClosing(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' FormClosing runs before FormClosed, so the database is already disconnected when the
        ' close is logged.
        gDb_Class.DbDisconnect()

    End Sub
#End Region

#Region "刷新按钮"
    ''' <summary>
    ''' Refresh forces the grid view first, so reloaded data is visible even if text mode was
    ''' active.
    ''' </summary>
    Private Sub cRefresh_tolBtn_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles ToolButton4.Click
        DataViewTable()

        GetDataFromDb()

    End Sub
#End Region

#Region "查询按钮"
    Private Sub cQuery_Toolbtn_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles Button3.Click
        ' Querying simply reloads all data through GetDataFromDb. No filter is applied here.
        Init_Query()
    End Sub
#End Region

#Region "显示为文本" '20110921
    Private Sub cText_Content_Tolbtn_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles DropDownMenuItem2.Click
        DataViewText()
    End Sub
#End Region

#Region "显示为数据表" '20110921
    Private Sub cDataView_Toolbtn_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles DropDownMenuItem1.Click
        DataViewTable()

    End Sub
#End Region

#Region "获取属性页面"
    Private Sub GetPage_setup_Toolbtn_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)
        ' Only the content box is used for the preview. Because it is the same control as the text
        ' view, the preview shows whatever DataViewText last wrote there.
        Call_Print_Center(Me, Me.cPrint_Title_Lbl, Me.cPrint_Content_Rtb, "")
    End Sub
#End Region

#Region "修改记录"
    Private Sub cModify_toolBtn_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles ToolButton2.Click, GridMenuItem2.Click

        '修改记录
        Open_Edit_Form()

    End Sub
#End Region

#Region "添加记录"
    Private Sub cadd_toolBtn_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ToolButton1.Click

        ' Passing True makes the add form switch this window to grid view and mark itself as
        ' opened from the manager.
        Open_Add_Form(Me, True)


    End Sub
#End Region

#Region "发送邮件"

    Private Sub cEmail_Toolbtn_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs)
        Send_Email()

    End Sub

#End Region

    ''' <summary>
    ''' The properties below alias designer controls. cNavigation and cPrint_Content_Rtb both return
    ''' DetailRichTextBox.
    ''' </summary>
    Private ReadOnly Property cadd_toolBtn() As ToolStripButton
        Get
            Return ToolButton1
        End Get
    End Property
    Private ReadOnly Property cDataGView() As DataGridView
        Get
            Return ResultGrid
        End Get
    End Property
    Private ReadOnly Property cNavigation() As RichTextBox
        Get
            Return DetailRichTextBox
        End Get
    End Property
    Private ReadOnly Property cDateShow_comBox() As ToolStripButton
        Get
            Return ToolButton9
        End Get
    End Property
    Private ReadOnly Property cDisTextContent() As ToolStripButton
        Get
            Return ToolButton10
        End Get
    End Property
    Private ReadOnly Property cDateShow_Label() As ToolStripButton
        Get
            Return ToolButton11
        End Get
    End Property
    Private ReadOnly Property cFirstRow_Toolbtn() As ToolStripButton
        Get
            Return ToolButton5
        End Get
    End Property
    Private ReadOnly Property cPreviousRow_Toolbtn() As ToolStripButton
        Get
            Return ToolButton6
        End Get
    End Property
    Private ReadOnly Property cNextRow_Toolbtn() As ToolStripButton
        Get
            Return ToolButton7
        End Get
    End Property
    Private ReadOnly Property cLastRow_Toolbtn() As ToolStripButton
        Get
            Return ToolButton8
        End Get
    End Property
    Private ReadOnly Property cSplit_Container() As SplitContainer
        Get
            Return MainSplitContainer
        End Get
    End Property
    Private ReadOnly Property cSub_Split_Container() As SplitContainer
        Get
            Return TopSplitContainer
        End Get
    End Property
    Private ReadOnly Property cPrint_Title_Lbl() As Label
        Get
            Return Label1
        End Get
    End Property
    Private ReadOnly Property cPrint_Content_Rtb() As RichTextBox
        Get
            Return DetailRichTextBox
        End Get
    End Property

    ''' <summary>
    ''' These references are captured once, when the form instance is constructed. If the
    ''' module-level instances are replaced later, this form keeps using the old objects.
    ''' </summary>
    Private gModule_Class As clsSystemLogRecord = SystemLogRecord
    Private gUser_Class As clsUserInfo = UserInfo
    Private gDb_Class As clsDatabaseLink = DatabaseLink
    Private gDaily_Scheduling As clsDataGridViewSetting = DataGridViewSetting
    Private GblTbClsItemLst As clsmyClsItemTable = ItemTable
    Private gFMdiPntframe_Load As Boolean = False

    ''' <summary>Message texts of this window by key; the texts themselves are not in the code.</summary>
    ' The texts of the subject manager, by key.
    Private Function gMySvar(ByVal key As String) As String
        Select Case key
            Case "Get_Null_Record" : Return "无法新增科目!"
            Case "Add_A_Record" : Return "新增科目"
            Case "Operation_Not_Allowed" : Return "没有权限操作"
            Case "Add_A_Record_failure" : Return "新增科目时出错: "
            Case "Select_A_Record" : Return "请先选择要删除的科目!"
            Case "Delete_A_Record" : Return "删除科目"
            Case "Delete_1" : Return "确实要删除下面的科目吗?" & vbCrLf & vbCrLf & "科目编号 : "
            Case "Delete_2" : Return vbCrLf & "科目名称 : "
            Case "Record_Will_Be_Deleted" : Return vbCrLf & vbCrLf & "它的下级科目也将被删除,删除后不能恢复!"
            Case "Delete" : Return "已删除科目" & vbCrLf & vbCrLf & "科目编号 : "
            Case "Delete_A_Record_failure" : Return "删除科目时出错: "
            Case "Display_As_Text_failure" : Return "显示为文本时出错: "
            Case "Display_As_Text" : Return "系统信息"
            Case "Form_Load" : Return "打开"
            Case "Form_Closed" : Return "关闭"
            Case "Load_failure" : Return "载入收支科目窗口时出错: "
            Case "Load" : Return "系统信息"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns True without any check, so the blank-record branch in Open_Add_Form is not taken.
    ''' </summary>
    Private Function Get_Null_Record() As Boolean
        Return True
    End Function

    Private Sub Create_Null_Record()
    End Sub

    ''' <summary>
    ''' Shows the form through the shared form routines, which choose between modal and modeless
    ''' display.
    ''' </summary>
    Private Sub Open_Sub_Form(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
    End Sub

    Private Sub Init_Query()
        GetDataFromDb()
    End Sub

    Private Sub Init_Tool_Bar()
        DataViewTable()
    End Sub

    Private Sub Basic_User_Form_Load(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    Private Sub Reaissye_Form()
    End Sub

    ''' <summary>
    ''' Only contentCtrl is used. The frm, titleCtrl and caption arguments have no effect on the
    ''' preview.
    ''' </summary>
    Private Sub Call_Print_Center(ByVal frm As Form, ByVal titleCtrl As Control, ByVal contentCtrl As RichTextBox, ByVal caption As String)
        Tools.UiHelper.PrintPreviewText(contentCtrl)
    End Sub

    ''' <summary>
    ''' Editing goes through ModifySelectedRecord, which works from the grid's selected row.
    ''' </summary>
    Private Sub Open_Edit_Form()
        ModifySelectedRecord()
    End Sub

    Private Sub Send_Email()
        ShowForm(Frm_Send_Email)
    End Sub

    ''' <summary>Called by the subject edit window (Frm_Subject_Edit) after it saved.</summary>
    Public Sub Createing_Busy_Face()
        ' Reloads the grid data without changing which view is visible.
        GetDataFromDb()
    End Sub

    ''' <summary>
    ''' Switches back to grid view. Together with Createing_Busy_Face, this lets the edit window
    ''' refresh this form and return it to the grid.
    ''' </summary>
    Public Sub Free_Busy_Face()
        DataViewTable()
    End Sub

End Class
