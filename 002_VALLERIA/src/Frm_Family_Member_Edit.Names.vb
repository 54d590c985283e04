''' <summary>
''' The controls of this window under the names its code pieces use (the layout is the one in
''' Frm_Family_Member_Edit.Designer.vb: basic fields, lunar details, photo, note with its password,
''' record), and the program's objects and small helpers the pieces call.
''' </summary>
Partial Public Class Frm_Family_Member_Edit

#Region "Frm_Family_Member_Edit.ClearAndRelations.vb (the fields under their names in that piece)"
    ''' <summary>
    ''' Each property here hands back the designer control itself, under the name ClearFields uses.
    ''' Setting Text or Checked through it therefore changes the control the form shows. Most boxes
    ''' also appear under other names in the regions below, so clearing one name empties every name
    ''' that maps to the same control.
    ''' </summary>
    Private ReadOnly Property 姓名TextBox As TextBox
        Get
            Return txtField1
        End Get
    End Property
    Private ReadOnly Property 曾用名TextBox As TextBox
        Get
            Return txtMemberName
        End Get
    End Property
    Private ReadOnly Property 身份证号TextBox As TextBox
        Get
            Return txtField3
        End Get
    End Property
    Private ReadOnly Property 出生日期TextBox As TextBox
        Get
            Return txtField6
        End Get
    End Property
    ''' <summary>
    ''' cboField4 sits behind both this name and cboRelation. LoadRelationItems sets its DataSource
    ''' through this property, ClearFields only empties its Text, and Adjust_ComboBox_Width measures
    ''' its Items, so all three act on the one combo box.
    ''' </summary>
    Private ReadOnly Property 关系ComboBox As ComboBox
        Get
            Return cboField4
        End Get
    End Property
    ''' <summary>
    ''' txtInfo8 below also returns txtRemark, so text cleared here is gone from that name as well.
    ''' </summary>
    Private ReadOnly Property 备注TextBox As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property 籍贯TextBox As TextBox
        Get
            Return txtInfo1
        End Get
    End Property
    Private ReadOnly Property 民族TextBox As TextBox
        Get
            Return txtInfo2
        End Get
    End Property
    Private ReadOnly Property 学历TextBox As TextBox
        Get
            Return txtInfo3
        End Get
    End Property
    Private ReadOnly Property 职业TextBox As TextBox
        Get
            Return txtInfo4
        End Get
    End Property
    Private ReadOnly Property 工作单位TextBox As TextBox
        Get
            Return txtInfo5
        End Get
    End Property
    Private ReadOnly Property 电话TextBox As TextBox
        Get
            Return txtInfo6
        End Get
    End Property
    Private ReadOnly Property 地址TextBox As TextBox
        Get
            Return txtRecord1
        End Get
    End Property
    Private ReadOnly Property 邮箱TextBox As TextBox
        Get
            Return txtRecord2
        End Get
    End Property
    Private ReadOnly Property 爱好TextBox As TextBox
        Get
            Return txtRecord3
        End Get
    End Property
    ''' <summary>
    ''' Five names return txtPhotoPath: this one, txtVoucher, txtVoucherFile, txtVoucherName and
    ''' lblPhotoPath. Emptying it in ClearFields also removes the file path that selectVoucherFile
    ''' writes into it.
    ''' </summary>
    Private ReadOnly Property 凭证编号TextBox As TextBox
        Get
            Return txtPhotoPath
        End Get
    End Property
    ''' <summary>
    ''' chkOption3 is reached through this name, chkInfo9 and chkHidden, so ClearFields unchecks it
    ''' for all three.
    ''' </summary>
    Private ReadOnly Property 已故CheckBox As CheckBox
        Get
            Return chkOption3
        End Get
    End Property
    ''' <summary>
    ''' chkOption1 stands behind four names: this one, chkAbnormal, chkLunar and chkHoliday.
    ''' Clearing it here also sets the isHoliday value that btnAddHoliday_Click later reads to
    ''' False.
    ''' </summary>
    Private ReadOnly Property 默认CheckBox As CheckBox
        Get
            Return chkOption1
        End Get
    End Property
    ''' <summary>
    ''' chkPhoto is shared by this name, chkExtra and chkKeepVoucher.
    ''' </summary>
    Private ReadOnly Property 显示CheckBox As CheckBox
        Get
            Return chkPhoto
        End Get
    End Property
