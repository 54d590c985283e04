' Handles the events of a house editing form and gives short alias names to the controls and
' shared objects its handlers use. On load, the form runs Form_Initialize. Both save buttons go
' through SaveData to Save_Data, and the Boolean result decides whether the form refocuses the
' address box or closes. On close, the form calls back into its parent form by late binding when
' it was not opened from the main manager, stores a module setting, and only then releases itself.
' The attachment state is spread over voucherRelativePath, TB_VOUCHER_NAME and PB_HOUSE_PIC, and
' ClearInputs resets all three together.
Partial Public Class Frm_House_Edit
    Inherits Form

    ''' <summary>
    ''' Passed to FileImport in its dialog position, next to the attachment text box and picture
    ''' box.
    ''' </summary>
    Private PE8dqq7RrYv As String
    '此表单对象可以是家庭对象或个人对象
    '附件相对路径

    Private Sub ClearInputs()
        caidan.SelectTab(0)
        TB_HOUSE_ADDR.Text = ""
        ' When continuous-input mode is checked, the method returns early, so the address is
        ' cleared but the attachment name, picture and relative path carry over to the next
        ' record.
        If chk_inputing_status.Checked Then
            Return
        End If
        '附件清空
        TB_VOUCHER_NAME.Text = ""
        ' Setting ImageLocation to an empty string clears the picture box.
        PB_HOUSE_PIC.ImageLocation = ""
        voucherRelativePath = ""
    End Sub

    ''' <summary>
    ''' 标准，关闭当前表单
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelBtn_Click(sender As System.Object, e As System.EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' 折叠空白信息
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub HideBtn_Click(sender As System.Object, e As System.EventArgs) Handles HideBtn.Click
        CollapseBlankFields()
    End Sub
    ''' <summary>
    ''' 文本框获取焦点
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_House_Batch_Add_Edit_GotFocus(sender As System.Object, e As System.EventArgs) Handles Me.GotFocus
        TB_HOUSE_ADDR.Focus()
    End Sub
    ''' <summary>
    ''' 标准，字体及窗口大小
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Me_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim tmpMainMgr As Object
        '非主窗口打开此窗口
        If isOpenedFromMainMgr = False Then
            tmpMainMgr = My_Parent_Form
            ' CallByName looks up a method on the parent form at run time by a string-table name;
            ' if the parent has no such method, the call fails at run time rather than at compile
            ' time.
            CallByName(tmpMainMgr, TextData.StringTable.GetString(494098), CallType.Method)
            tmpMainMgr = Nothing
            '主窗口打开此窗口
            isOpenedFromMainMgr = True
        End If
        '文本框显示大小记忆
        DataLayer.ModuleSettings.Store.Insert(DataLayer.ModuleSettings.Store.Get_module_name(Me.Name), TextData.StringTable.GetString(494132))
        ' This runs last, so the setting above is stored while the form's Name is still available,
        ' before the form is handed off for memory release.
        UiCommon.FormManager.OnFormClosed(Me)
    End Sub
    ''' <summary>
    ''' 标准，字体及窗口大小
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_House_Edit_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        '文本框显示大小记忆
        DataLayer.ModuleSettings.Store.Insert(DataLayer.ModuleSettings.Store.Get_module_name(Me.Name), TextData.StringTable.GetString(494140))
        ' The setting is written on every size change, before ResizeControls is called.
        Call ResizeControls()
    End Sub

    Private Sub SaveBtn_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click, btn_save.Click
        ' Save-and-continue: on success focus goes back to the address box for the next entry; on
        ' failure the inputs are left as they are.
        If SaveData() Then
            '聚焦控件
            Me.TB_HOUSE_ADDR.Focus()
        End If
    End Sub

    Private Sub SaveCloseBtn_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click, btn_Update.Click
        If SaveData() Then
            ' The form closes only after a successful save, so a failed save keeps the entered
            ' data on screen.
            Me.Close()
        End If
    End Sub

    Private Sub BX_HOUSE_ADDR_BASE_TextChanged(sender As System.Object, e As System.EventArgs) Handles BX_HOUSE_ADDR_BASE.TextChanged
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_BASE)
    End Sub

    Private Sub BX_HOUSE_ADDR_GOLD_TextChanged(sender As System.Object, e As System.EventArgs) Handles BX_HOUSE_ADDR_GOLD.TextChanged
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_GOLD)
    End Sub

    Private Sub BX_HOUSE_ADDR_BUILD_NO_TextChanged(sender As System.Object, e As System.EventArgs) Handles BX_HOUSE_ADDR_BUILD_NO.TextChanged
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_BUILD_NO)
    End Sub

    Private Sub BX_HOUSE_ADDR_FAMILY_NO_TextChanged(sender As System.Object, e As System.EventArgs) Handles BX_HOUSE_ADDR_FAMILY_NO.TextChanged
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_FAMILY_NO)
    End Sub

    Private Sub btn_select_person_Click(sender As System.Object, e As System.EventArgs) Handles btn_select_person.Click, btn_NBRAdd.Click
        ' Opens the family-member add form with this form as owner; the two buttons share this
        ' handler.
        Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub btn_view_vice_Click(sender As System.Object, e As System.EventArgs) Handles btn_view_vice.Click
        UiCommon.FormUtil.ViewAttachment(archivViewPlayer, TB_VOUCHER_NAME, PB_HOUSE_PIC)
    End Sub

    Private Sub btn_select_pic_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btn_select_pic.MouseClick, btn_PIC.MouseClick
        '实际导入外部照片到本地
        UiCommon.FormUtil.picture_import(Me, PB_HOUSE_PIC)
    End Sub

    Private Sub btn_select_vice_Click(sender As Object, e As System.EventArgs) Handles btn_select_vice.Click

        '导入附件
        UiCommon.FormUtil.FileImport(voucherRelativePath, TextData.StringTable.GetString(494148), TextData.StringTable.GetString(494174), "", TextData.StringTable.GetString(494224), PE8dqq7RrYv, TB_VOUCHER_NAME, PB_HOUSE_PIC, Me)

    End Sub

    ' 打开窗体时按 HouseId 显示房屋或清空以新增
    Private Sub Frm_House_Edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Form_Initialize()
    End Sub

