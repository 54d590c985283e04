' Wires the payout manager window's buttons, menus and form events to its actions, and exposes its
' filter controls to other forms. Guarded commands (process, copy, delete) first check the
' database, closing the main window if it is not ready, then check the user's permission for that
' command on this form. Only after both checks pass do they hand controls or data to another form
' or delete. Reloads go through GetDataFromDb, and Show_Period fills the exposed filter controls
' before calling it. Clipboard actions all act on rtbDetail.
Partial Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub cmdProcess_Click(ByVal d As Object, ByVal e As EventArgs) Handles tsbExit.Click

        Dim Result_bool As Boolean

        Result_bool = Check_System_Valid()

        If Result_bool = False Then
            ' A failed database check ends the whole application through Close_System, not just
            ' this window.
            MsgBox("System check failed.", MsgBoxStyle.Exclamation, My_Msg_Title)

            Close_System()

            Exit Sub
        End If

        ' Permission is looked up by the clicked control's name plus this form's name, so renaming
        ' either control or form changes which permission applies.
        Result_bool = My_User_Access.User_Cmd_Operation_Allowed(tsbExit.Name, Me.Name)

        If Result_bool = False Then
            MsgBox(Error_User_Access_Not_Allowed, MsgBoxStyle.Exclamation, My_Msg_Title)

            Exit Sub
        End If

        ' The progress form gets the detail text box as its output target and the payout grid
        ' before it is shown.
        With Frm_ProcessBar
            .OutObj = rtbDetail
            .vsgrid = dgvPayout

            Open_Form(Frm_ProcessBar)
        End With

    End Sub

    Private Sub cmdClose_Click(ByVal d As Object, ByVal e As EventArgs) Handles tsbHelp.Click

        Me.Close()

    End Sub

    Private Sub Form_Query_Unload(ByVal d As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every FormClosing, whichever way the close was started.
        Release_Form_Resources()

    End Sub

    Private Sub Form_Query_Resize(ByVal d As Object, ByVal e As EventArgs) Handles Me.Resize

        Resize_Form_Controls()

    End Sub


    Private Sub Frm_Query_Load(ByVal d As Object, ByVal e As EventArgs) Handles Me.Load

        Try

            ' Any exception in these steps skips the remaining ones and shows the message, and the
            ' form stays open.
            Me.Icon = Frm_Main.Icon

            SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), "打开")

            ' initForm runs first so settings and styling are applied to controls already
            ' initialised.
            Me.initForm()

            Load_Form_Settings()

            Apply_Form_Style(Me)

            Me.AutoScroll = True

            ' Each split panel scrolls on its own when the form is made smaller than its content.
            With splitTop
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

            With splitMain
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

            With splitBottom
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch ex As Exception

            MsgBox(Error_System_Loading_Form + ex.Message, MsgBoxStyle.Exclamation, My_Msg_Title)

        End Try


    End Sub

    Private Sub mnuCopy_Click(ByVal d As Object, ByVal e As EventArgs) Handles cmnuCopy.Click

        ' Get_Active_RichTextBox always returns rtbDetail, so every clipboard command here targets
        ' the detail text.
        Get_Active_RichTextBox().Copy()

    End Sub

    Private Sub mnuSelectAll_Click(ByVal d As Object, ByVal e As EventArgs) Handles cmnuSelectAll.Click

        Get_Active_RichTextBox().SelectAll()

    End Sub

    Private Sub mnuPaste_Click(ByVal d As Object, ByVal e As EventArgs)

        Paste_Action(Get_Active_RichTextBox())

    End Sub

    Private Sub mnuCut_Click(ByVal d As Object, ByVal e As EventArgs)

        Cut_Action(Get_Active_RichTextBox())

    End Sub

    Private Sub mnuClear_Click(ByVal d As Object, ByVal e As EventArgs)

        Clear_Action(Get_Active_RichTextBox())


    End Sub

    Private Sub mnuCopyContent_Click(ByVal d As Object, ByVal e As EventArgs) Handles mnuExit.Click

        Dim Result_bool As Boolean

        ' Unlike the other guarded handlers, this one is wrapped in Try, so errors while opening
        ' the copy form are reported instead of thrown.
        Try

            Result_bool = Check_System_Valid()

            If Result_bool = False Then
                MsgBox("System check failed.", MsgBoxStyle.Exclamation, My_Msg_Title)

                Close_System()

                Exit Sub
            End If

            Result_bool = My_User_Access.User_Cmd_Operation_Allowed(mnuExit.Name, Me.Name)

            If Result_bool = False Then
                MsgBox(Error_User_Access_Not_Allowed, MsgBoxStyle.Exclamation, My_Msg_Title)

                Exit Sub
            End If

            ' The parent form and table are assigned before Open_Form so the copy form has them
            ' when it opens.
            Frm_Data_Copy.MyParentForm = Me

            Frm_Data_Copy.TableObject = PayoutInfo

            Open_Form(Frm_Data_Copy)

        Catch ex As Exception

            MsgBox(Error_Opening_Form + ex.Message, MsgBoxStyle.Exclamation, My_Msg_Title)

        End Try

    End Sub


    Private Sub mnuDisplayDataTip_Click(ByVal d As Object, ByVal e As EventArgs) Handles tsbPrint.Click

        Try

            ' The tip form is told which form opened it by name.
            Frm_Data_Tip.Open_Tip_Parent_From_Name = Me.Name

            Open_Form(Frm_Data_Tip)

        Catch ex As Exception

            MsgBox(Error_Opening_Form + ex.Message, MsgBoxStyle.Exclamation, My_Msg_Title)

        End Try

    End Sub

    Private Sub mnuTraDet_Click(ByVal d As Object, ByVal e As EventArgs)

        RecallDetail()

    End Sub

    Private Sub mnuDspClaInf_Click(ByVal d As Object, ByVal e As EventArgs)

        Show_Claim_Info()

    End Sub


    Private Sub mnuDspDetTrxn_Click(ByVal d As Object, ByVal e As EventArgs)

        RecallDetail()

    End Sub


    Private Sub mnuDelTra_Click(ByVal d As Object, ByVal e As EventArgs) Handles cmnuDelete.Click

        Dim Result_bool As Boolean

        Result_bool = Check_System_Valid()

        If Result_bool = False Then
            MsgBox("System check failed.", MsgBoxStyle.Exclamation, My_Msg_Title)

            Close_System()

            Exit Sub
        End If

        ' Same guard order as the other commands: database check, then permission, then the
        ' action.
        Result_bool = My_User_Access.User_Cmd_Operation_Allowed(cmnuDelete.Name, Me.Name)
        If Result_bool = False Then

            MsgBox(Error_User_Access_Not_Allowed, MsgBoxStyle.Exclamation, My_Msg_Title)

            Exit Sub

        End If

        ' DataViewTable runs before DeleteRecord in both delete handlers.
        DataViewTable()

        DeleteRecord()

    End Sub

    Private Sub rtbData_LinkClicked(ByVal d As Object, ByVal e As LinkClickedEventArgs) Handles rtbDetail.LinkClicked

        Open_Link(e.LinkText)

    End Sub

    Private Sub mnuRefresh_Click(ByVal d As Object, ByVal e As EventArgs) Handles cmnuSort.Click

        ' DataViewTable runs before the reload, the same order as btnRefresh_Click.
        DataViewTable()
        GetDataFromDb()

    End Sub

    Private Sub mnuNew_Click(ByVal d As Object, ByVal e As EventArgs) Handles btnClear.Click

        ' Clearing the form reuses initForm, the same routine the Load event runs.
        initForm()

    End Sub

    Private Sub mnuExport_Click(ByVal d As Object, ByVal e As EventArgs)

        Export_Data()

    End Sub


    Private Sub lbl_Menu_Size_Click(ByVal d As Object, ByVal e As EventArgs)

        DataViewTable()

    End Sub

    Private Sub lbl_Menu_To_Copy_Cell_Click(ByVal d As Object, ByVal e As EventArgs)

        DataViewText()

    End Sub

    Private Sub lbl_Menu_Refresh_Click(ByVal d As Object, ByVal e As EventArgs)

        ' Only GetDataFromDb runs, so the caption built here does not reach lblStatus.
        Call Input_Control_Set_DataGridView_2(
                            Me,
                            dgvPayout,
                            lblStatus,
                            "Query : " +
                            My_Menu_Extract_Query_TBL_NM)

    End Sub

    ''' <summary>
    ''' Both the file-update menu and the context New item open the add form with this form as the
    ''' owner.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal d As Object, ByVal e As EventArgs) Handles mnuFileUpdate.Click, cmnuNew.Click

        Open_Add_Form(Me)

    End Sub

    Private Sub btnDetail_Click(ByVal d As Object, ByVal e As EventArgs) Handles tsbFile.Click, cmnuAddAgain.Click

        RecallDetail()

    End Sub

    Private Sub btnDelete_Click(ByVal d As Object, ByVal e As EventArgs) Handles tsbList.Click

        Dim Result_bool As Boolean

        Result_bool = Check_System_Valid()

        If Result_bool = False Then
            MsgBox("System check failed.", MsgBoxStyle.Exclamation, My_Msg_Title)

            Close_System()

            Exit Sub
        End If

        ' The permission is checked under cmnuDelete's name, so this button and the context delete
        ' item share one permission.
        Result_bool = My_User_Access.User_Cmd_Operation_Allowed(cmnuDelete.Name, Me.Name)
        If Result_bool = False Then

            MsgBox(Error_User_Access_Not_Allowed, MsgBoxStyle.Exclamation, My_Msg_Title)

            Exit Sub

        End If

        DataViewTable()

        DeleteRecord()

    End Sub

    ''' <summary>
    ''' tsbContinuePrint and btnQuery both lead to the same reload.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal d As Object, ByVal e As EventArgs) Handles tsbContinuePrint.Click, btnQuery.Click

        DataViewTable()
        GetDataFromDb()

    End Sub

    Private Sub btnTable_Click(ByVal d As Object, ByVal e As EventArgs) Handles mnuFrontDisplaySettings.Click

        DataViewTable()

    End Sub

    Private Sub btnText_Click(ByVal d As Object, ByVal e As EventArgs) Handles mnuBackRegisterSettings.Click

        DataViewText()

    End Sub

    ''' <summary>
    ''' Title and message texts for the MsgBox calls in this file; My_Menu_Extract_Query_TBL_NM goes
    ''' into the caption passed by lbl_Menu_Refresh_Click.
    ''' </summary>
    Private My_Msg_Title As String = ""
    Private Error_User_Access_Not_Allowed As String = ""
    Private Error_Opening_Form As String = ""
    Private Error_System_Loading_Form As String = ""
    Private My_Menu_Extract_Query_TBL_NM As String = ""
    ''' <summary>
    ''' Taken from UserInfo when the form instance is created; every permission check in this file
    ''' goes through it.
    ''' </summary>
    Private My_User_Access As clsUserInfo = UserInfo

    Private Function Check_System_Valid() As Boolean
        Return DB_Is_Ready()
    End Function

    Private Sub Close_System()
        ' Closes the main form rather than this one.
        Frm_Main.Close()
    End Sub

    Private Sub Open_Form(ByVal frm As Form)
        ' Every form this window opens goes through this shared helper.
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
    End Sub

    Private Sub Release_Form_Resources()
        ModFunctions.ReleaseResources()
    End Sub

    Private Sub Resize_Form_Controls()
        ' Called on each Resize, so the grid layout follows the window size.
        Adjust_Grid()
    End Sub

    Private Sub Load_Form_Settings()
    End Sub

    Private Sub Apply_Form_Style(ByVal frm As Form)
        Set_Form_Style(frm)
    End Sub

    Private Function Get_Active_RichTextBox() As RichTextBox
        Return rtbDetail
    End Function

    Private Sub Paste_Action(ByVal rtb As RichTextBox)
        rtb.Paste()
    End Sub

    Private Sub Cut_Action(ByVal rtb As RichTextBox)
        rtb.Cut()
    End Sub

    Private Sub Clear_Action(ByVal rtb As RichTextBox)
        rtb.Clear()
    End Sub

    Private Sub RecallDetail()
        Modify_Selected_Payout()
    End Sub

    Private Sub Show_Claim_Info()
        DataViewText()
    End Sub

    Private Sub Export_Data()
        ' Export uses the process handler, so it gets the same database and permission checks and
        ' opens the progress form.
        cmdProcess_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Input_Control_Set_DataGridView_2(ByVal frm As Form, ByVal dgv As DataGridView, ByVal lbl As Label, ByVal caption As String)
        ' Every caller of this helper ends up doing the same reload as Flush_Info.
        GetDataFromDb()
    End Sub

    ''' <summary>The payout edit window (Frm_Payout_Edit) reloads the list after it saved.</summary>
    Public Sub Flush_Info()
        ' Public so another form can trigger a reload.
        GetDataFromDb()
    End Sub

    Public Sub Refresh_View()
        ' Public counterpart of the table-view buttons.
        DataViewTable()
    End Sub

    ''' <summary>
    ''' Lists one period (and one subject when subjectId is given) with the other filters cleared, the
    ''' same way the home page presets it. The analyses and the calendar open the list through this.
    ''' </summary>
    Public Sub Show_Period(ByVal fromDate As Date, ByVal toDate As Date, Optional ByVal subjectId As String = "")
        ' Filters are set before GetDataFromDb at the end, so the query reads the new values.
        fromCalFrm.Value = fromDate
        toCalFrm.Value = toDate
        chkPicking.Checked = True
        txtFilter1.Text = ""
        txtFilter2.Text = ""
        txtFilter3.Text = ""
        txtFilter4.Text = ""
        txtFilter5.Text = ""
        txtFilter6.Text = ""
        ' The raw subject id goes into the hidden field.
        txtStatusValue.Text = subjectId
        ' The visible search text is derived from the id through TreeHelper. With an empty
        ' subjectId both fields end up empty and chkSearchList is unchecked. With any other id the
        ' check box is ticked.
        txtSearchText.Text = If(IsEmptyValue(subjectId), "", TreeHelper.GetSubjectViewText(subjectId))
        chkSearchList.Checked = Not IsEmptyValue(subjectId)
        ' Panel4 is rtbDetail and pnlResults is dgvPayout, so this hides the detail text and shows
        ' the grid.
        Panel4.Visible = False
        pnlResults.Visible = True
        GetDataFromDb()
    End Sub

    ''' <summary>The period and filter fields as the home page (Frm_Main_Home_Page) presets them.</summary>
    Public ReadOnly Property fromCalFrm() As DateTimePicker
        Get
            ' These properties give other forms fixed names for controls whose own names differ.
            ' For example, fromCalFrm is dtpFrom and chkPicking is chkToDate.
            Return dtpFrom
        End Get
    End Property
    Public ReadOnly Property toCalFrm() As DateTimePicker
        Get
            Return dtpTo
        End Get
    End Property
    Public ReadOnly Property chkPicking() As CheckBox
        Get
            Return chkToDate
        End Get
    End Property
    Public ReadOnly Property txtFilter1() As TextBox
        Get
            Return txtTypeFrom
        End Get
    End Property
    Public ReadOnly Property txtFilter2() As TextBox
        Get
            Return txtTypeTo
        End Get
    End Property
    Public ReadOnly Property txtFilter3() As TextBox
        Get
            Return txtShift
        End Get
    End Property
    ''' <summary>
    ''' Despite the txt prefix, txtFilter4 and txtFilter6 are combo boxes, so callers must treat
    ''' them as ComboBox.
    ''' </summary>
    Public ReadOnly Property txtFilter4() As ComboBox
        Get
            Return cboCurrency
        End Get
    End Property
    Public ReadOnly Property txtFilter5() As TextBox
        Get
            Return txtAmount
        End Get
    End Property
    Public ReadOnly Property txtFilter6() As ComboBox
        Get
            Return cboCustomType
        End Get
    End Property
    Public ReadOnly Property txtStatusValue() As TextBox
        Get
            ' Returns txtHidden, which holds the subject id that Show_Period sets.
            Return txtHidden
        End Get
    End Property
    Public ReadOnly Property txtSearchText() As TextBox
        Get
            Return txtItem
        End Get
    End Property
    Public ReadOnly Property chkSearchList() As CheckBox
        Get
            Return chkNoOrderNo
        End Get
    End Property
    ''' <summary>
    ''' Returns the detail RichTextBox, not a panel.
    ''' </summary>
    Public ReadOnly Property Panel4() As RichTextBox
        Get
            Return rtbDetail
        End Get
    End Property
    Public ReadOnly Property pnlResults() As DataGridView
        Get
            Return dgvPayout
        End Get
    End Property
    Public ReadOnly Property grpDates() As ToolStripButton
        Get
            ' The grp properties return toolbar buttons, not group boxes.
            Return tsbPost
        End Get
    End Property
    Public ReadOnly Property grpStatus() As ToolStripButton
        Get
            Return tsbAdjust
        End Get
    End Property
    Public ReadOnly Property grpSearch() As ToolStripButton
        Get
            Return tsbDelete
        End Get
    End Property
End Class