#End Region

#Region "Frm_Family_Member_Edit.ShowMember.vb (showing a member)"
    ''' <summary>
    ''' txtField1 has four names: 姓名TextBox, txtName, txtMemberCode and txtHolidayName. So the
    ''' holiday name btnAddHoliday_Click sends is whatever text this box holds.
    ''' </summary>
    Private ReadOnly Property txtName As TextBox
        Get
            Return txtField1
        End Get
    End Property
    ''' <summary>
    ''' dtpField5 is reached as dtpDate, Dat_Birthday, dtpBirthDate and dtpBirthTime. The date
    ''' btnAddHoliday_Click passes on is this picker's Value.
    ''' </summary>
    Private ReadOnly Property dtpDate As DateTimePicker
        Get
            Return dtpField5
        End Get
    End Property
    ''' <summary>
    ''' txtPassword2 is behind txtInfo7, txtSecretNote and txtMemberPassword. Before unlocking it
    ''' holds the stored encoded password. After a match, btnUnlock_Click overwrites it with the
    ''' decoded text.
    ''' </summary>
    Private ReadOnly Property txtInfo7 As TextBox
        Get
            Return txtPassword2
        End Get
    End Property
    Private ReadOnly Property lblInfo7 As Label
        Get
            Return lblPassword2
        End Get
    End Property
    Private ReadOnly Property txtInfo8 As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property chkInfo9 As CheckBox
        Get
            Return chkOption3
        End Get
    End Property
    Private ReadOnly Property txtInfo10 As TextBox
        Get
            Return txtRecord1
        End Get
    End Property
    Private ReadOnly Property txtInfo11 As TextBox
        Get
            Return txtRecord2
        End Get
    End Property
    Private ReadOnly Property txtInfo12 As TextBox
        Get
            Return txtRecord3
        End Get
    End Property
    Private ReadOnly Property txtInfo13 As TextBox
        Get
            Return txtRecord4
        End Get
    End Property
    ''' <summary>
    ''' txtOther1 to txtOther6 return txtInfo1 to txtInfo6 in order. The same six boxes are
    ''' ClearFields' 籍贯 to 电话 names and the Txt_Birthday_Info to Txt_Birthday_Show names below, so
    ''' each box answers to three names.
    ''' </summary>
    Private ReadOnly Property txtOther1 As TextBox
        Get
            Return txtInfo1
        End Get
    End Property
    Private ReadOnly Property txtOther2 As TextBox
        Get
            Return txtInfo2
        End Get
    End Property
    Private ReadOnly Property txtOther3 As TextBox
        Get
            Return txtInfo3
        End Get
    End Property
    Private ReadOnly Property txtOther4 As TextBox
        Get
            Return txtInfo4
        End Get
    End Property
    Private ReadOnly Property txtOther5 As TextBox
        Get
            Return txtInfo5
        End Get
    End Property
    Private ReadOnly Property txtOther6 As TextBox
        Get
            Return txtInfo6
        End Get
    End Property
    ''' <summary>
    ''' txtField7 is shared by txtOther7, Txt_age and txtBirthDate.
    ''' </summary>
    Private ReadOnly Property txtOther7 As TextBox
        Get
            Return txtField7
        End Get
    End Property
    Private ReadOnly Property lblInfo6Title As Label
        Get
            Return lblNoteHint
        End Get
    End Property
    Private ReadOnly Property lblInfo7Title As Label
        Get
            Return lblPassword3
        End Get
    End Property
    Private ReadOnly Property lblInfo7bTitle As Label
        Get
            Return lblField8
        End Get
    End Property
    ''' <summary>
    ''' lblPassword1 is returned by both lblAlternate and lblPasswordPrompt, and btnUnlock_Click
    ''' hides it once the password matches.
    ''' </summary>
    Private ReadOnly Property lblAlternate As Label
        Get
            Return lblPassword1
        End Get
    End Property
    ''' <summary>
    ''' cboAlternate is typed TextBox and returns txtPassword1. That is the box btnUnlock_Click
    ''' reads the typed password from through txtPassword.
    ''' </summary>
    Private ReadOnly Property cboAlternate As TextBox
        Get
            Return txtPassword1
        End Get
    End Property
    ''' <summary>
    ''' btnPassword is reached as btnAlternate and btnUnlock. btnUnlock_Click is the handler of this
    ''' button's Click event.
    ''' </summary>
    Private ReadOnly Property btnAlternate As Button
        Get
            Return btnPassword
        End Get
    End Property
    ''' <summary>
    ''' btnOK is returned by btnSave and btnUpdate. The AcceptButton handlers pick it whenever
    ''' Member_Id is not empty.
    ''' </summary>
    Private ReadOnly Property btnSave As Button
        Get
            Return btnOK
        End Get
    End Property
    ''' <summary>
    ''' btnAction1 becomes the AcceptButton when Member_Id is empty, that is, for a new record.
    ''' </summary>
    Private ReadOnly Property btnAdd As Button
        Get
            Return btnAction1
        End Get
    End Property
    Private ReadOnly Property btnAddNext As Button
        Get
            Return btnAction2
        End Get
    End Property
    Private ReadOnly Property chkExtra As CheckBox
        Get
            Return chkPhoto
        End Get
    End Property
    ''' <summary>
    ''' pnlExtra is typed TabPage and returns tabRecord.
    ''' </summary>
    Private ReadOnly Property pnlExtra As TabPage
        Get
            Return tabRecord
        End Get
    End Property
    Private ReadOnly Property txtVoucher As TextBox
        Get
            Return txtPhotoPath
        End Get
    End Property
#End Region

#Region "Frm_Family_Member_Edit.BindData.vb (the birthday in the lunar calendar)"
    Private ReadOnly Property Dat_Birthday As DateTimePicker
        Get
            Return dtpField5
        End Get
    End Property
    Private ReadOnly Property chkAbnormal As CheckBox
        Get
            Return chkOption1
        End Get
    End Property
    ''' <summary>
    ''' chkOption2 stands behind Chk_Leap, chkLeapMonth and chkWorkday.
    ''' </summary>
    Private ReadOnly Property Chk_Leap As CheckBox
        Get
            Return chkOption2
        End Get
    End Property
    ''' <summary>
    ''' txtField6 is shared by 出生日期TextBox, Txt_Birthday_Lunar and txtBirthTime.
    ''' </summary>
    Private ReadOnly Property Txt_Birthday_Lunar As TextBox
        Get
            Return txtField6
        End Get
    End Property
    Private ReadOnly Property Txt_age As TextBox
        Get
            Return txtField7
        End Get
    End Property
    Private ReadOnly Property Txt_Birthday_Info As TextBox
        Get
            Return txtInfo1
        End Get
    End Property
    Private ReadOnly Property Txt_Lunar_Info2 As TextBox
        Get
            Return txtInfo2
        End Get
    End Property
    Private ReadOnly Property Txt_Lunar_Info7 As TextBox
        Get
            Return txtInfo3
        End Get
    End Property
    Private ReadOnly Property Txt_Lunar_Info10 As TextBox
        Get
            Return txtInfo4
        End Get
    End Property
    Private ReadOnly Property Txt_Lunar_Time As TextBox
        Get
            Return txtInfo5
        End Get
    End Property
    Private ReadOnly Property Txt_Birthday_Show As TextBox
        Get
            Return txtInfo6
        End Get
    End Property
#End Region

#Region "Frm_Family_Member_Edit.SaveMember.vb (saving a member)"
    Private ReadOnly Property txtMemberCode As TextBox
        Get
            Return txtField1
        End Get
    End Property
    Private ReadOnly Property txtIdCard As TextBox
        Get
            Return txtField3
        End Get
    End Property
    Private ReadOnly Property cboRelation As ComboBox
        Get
            Return cboField4
        End Get
    End Property
    Private ReadOnly Property dtpBirthDate As DateTimePicker
        Get
            Return dtpField5
        End Get
    End Property
    Private ReadOnly Property txtBirthTime As TextBox
        Get
            Return txtField6
        End Get
    End Property
    Private ReadOnly Property chkHidden As CheckBox
        Get
            Return chkOption3
        End Get
    End Property
    Private ReadOnly Property chkLunar As CheckBox
        Get
            Return chkOption1
        End Get
    End Property
    Private ReadOnly Property chkLeapMonth As CheckBox
        Get
            Return chkOption2
        End Get
    End Property
    ''' <summary>
    ''' rtbNote has three names: txtSecret, txtPrivateNote and txtNotes. Its LinkClicked, Enter and
    ''' Leave events are wired by control name, so renaming these properties does not affect those
    ''' handlers.
    ''' </summary>
    Private ReadOnly Property txtSecret As RichTextBox
        Get
            Return rtbNote
        End Get
    End Property
    Private ReadOnly Property txtSecretNote As TextBox
        Get
            Return txtPassword2
        End Get
    End Property
    Private ReadOnly Property txtVoucherFile As TextBox
        Get
            Return txtPhotoPath
        End Get
    End Property
