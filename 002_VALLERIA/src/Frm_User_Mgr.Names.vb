''' <summary>
''' The controls of this window under the names its code pieces use (the layout is in
''' Frm_User_Mgr.Designer.vb), and the program's objects and small helpers the pieces call.
''' </summary>
Partial Public Class Frm_User_Mgr

#Region "Frm_User_Mgr.vb (the list and its search fields)"
    ''' <summary>
    ''' Several of these names point at controls with different names: Usercodebox is txtRelation,
    ''' Idcardbox is txtFamilyName and Part_ComboBox is txtGender, so code under either name reads
    ''' and writes the same control.
    ''' </summary>
    Private ReadOnly Property UserDataGrid As DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property Usernamebox As TextBox
        Get
            Return txtUserName
        End Get
    End Property
    Private ReadOnly Property Usercodebox As TextBox
        Get
            Return txtRelation
        End Get
    End Property
    Private ReadOnly Property Idcardbox As TextBox
        Get
            Return txtFamilyName
        End Get
    End Property
    Private ReadOnly Property Part_ComboBox As ComboBox
        Get
            Return txtGender
        End Get
    End Property
    Private ReadOnly Property Usergroup_ComboBox As ComboBox
        Get
            Return txtUserGroup
        End Get
    End Property
    Private ReadOnly Property Valid_ComboBox As ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property Memodesku As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    ''' <summary>
    ''' MenuUserMgr and DataToolModify both return DataToolMidify, so enabling or disabling one
    ''' changes the other.
    ''' </summary>
    Private ReadOnly Property MenuUserMgr As ToolStripButton
        Get
            Return DataToolMidify
        End Get
    End Property
    Private ReadOnly Property DataToolModify As ToolStripButton
        Get
            Return DataToolMidify
        End Get
    End Property
    Private ReadOnly Property BtnDelUserFromGroup As ToolStripButton
        Get
            Return DataToolDelete
        End Get
    End Property
    ''' <summary>
    ''' DataToolPopUp, and tsbprint further down, are both DataToolOutData, the button
    ''' Set_Button_State switches with the row count.
    ''' </summary>
    Private ReadOnly Property DataToolPopUp As ToolStripButton
        Get
            Return DataToolOutData
        End Get
    End Property

    Private Const Msg_User_Not_Allowed_Do_This As String = "您没有执行此操作的权限。"
    Private Const Msg_User_Not_Allowed_Do_This_Title As String = "权限检查"
    Private Const Msg_Cannot_Add_Very_Busy As String = ""
    Private Const Msg_Cannot_Add_Very_Busy_Title As String = ""

    Private ReadOnly Property GridSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property PubFunUser As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    ''' <summary>
    ''' Check_Db_Available and IsProjectSelected both answer with Db_Is_Ready, so both always give
    ''' the same result.
    ''' </summary>
    Private Function Check_Db_Available() As Boolean
        Return Db_Is_Ready()
    End Function

    ''' <summary>
    ''' Same call as DestroyObjs: the kept connection is dropped, and the next query has to connect
    ''' again.
    ''' </summary>
    Private Sub Reset_Db_Lock()
        DatabaseLink.DbDisconnect()
    End Sub

    ''' <summary>
    ''' The optional arguments pass through in order and with the same defaults as
    ''' UIHelper.InitComboBoxItems uses. With only ctrl and SqlName, the call is
    ''' BindComboItems(ctrl, SqlName, False, False, "", True).
    ''' </summary>
    Private Sub Bind_AutoComplete(ByVal ctrl As Object, ByVal SqlName As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
        BindComboItems(ctrl, SqlName, h, m, n, o)
    End Sub

    ' The commands on a row are open while the list has rows; the first row is then selected.
    Private Sub Set_Button_State()
        Dim Has_Rows As Boolean = DataView.RowCount > 0
        DataToolMidify.Enabled = Has_Rows
        DataToolDelete.Enabled = Has_Rows
        DataToolOutData.Enabled = Has_Rows
        ' UpdateListView runs even when the grid is empty, after the three row commands have been
        ' disabled.
        UpdateListView()
    End Sub

#End Region

#Region "Frm_User_Mgr.EditAndViews.vb (add, delete, views, row moves)"
    ''' <summary>
    ''' The same DataView and rtbDataView as the first region. The TextBox names do not tell the
    ''' control type: TextBox5, 6 and 10 are combo boxes, and TextBox7 to 9 are the magnify, shrink
    ''' and recover buttons.
    ''' </summary>
    Private ReadOnly Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property TextView As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    Private ReadOnly Property TextBox1 As TextBox
        Get
            Return txtUserName
        End Get
    End Property
    Private ReadOnly Property TextBox2 As TextBox
        Get
            Return txtFamilyName
        End Get
    End Property
    Private ReadOnly Property TextBox3 As TextBox
        Get
            Return txtRelation
        End Get
    End Property
    Private ReadOnly Property TextBox4 As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property TextBox5 As ComboBox
        Get
            Return txtGender
        End Get
    End Property
    Private ReadOnly Property TextBox6 As ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property TextBox10 As ComboBox
        Get
            Return txtUserGroup
        End Get
    End Property
    Private ReadOnly Property TextBox7 As ToolStripButton
        Get
            Return DataToolMagnify
        End Get
    End Property
    Private ReadOnly Property TextBox8 As ToolStripButton
        Get
            Return DataToolShrink
        End Get
    End Property
    Private ReadOnly Property TextBox9 As ToolStripButton
        Get
            Return DataToolRecover
        End Get
    End Property
    Private ReadOnly Property Button_First As ToolStripButton
        Get
            Return DataToolFirst
        End Get
    End Property
    Private ReadOnly Property Button_Previous As ToolStripButton
        Get
            ' Button_Previous maps to DataToolPreview; the name differs from the other move
            ' buttons, but the button it returns is the one used.
            Return DataToolPreview
        End Get
    End Property
    Private ReadOnly Property Button_Next As ToolStripButton
        Get
            Return DataToolNext
        End Get
    End Property
    Private ReadOnly Property Button_Last As ToolStripButton
        Get
            Return DataToolLast
        End Get
    End Property
    Private ReadOnly Property Button_User_Add As ToolStripButton
        Get
            Return DataToolAdd_Add
        End Get
    End Property

    ' The account that may not be deleted: the first user, who holds every right.
    Private Const VALLERIA_MDB_DEFAULT_PROJECT_NO As String = AdminAccount

    Private ReadOnly vServerpingTestResult As Boolean = False

    Private ReadOnly Property DbOp As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property LogOp As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property ReportOp As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' Users belong to the one database of the program, open when it is ready.
    Private Function IsProjectSelected() As Boolean
        Return Db_Is_Ready()
    End Function

    Private Sub SelectProject()
    End Sub

    ' This program checks no server.
    Private Sub PingTest()
    End Sub

    ''' <summary>
    ''' Public so that other windows can reload the list. It reruns GetDataFromDb, the same as
    ''' RestoreDataFromRec.
    ''' </summary>
    Public Sub RefreshUserList()
        GetDataFromDb()
    End Sub
#End Region

#Region "Frm_User_Mgr.MenuHandlers.vb (delete, export, moves in the text view)"
    ''' <summary>
    ''' The delete button is also reachable as BtnDelUserFromGroup, so each name acts on the same
    ''' button.
    ''' </summary>
    Private ReadOnly Property ToolStripMenuItem4 As ToolStripButton
        Get
            Return DataToolDelete
        End Get
    End Property
    Private ReadOnly Property tsbprint As ToolStripButton
        Get
            Return DataToolOutData
        End Get
    End Property

    Private Function GetDataSelected() As DataGridView
        Return DataView
    End Function

    Private Function GetTextBox() As RichTextBox
        Return rtbDataView
    End Function

    Private Function GetTextGrid() As Object
        Return Out_Dg
    End Function

    Private Function GetSplitContainer() As SplitContainer
        Return SplitMainArea
    End Function

    ''' <summary>
    ''' Returns SplitTitle, not the SplitMainArea that GetSplitContainer gives.
    ''' </summary>
    Private Function GetSplitContainerMainCtrl() As SplitContainer
        Return SplitTitle
    End Function

    Private Sub SetTextGridState()
        DataViewTable()
    End Sub

    Private Sub InitControls()
        Init_Data()
    End Sub

    ''' <summary>
    ''' Clears nothing itself; all its work is done by SyncProjectSelectionToUserListView.
    ''' </summary>
    Private Sub ClearCaption()
        SyncProjectSelectionToUserListView()
    End Sub

    Private Sub DestroyObjs()
        DatabaseLink.DbDisconnect()
    End Sub

    Private Sub RestoreDataFromRec()
        GetDataFromDb()
    End Sub

    Private Sub FindText()
        ' Find searches from the start of the text, so it selects the first occurrence of the
        ' selected words, which can be an earlier copy of them. The index it returns is discarded.
        rtbDataView.Find(rtbDataView.SelectedText)
    End Sub

    Private Sub ReverseSelect()
        ' Each row's selection is flipped. For example, with rows 1 to 3 and only row 2 selected,
        ' rows 1 and 3 end up selected.
        For Each Row As DataGridViewRow In DataView.Rows
            Row.Selected = Not Row.Selected
        Next
    End Sub

    ' gbln: the logged-in user and the window style.
    Private Class gbln
        ' Users are managed by the administrator account.
        Public Shared Function blnAdmin() As Boolean
            ' A plain string equality, so only the exact account name counts. The login window
            ' trims the name before it stores LoginName, so trailing spaces typed there do not
            ' matter.
            Return LoginName = AdminAccount
        End Function

        Public Shared Sub UserLogin()
            ' LoginName changes only when a login succeeds, so blnAdmin reflects the new account
            ' after that and no earlier.
            AppCommon.CommonModule.ShowLoginForm()
        End Sub

        Public Shared Sub UserLoadForm(ByVal frm As Form)
            Set_Form_Style(frm)
        End Sub

        Public Shared Sub InsertHelpDoc(ByVal Link As String)
            Open_Link(Link)
        End Sub
    End Class

    ' gstr: the program's hidden strings by number.
    Private Class gstr
        Public Shared Function CStrX(ByVal id As Integer) As String
            ' Same lookup as Texts.TextPool.GetText; the number is passed on unchanged.
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    Private Class gclass
        ''' <summary>
        ''' Shared access to the program-wide user and log objects, for use inside the other nested
        ''' classes.
        ''' </summary>
        Public Shared ReadOnly Property mUser As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property

        Public Shared ReadOnly Property moix As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    ' gclrmain: moves in the text view and opening a window.
    Private Class gclrmain
        Public Shared Sub MoveTop(ByVal rtb As RichTextBox)
            ' Index 0 puts the caret before the first character, and ScrollToCaret brings the top
            ' of the text into view.
            rtb.SelectionStart = 0
            rtb.ScrollToCaret()
        End Sub

        Public Shared Sub MoveLeft(ByVal rtb As RichTextBox)
            ' The character at the top-left corner is the first one visible; one before it lies
            ' just above the view, so scrolling to it moves the view back. For example, a first
            ' visible index of 120 puts the caret at 119. Math.Max keeps the caret at 0 when the
            ' text already starts at the top.
            rtb.SelectionStart = Math.Max(0, rtb.GetCharIndexFromPosition(New Point(0, 0)) - 1)
            rtb.ScrollToCaret()
        End Sub

        Public Shared Sub MoveRight(ByVal rtb As RichTextBox)
            ' Height - 1 picks the character at the bottom-left of the visible area, on the last
            ' line that can be seen.
            rtb.SelectionStart = rtb.GetCharIndexFromPosition(New Point(0, rtb.ClientSize.Height - 1))
            rtb.ScrollToCaret()
        End Sub

        Public Shared Sub ShowForm(ByVal frm As Object)
            ' Passes the window to Public_Main.ShowForm, so windows opened here go through the
            ' same routine as the rest of the program.
            Public_Main.ShowForm(frm)
        End Sub
    End Class
#End Region

End Class