#Region "Names"
    ' The tab control of this window and the shared objects under the names its pieces use.
    Private ReadOnly Property SuperTabControl1 As TabControl
        Get
            ' SuperTabControl1 and caidan both return the same TabControl1, so a tab selected
            ' through either name is the same tab.
            Return TabControl1
        End Get
    End Property

    Private ReadOnly Property caidan As TabControl
        Get
            Return TabControl1
        End Get
    End Property

    Private ReadOnly Property DataProvider As clsHouseInfo
        Get
            ' DataProvider and g_HouseInfo are two names for the one HouseInfo object, as
            ' MemberData and g_MemberHelper are for FamilyMember.
            Return HouseInfo
        End Get
    End Property

    Private ReadOnly Property g_HouseInfo As clsHouseInfo
        Get
            Return HouseInfo
        End Get
    End Property

    Private ReadOnly Property MemberData As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property g_MemberHelper As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property g_UserName As String
        Get
            Return LoginName
        End Get
    End Property

    ' The house being edited; empty when a new one is added.
    Private ReadOnly Property m_House_Id As String
        Get
            Return HouseId
        End Get
    End Property

    ''' <summary>
    ''' Both start as empty strings rather than Nothing.
    ''' </summary>
    Private m_Old_HouseNo As String = ""
    Private m_Old_MemberId As String = ""
    Private archivViewPlayer As Object

    Private Class UiCommon
        Public Class FormManager
            Public Shared Sub OnFormClosed(ByVal frm As Form)
                FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
            End Sub
        End Class

        Public Class FormUtil
            Public Shared Sub OpenFieldEditor(ByVal ctrl As Object)
            End Sub

            Public Shared Sub ViewAttachment(ByVal player As Object, ByVal txt As Object, ByVal pic As Object)
                ' FindForm walks up from the picture box to its owning form; pic must be a
                ' Control, or CType throws InvalidCastException.
                SystemRoutines.AppRoutines.ShowVoucherFullScreen(CType(pic, Control).FindForm(), pic)
            End Sub

            Public Shared Sub picture_import(ByVal frm As Object, ByVal pic As Object)
                SystemRoutines.AppRoutines.ShowVoucherFullScreen(frm, pic)
            End Sub

            Public Shared Sub FileImport(ByVal relativePath As Object, ByVal filter As Object, ByVal title As Object, ByVal initialDir As Object, ByVal caption As Object, _
                                         ByVal dialog As Object, ByVal txt As Object, ByVal pic As Object, ByVal frm As Object)
                AppModules.AppFunctions.SelectVoucherImage(relativePath, filter, title, initialDir, caption, dialog, txt, pic, frm)
            End Sub
        End Class
    End Class

    Private Function Format_DateTime(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    Private Function FUN_Convert_Text(ByVal Value As Object, ByVal Digits As Integer) As String
        ' Concatenating with "" turns Nothing into an empty string instead of throwing; Digits
        ' does not affect the result.
        Return CStr(Value & "")
    End Function

    Private Function FUN_Reserve_Word(ByVal RelativePath As String) As String
        ' Converts a stored relative attachment path into an absolute one through the application
        ' routine.
        Return CStr(SystemRoutines.AppRoutines.GetVoucherAbsolutePath(RelativePath))
    End Function

    Private Sub Load_House()
        ' MyUniqueNumber is set to the current HouseId before LoadRecord is called.
        MyUniqueNumber = HouseId
        LoadRecord()
    End Sub

    Private Sub Clear_Input()
        Clear_All()
    End Sub

    Private Function SaveData() As Boolean
        ' The Boolean returned here is what the save handlers use to choose between refocusing and
        ' closing.
        Return Save_Data()
    End Function

    Private Sub CollapseBlankFields()
    End Sub

    Private Sub ResizeControls()
    End Sub
#End Region

End Class