#End Region

#Region "Frm_Family_Member_Edit.BirthAndEvents.vb and .7.vb (the note, its password and the photo)"
    Private ReadOnly Property txtBirthDate As TextBox
        Get
            Return txtField7
        End Get
    End Property
    Private ReadOnly Property dtpBirthTime As DateTimePicker
        Get
            Return dtpField5
        End Get
    End Property
    Private ReadOnly Property lblBirthDate As Label
        Get
            Return lblField5
        End Get
    End Property
    Private ReadOnly Property txtPrivateNote As RichTextBox
        Get
            Return rtbNote
        End Get
    End Property
    Private ReadOnly Property txtNotes As RichTextBox
        Get
            Return rtbNote
        End Get
    End Property
    ''' <summary>
    ''' txtPassword1 serves as the lock flag for Frm_Set_Focus. Its Visible stays True until
    ''' btnUnlock_Click hides it.
    ''' </summary>
    Private ReadOnly Property txtPassword As TextBox
        Get
            Return txtPassword1
        End Get
    End Property
    Private ReadOnly Property txtMemberPassword As TextBox
        Get
            Return txtPassword2
        End Get
    End Property
    ''' <summary>
    ''' btnUnlock_Click fills txtPassword3 and txtMemberPassword with the same decoded value, so the
    ''' two start out equal.
    ''' </summary>
    Private ReadOnly Property txtPasswordConfirm As TextBox
        Get
            Return txtPassword3
        End Get
    End Property
    Private ReadOnly Property lblPasswordPrompt As Label
        Get
            Return lblPassword1
        End Get
    End Property
    Private ReadOnly Property lblPassword As Label
        Get
            Return lblPassword2
        End Get
    End Property
    Private ReadOnly Property lblPasswordConfirm As Label
        Get
            Return lblPassword3
        End Get
    End Property
    Private ReadOnly Property lblNotes As Label
        Get
            Return lblNoteHint
        End Get
    End Property
    ''' <summary>
    ''' Frm_Set_Focus makes btnPassword the AcceptButton on tab 3 only while the password box is
    ''' still visible.
    ''' </summary>
    Private ReadOnly Property btnUnlock As Button
        Get
            Return btnPassword
        End Get
    End Property
    Private ReadOnly Property btnUpdate As Button
        Get
            Return btnOK
        End Get
    End Property
    Private ReadOnly Property chkKeepVoucher As CheckBox
        Get
            Return chkPhoto
        End Get
    End Property
    Private ReadOnly Property txtVoucherName As TextBox
        Get
            Return txtPhotoPath
        End Get
    End Property
    Private ReadOnly Property lblPhotoPath As TextBox
        Get
            Return txtPhotoPath
        End Get
    End Property
    ''' <summary>
    ''' picVoucher is reached as picMemberPhoto. selectVoucherFile sets its ImageLocation,
    ''' Right_Send_Family_Member copies its Image, and its DoubleClick opens the large view.
    ''' </summary>
    Private ReadOnly Property picMemberPhoto As PictureBox
        Get
            Return picVoucher
        End Get
    End Property
    ''' <summary>
    ''' PhotoContextMenu returns cmsNote.
    ''' </summary>
    Private ReadOnly Property PhotoContextMenu As ContextMenuStrip
        Get
            Return cmsNote
        End Get
    End Property
    ''' <summary>
    ''' chkHoliday, chkWorkday and txtHolidayName read the same controls as the member fields, so
    ''' the holiday dialog receives the member's current entries.
    ''' </summary>
    Private ReadOnly Property chkHoliday As CheckBox
        Get
            Return chkOption1
        End Get
    End Property
    Private ReadOnly Property chkWorkday As CheckBox
        Get
            Return chkOption2
        End Get
    End Property
    Private ReadOnly Property txtHolidayName As TextBox
        Get
            Return txtField1
        End Get
    End Property
#End Region
#Region "The program's objects"
    ''' <summary>
    ''' DbModule and Family_Member_Data both return FamilyMember, so calls through either reach the
    ''' same object.
    ''' </summary>
    Private ReadOnly Property DbModule As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property Family_Member_Data As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    ''' <summary>
    ''' NongLi, Lunar_Converter and calendarConverter all return HuangLi.
    ''' </summary>
    Private ReadOnly Property NongLi As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    Private ReadOnly Property Lunar_Converter As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    Private ReadOnly Property calendarConverter As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    ' 干支计算方式
    Private ReadOnly Property CalendarOption As String
        Get
            ' The setting is read again on every get, so a change to GanZhiCalcMethod shows up on
            ' the next read without reopening the form.
            Return SharedState.RuntimeState.GanZhiCalcMethod
        End Get
    End Property

    ''' <summary>
    ''' Lunar_Option forwards to CalendarOption and so returns the same setting.
    ''' </summary>
    Private ReadOnly Property Lunar_Option As String
        Get
            Return CalendarOption
        End Get
    End Property

    ''' <summary>
    ''' Text_Coder returns EncryptCodeFunc, the object that My_Encode, My_Decode and
    ''' Product_Reg_Decode below call directly.
    ''' </summary>
    Private ReadOnly Property Text_Coder As clsEncryptCodeFunc
        Get
            Return EncryptCodeFunc
        End Get
    End Property

    ''' <summary>
    ''' LoginName is read on each access rather than stored when the form opens.
    ''' </summary>
    Private ReadOnly Property Current_User_Name As String
        Get
            Return LoginName
        End Get
    End Property

    Private ReadOnly Property operationLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class baziCalculator
        ''' <summary>
        ''' A Shared function in a nested class has no form instance, so it reads GanZhiCalcMethod
        ''' from SharedState directly instead of going through CalendarOption.
        ''' </summary>
        Public Shared Function getBirthdayBaZi(ByVal Birth_Date As Object) As Object
            Return HuangLi.getNongliFromDate(Birth_Date, 0, SharedState.RuntimeState.GanZhiCalcMethod, False)
        End Function
    End Class
