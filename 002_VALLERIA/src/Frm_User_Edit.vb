''' <summary>
''' Edits one user account record, in add mode when UserId is empty and in modify mode otherwise. On
''' load, LoadData fills the member and group combo boxes, then either clears the fields for a new
''' entry or reads the stored record through ShowUserInfo, which splits a pipe-delimited string into
''' the controls. SaveData checks the controls in a fixed order, asks for confirmation, and writes a
''' pipe-delimited row whose field order matches the one ShowUserInfo reads. After a save, both save
''' buttons refresh the form held in MyParentForm through late-bound calls. One button then closes
''' this form, and the other keeps it open for the next entry.
''' </summary>
Public Class Frm_User_Edit

    ''' <summary>
    ''' Key of the record being edited. LoadData and SaveData treat an empty value as add mode, so
    ''' it has to be set before the form loads.
    ''' </summary>
    Dim _uid As String
    Public Property UserId() As String
        Get
            Return _uid
        End Get

        Set(ByVal value As String)
            _uid = value
        End Set
    End Property

    ''' <summary>
    ''' Late bound: both save handlers call GetDataFromDb and Open_Add_Form on this object, so
    ''' whatever is assigned must expose both members or those calls fail at run time.
    ''' </summary>
    Dim _parentForm As Object
    Public Property MyParentForm() As Object
        Get
            Return _parentForm
        End Get

        Set(ByVal value As Object)
            _parentForm = value
        End Set
    End Property

    ''' <summary>
    ''' Member name shown when an existing record was loaded. SaveData skips the member-enabled
    ''' check when the chosen name still equals it, so an unchanged member is not checked again.
    ''' </summary>
    Dim _memberName As String

    ''' <summary>
    ''' Clears every input and audit field. It is used by the reset button, which LoadData disables
    ''' in modify mode.
    ''' </summary>
    Private Sub ResetFormFields()
        With Me
            .txtConfirmPwd.Text = ""
            .txtUserAccount.Text = ""
            .txtPwd.Text = ""
            .txtUserName.Text = ""
            .txtUserGroup.Text = ""
            .txtRemark.Text = ""
            .cbIsEnabled.Checked = False

            .txtCreator.Text = ""
            .txtCreateDate.Text = ""
            .txtModifier.Text = ""
            .txtModifyDate.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Called from LoadData before any text is assigned, so both combos already hold their items
    ''' when ShowUserInfo sets their text.
    ''' </summary>
    Private Sub InitComboItems()
        Dim whereStr As String = ""

        If UIHelper.isStringEmpty(_uid) Then
            whereStr = ""
        End If

        UIHelper.InitComboBoxItems(txtUserName, "FamilyMember", whereStr)
        UIHelper.InitComboBoxItems(txtUserGroup, "User_Group", "")
    End Sub

    '重新初始化下拉列表
    Public Sub UpdateComboItem()
        Dim whereStr As String = ""

        If UIHelper.isStringEmpty(_uid) Then
            whereStr = ""
        End If

        ' Only the member combo is reloaded, so the group combo keeps its items and current text.
        UIHelper.InitComboBoxItems(txtUserName, "FamilyMember", whereStr)
    End Sub

    ' The member editor opened by the member button calls this when it closes.
    Public Sub fun_refresh_all()
        UpdateComboItem()
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub ResetForm(sender As Object, e As EventArgs) Handles CmdReset.Click
        ResetFormFields()
    End Sub

    ''' <summary>
    ''' Runs on Shown rather than Load because a control cannot take focus before the form is
    ''' visible.
    ''' </summary>
    Private Sub FocusAccount(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtUserAccount.Focus()
    End Sub

    Private Sub ResetPassword(sender As Object, e As EventArgs) Handles CmdPasswordReset.Click
        ' Reachable only in modify mode, where LoadData enables this button and makes the account
        ' box read-only, so the text names the loaded record.
        Dim account As Object = txtUserAccount.Text

        If UIHelper.isStringEmpty(account) Then
            Exit Sub
        End If

        If MsgBox("" & account & "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Clears the stored password for that account after the user confirms. The form then
        ' closes without reloading its fields.
        GlobalData.UserDb.Password_Clear(account)

        Me.Close()
    End Sub

    Private Sub Frm_User_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Logs the close under the module name derived from the form's Name, then removes the form
        ' from FormManager's registry.
        GlobalData.OperLog.Insert(GlobalData.OperLog.Get_module_name(Me.Name), "")
        FormManager.UnregisterForm(Me)
    End Sub

    Private Sub Frm_User_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GlobalData.OperLog.Insert(GlobalData.OperLog.Get_module_name(Me.Name), "")
        LoadData()
    End Sub

    ''' <summary>
    ''' Switches between two layouts. Modify mode locks the account, hides the password fields,
    ''' disables save-and-continue and reset, and makes Enter trigger save-and-close. Add mode
    ''' reverses each of these and makes Enter trigger save-and-continue.
    ''' </summary>
    Private Sub LoadData()
        Try
            InitComboItems()

            If Not UIHelper.isStringEmpty(_uid) Then
                Me.Text = "修改人员信息"

                txtUserAccount.ReadOnly = True

                txtPwd.Visible = False
                LabelPwd.Visible = False
                txtConfirmPwd.Visible = False
                LabelPwd1.Visible = False
                LabelPwd2.Visible = False
                LabelPwd3.Visible = False

                CmdSaveContinue.Enabled = False
                CmdReset.Enabled = False
                CmdPasswordReset.Enabled = True

                AcceptButton = CmdSaveClose

                ShowUserInfo()
            Else
                With Me
                    .Text = "新增人员信息"

                    .txtConfirmPwd.Text = ""
                    .txtUserAccount.Text = ""
                    .txtUserName.Text = ""
                    .txtPwd.Text = ""
                    .txtUserGroup.Text = ""
                    .txtRemark.Text = ""
                    .cbIsEnabled.Checked = False
                    .txtCreator.Text = ""
                    .txtCreateDate.Text = ""
                    .txtModifier.Text = ""
                    .txtModifyDate.Text = ""

                    .txtUserAccount.ReadOnly = False

                    .txtPwd.Visible = True
                    .LabelPwd.Visible = True
                    .txtConfirmPwd.Visible = True
                    .LabelPwd1.Visible = True
                    .LabelPwd2.Visible = True
                    .LabelPwd3.Visible = True

                    .CmdSaveContinue.Enabled = True
                    .CmdReset.Enabled = True
                    .CmdPasswordReset.Enabled = False

                    .AcceptButton = .CmdSaveContinue
                End With
            End If

            ' Starts on the first tab, as SaveData also does before it checks the fields.
            TabMain.SelectTab(0)

        Catch ex As Exception
            ' A failure while loading is only reported, and the form stays open in whatever state
            ' was reached.
            MsgBox("发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub ShowUserInfo()
        Dim params() As Object
        Dim result As String

        Try
            ' A missing key closes the form instead of showing empty fields.
            If Not GlobalData.UserDb.In_Db(TableUser, KeyUser, _uid) Then
                MsgBox("信息不存在或已删除，修改默认信息!", MsgBoxStyle.Exclamation, "提示")
                Me.Close()
                Exit Sub
            End If

            result = GlobalData.UserDb.GetInfo(TableUser, KeyUser, FieldsUser, _uid)
            ' Fields come back pipe-delimited in FieldsUser order: 1 is the account, 2 the stored
            ' password, 3 the member id, 5 the group, 6 the remark, 7 the enabled flag and 8 to 11
            ' the audit values. Index 4 is not displayed. A value containing a pipe would shift
            ' every later index.
            params = Split(result, "|", -1, vbBinaryCompare)

            txtUserAccount.Text = params(1)

            '设置人员姓名
            _memberName = GlobalData.FamilyMgr.Get_Member_Name(params(3))
            txtUserName.Text = _memberName

            ' Both hidden boxes get the stored value, so SaveData's checks still run on it in
            ' modify mode. For example, a 32-character MD5 hash saved by add mode passes the 4 to
            ' 100 length bounds and the match check.
            txtPwd.Text = params(2)
            txtConfirmPwd.Text = params(2)

            '设置人员组
            txtUserGroup.Text = params(5)

            '备注信息
            txtRemark.Text = params(6)

            '设置是否启用
            If params(7) = True Then
                ' A stored True unchecks the box and False checks it. SaveData writes the inverse
                ' of Checked back, so loading and saving stay in step.
                cbIsEnabled.Checked = False
            Else
                cbIsEnabled.Checked = True
            End If

            '创建人员
            txtCreator.Text = params(8)

            '创建时间
            txtCreateDate.Text = params(9)

            '修改人员
            txtModifier.Text = params(10)

            '修改时间
            txtModifyDate.Text = params(11)

        Catch ex As Exception
            MsgBox("发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after a successful write. Each failed check shows a message, clears and
    ''' focuses the offending control, and returns False. The checks run in this order: account,
    ''' uniqueness for new accounts, member, password, confirmation, group, overlap for new
    ''' accounts, then the signed-in account rule.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim values As String = ""
        Dim confirmText As String
        Dim newId As Object, account As Object, uname As Object, upwd As Object, confirmPwd As Object, ugroup As Object, unotice As Object
        Dim isEnabled As Boolean
        Dim userDb As clsUserInfo

        SaveData = False

        account = UIHelper.GetControlValue(txtUserAccount)
        uname = UIHelper.GetControlValue(txtUserName)
        upwd = UIHelper.GetControlValue(txtPwd)
        confirmPwd = UIHelper.GetControlValue(txtConfirmPwd)
        ugroup = UIHelper.GetControlValue(txtUserGroup)
        unotice = UIHelper.GetControlValue(txtRemark)
        isEnabled = cbIsEnabled.Checked

        TabMain.SelectTab(0)

        If UIHelper.isStringEmpty(account) Then
            MsgBox("请输入用户账号!", MsgBoxStyle.Exclamation, "提示") : txtUserAccount.Text = "" : txtUserAccount.Focus() : Exit Function
        End If

        ' Len counts characters, so a 100-character account passes and a 101-character one is
        ' rejected.
        If (Len(account) > 100) Then MsgBox("人员账号，最大长度不超过100个字符，请重新输入！", MsgBoxStyle.Exclamation, "提示") : txtUserAccount.Text = "" : txtUserAccount.Focus() : Exit Function

        If UIHelper.isStringEmpty(_uid) Then
            If Not GlobalData.UserDb.Check_Field_Value_Is_Unique(TableUser, "User_Account", CStr(account), "", "") Then
                txtUserAccount.Text = "" : txtUserAccount.Focus() : Exit Function
            End If
        End If

        If UIHelper.isStringEmpty(uname) Then
            MsgBox("请输入用户名称!", MsgBoxStyle.Exclamation, "提示") : txtUserName.Text = "" : txtUserName.Focus() : txtUserName.DroppedDown = True : Exit Function
        End If

        If (uname <> _memberName) Then
            ' A False result ends the save without any message from this method.
            If Not GlobalData.FamilyMgr.isFamilyMemberEnabled(txtUserName, CStr(uname), "") Then Exit Function
        End If

        If UIHelper.isStringEmpty(upwd) Then
            MsgBox("重置密码，请输入新密码！", MsgBoxStyle.Exclamation, "提示") : txtPwd.Text = "" : txtPwd.Focus() : Exit Function
        End If

        If (Len(upwd) < 4) Then MsgBox("人员账号，最小长度不小于4个字符！", MsgBoxStyle.Exclamation, "提示") : txtPwd.Text = "" : txtPwd.Focus() : Exit Function
        If (Len(upwd) > 100) Then MsgBox("人员账号，最大长度不超过32个字符，请重新输入！", MsgBoxStyle.Exclamation, "提示") : txtPwd.Text = "" : txtPwd.Focus() : Exit Function

        If UIHelper.isStringEmpty(confirmPwd) Then
            MsgBox("重置密码，请再次输入新密码以验证！", MsgBoxStyle.Exclamation, "提示") : txtConfirmPwd.Text = "" : txtConfirmPwd.Focus() : Exit Function
        End If

        ' In modify mode both hidden boxes hold the same stored value, so this comparison passes
        ' there.
        If (upwd <> confirmPwd) Then
            MsgBox("两次输入的密码不一致，请重新输入！", MsgBoxStyle.Exclamation, "提示") : txtPwd.Text = "" : txtConfirmPwd.Text = "" : txtPwd.Focus() : Exit Function
        End If

        If UIHelper.isStringEmpty(ugroup) Then
            MsgBox("请选择拥有的权限!", MsgBoxStyle.Exclamation, "提示") : txtUserGroup.Text = "" : txtUserGroup.Focus() : txtUserGroup.DroppedDown = True : Exit Function
        End If

        If (Len(ugroup) < 4) Then MsgBox("", MsgBoxStyle.Exclamation, "提示") : txtUserGroup.Text = "" : txtUserGroup.Focus() : Exit Function
        If (Len(ugroup) > 100) Then MsgBox("", MsgBoxStyle.Exclamation, "提示") : txtUserGroup.Text = "" : txtUserGroup.Focus() : Exit Function

        If UIHelper.isStringEmpty(_uid) Then
            If GlobalData.UserDb.Check_Record_Is_Overlap(account) Then
                txtUserAccount.Text = "" : txtUserAccount.Focus() : Exit Function
            End If
        End If

        ' With the box checked, an account equal to the signed-in account is refused, and the box
        ' is unchecked.
        If isEnabled Then
            If (account = GlobalData.CurrentAccount) Then
                MsgBox("", MsgBoxStyle.Exclamation, "提示") : cbIsEnabled.Checked = False : cbIsEnabled.Focus() : Exit Function
            End If
        End If

        If Not UIHelper.isStringEmpty(_uid) Then
            confirmText = ""
        Else
            confirmText = ""
        End If

        If MsgBox(confirmText, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = MsgBoxResult.No Then
            Exit Function
        End If

        Try
            userDb = GlobalData.UserDb

            ' Only new records hash the password. In modify mode, the value read from the store is
            ' written back unchanged.
            If Not UIHelper.isStringEmpty(_uid) Then
                newId = _uid
            Else
                newId = userDb.Get_New_Id()

                upwd = GlobalData.Crypto.md5(upwd, 32)
            End If

            ' Built in the same field order that ShowUserInfo splits. Slot 4 is written empty,
            ' slot 7 holds the inverse of the checkbox, and both audit pairs get the current user
            ' and time on every save.
            values = newId & "|"
            values &= account & "|"
            values &= upwd & "|"
            values &= GlobalData.FamilyMgr.Get_Member_Id(uname) & "|"
            values &= "|"
            values &= ugroup & "|"
            values &= unotice & "|"
            values &= IIf(isEnabled, False, True) & "|"
            values &= GlobalData.CurrentUserName & "|"
            values &= UIHelper.DateToString(Now) & "|"
            values &= GlobalData.CurrentUserName & "|"
            values &= UIHelper.DateToString(Now)

            userDb.Save_Data(TableUser, KeyUser, FieldsUser, values, CStr(newId), "", "", True)

            userDb = Nothing

            SaveData = True

            ' Only the account box is cleared, so save-and-continue keeps the other values for the
            ' next entry.
            ClearAccountText()
        Catch ex As Exception
            MsgBox("发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Function

    Private Sub ClearAccountText()
        txtUserAccount.Text = ""
    End Sub

    Private Sub SaveDataAndClose(sender As Object, e As EventArgs) Handles CmdSaveClose.Click
        Try
            If Not SaveData() Then
                Exit Sub
            End If

            ' The parent is refreshed only after SaveData succeeds. Open_Add_Form receives the
            ' parent object itself as its argument.
            If _parentForm IsNot Nothing Then
                With _parentForm
                    .GetDataFromDb()
                    .Open_Add_Form(_parentForm)
                End With
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("发生错误：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same save and parent refresh as SaveDataAndClose, but keeps the form open with the
    ''' cleared account box focused.
    ''' </summary>
    Private Sub SaveDateAndCreatNext(sender As Object, e As EventArgs) Handles CmdSaveContinue.Click

        If Not SaveData() Then
            Exit Sub
        End If

        If _parentForm IsNot Nothing Then
            With _parentForm
                .GetDataFromDb()
                .Open_Add_Form(_parentForm)
            End With
        End If

        txtUserAccount.Focus()

    End Sub

    Private Sub AddFamilyMember(sender As Object, e As EventArgs) Handles CmdFamilyAdd.Click
        ' Passes this form as the owner, which gives the member editor a form to call back into.
        My.Forms.Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

End Class