#End Region

#Region "Helpers the pieces call"
    Private Sub initializeForm()
        InitData()
    End Sub

    Private Sub PrepareLists()
        LoadRelationItems()
    End Sub

    Private Sub PrepareOptions()
        setLeapMonthState()
    End Sub

    Private Sub UpdateDateInfo()
        bindCurrentData()
    End Sub

    Private Sub refreshBirthInfo()
        bindCurrentData()
    End Sub

    ''' <summary>
    ''' Only the isUnlocked flag is reset. The controls btnUnlock_Click hid or showed keep their
    ''' current visibility.
    ''' </summary>
    Private Sub ResetEditState()
        isUnlocked = False
    End Sub

    ''' <summary>
    ''' This calls the rtbNote Leave handler directly. After ClearFields, the AcceptButton therefore
    ''' follows Member_Id: btnOK if it is set, btnAction1 if it is empty.
    ''' </summary>
    Private Sub UpdateButtonState()
        Frm_Set_AcceptButton(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Whatever Boolean Save_Current_Data gives back is returned unchanged.
    ''' </summary>
    Private Function saveMemberData() As Boolean
        Return Save_Current_Data()
    End Function

    Private Sub After_Save()
        clearInputs()
    End Sub

    Private Sub Trim_Input_Fields()
        ModFunction.Form_Text_Trim(Me)
    End Sub

    ''' <summary>
    ''' The check reads txtField3 directly, the same box as 身份证号TextBox and txtIdCard.
    ''' </summary>
    Private Function Validate_Id_Card() As Boolean
        Return SystemRoutines.AppRoutines.CheckIdCard(txtField3.Text)
    End Function

    Private Function Validate_Other_Input() As Boolean
        Return passwordInputIsOK()
    End Function

    ''' <summary>
    ''' IsDate is the guard for ToDateValue. CDate raises InvalidCastException on text IsDate
    ''' rejects, so callers should test with this function first.
    ''' </summary>
    Private Function IsValidDateText(ByVal Value As Object) As Boolean
        Return IsDate(Value)
    End Function

    Private Function ToDateValue(ByVal Value As Object) As Object
        Return CDate(Value)
    End Function

    ''' <summary>
    ''' btnUnlock_Click checks the result with Is_Empty_Value before encoding it.
    ''' </summary>
    Private Function Get_TextBox_Value(ByVal ctrl As Object) As String
        Return Public_Main.GetControlValue(ctrl)
    End Function

    ''' <summary>
    ''' Encoding is applied to the typed password so it can be compared with the stored encoded
    ''' value held in txtMemberPassword.
    ''' </summary>
    Private Function My_Encode(ByVal Value As Object) As Object
        Return EncryptCodeFunc.My_Encode(Value)
    End Function

    Private Function My_Decode(ByVal Value As Object) As Object
        Return EncryptCodeFunc.My_Decode(Value)
    End Function

    Private Function Product_Reg_Decode(ByVal Value As Object) As Object
        Return EncryptCodeFunc.Product_Reg_Decode(Value)
    End Function

    Private Sub RemoveOpenedForm(ByVal frm As Form)
        FormHelper.ReleaseForm(frm)
    End Sub

    ' Chooses the member's photo.
    Private Sub selectVoucherFile()
        ' FileName is reset so the dialog does not preselect an earlier choice. If the user
        ' cancels, neither the path box nor the picture changes.
        With OpenFileDialog1
            .Filter = "图片文件|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
            .FileName = ""
            If .ShowDialog() = DialogResult.OK Then
                ' The full path chosen goes into txtPhotoPath, and the picture box loads from that
                ' same path.
                txtPhotoPath.Text = .FileName
                picVoucher.ImageLocation = .FileName
            End If
        End With
    End Sub

    ' The list of the combo box opens as wide as its longest item.
    Private Sub Adjust_ComboBox_Width()
        ' Starting from the combo's own width keeps the list from opening narrower than the
        ' control. With an empty Items list it stays at that width.
        Dim Item_Width As Integer = cboField4.Width
        For Each Item As Object In cboField4.Items
            ' Each item is measured in the combo's font, with 20 pixels added. For example, with
            ' the combo 120 wide and the longest item measuring 150, the list opens 170 wide.
            Item_Width = Math.Max(Item_Width, TextRenderer.MeasureText(CStr(Item), cboField4.Font).Width + 20)
        Next
        cboField4.DropDownWidth = Item_Width
    End Sub

    Private Sub Global_Style_Word(ByVal rtb As RichTextBox)
        ' The whole box's Font is replaced, so any earlier per-selection formatting font is
        ' overridden for text typed later.
        rtb.Font = New Font("宋体", 10.5F)
    End Sub

    Private Sub Global_Style_Excel(ByVal rtb As RichTextBox)
        ' This is the same typeface as the Word style at 11 points instead of 10.5.
        rtb.Font = New Font("宋体", 11.0F)
    End Sub

    Private Sub Global_Style_PPT(ByVal rtb As RichTextBox)
        ' A different typeface is used here, at 18 points.
        rtb.Font = New Font("黑体", 18.0F)
    End Sub

    ' The photo onto the clipboard.
    Private Sub Right_Send_Family_Member(ByVal menu As ContextMenuStrip, ByVal pic As PictureBox, ByVal Path_Box As Control)
        ' The copy happens only when an Image is loaded. Otherwise the clipboard keeps its
        ' previous contents.
        If pic.Image IsNot Nothing Then Clipboard.SetImage(pic.Image)
    End Sub

    Private Sub Show_Right_Menu(ByVal frm As Form, ByVal Path_Box As Control)
    End Sub

    ' The photo shown large.
    Private Sub PreViewImage(ByVal Relative_Path As String, ByVal h As String, ByVal m As String, ByVal n As String, ByVal o As String, ByVal Id As String, ByVal pic As PictureBox, ByVal Path_Box As Control, ByVal frm As Form)
        ' The form and the picture box are handed to ShowBigPhoto, which shows the image currently
        ' in the box.
        AppModules.AppFunctions.ShowBigPhoto(frm, pic)
    End Sub
#End Region

End Class
