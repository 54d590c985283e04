''' <summary>
''' Edits an existing fixed-asset category or adds a new one, depending on whether CategoryId is
''' empty when the form loads. Load logs the opening and calls Initialize_Control. That routine
''' either fills the fields from the stored record through LoadCurCategory, or clears them for a new
''' entry. Both save buttons run Check_Input_Item, which validates each field and asks for
''' confirmation. It then joins the ten values with "|", in the order of the shared field list, and
''' hands them to Save_Data. The parent form is refreshed after each save or once on closing, chosen
''' by isOpenedFromMainMgr.
''' </summary>
Public Class Frm_FixedAsset_Category_Edit
  Private m_CategoryId As String
  Public Property CategoryId() As String
    Get
      Return m_CategoryId
    End Get
    Set(ByVal value As String)
      m_CategoryId = value
    End Set
  End Property

  ''' <summary>
  ''' True makes each successful save call RefreshData and LocateRecord on the parent. False defers
  ''' the parent update to a single LoadData call when this form closes.
  ''' </summary>
  Public isOpenedFromMainMgr As Boolean

    Private Sub Bt_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Declared as Object, so LoadData, RefreshData and LocateRecord are late-bound calls. The object
  ''' assigned here must expose whichever of them is reached, or the call fails at run time.
  ''' </summary>
  Private _ParentForm As Object
  Public Property MyParentForm() As Object
    Get
      Return _ParentForm
    End Get
    Set(ByVal value As Object)
      _ParentForm = value
    End Set
  End Property

  Private Sub FrmPallet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    '更新父窗体
    If isOpenedFromMainMgr = False Then
      ' When the flag is False, MyParentForm must already be set before the form closes, since
      ' this call goes through it unchecked.
      _ParentForm.LoadData()
      isOpenedFromMainMgr = True
    End If
    gl_log_obj.Insert(gl_log_obj.Get_module_name(Me.Name), "关闭")
    gf_Child_Form_Position_free(Me)
  End Sub

  ''' <summary>
  ''' Runs on every activation, so focus returns to the id box even in edit mode, where that box is
  ''' read-only.
  ''' </summary>
  Private Sub Frm_EntryExit_Type_Edit_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
    '激活窗体并给予它焦点
    Me.txtCategoryId.Focus()
  End Sub

  Private Sub Frm_EntryExit_Type_Edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    gl_log_obj.Insert(gl_log_obj.Get_module_name(Me.Name), "打开")
    Initialize_Control()
  End Sub

  Private Sub Bt_Reset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReset.Click
    Me_Reset()
  End Sub

  Private Sub Me_Reset()
    With Me
      .txtSalvageRate.Text = ""
      .txtCategoryId.Text = ""
      .txtCategoryName.Text = ""
      .txtUsePeriod.Text = ""
      .txtRemark.Text = ""
      .cbIsEnabled.Checked = False
      .txtCreator.Text = ""
      .txtCreateDate.Text = ""
      .txtModifier.Text = ""
      .txtModifyDate.Text = ""
    End With
  End Sub

  ''' <summary>
  ''' Holds the name as loaded, so Check_Input_Item can tell whether an edit changed it. It stays ""
  ''' for a new record, so the name-uniqueness check always runs there.
  ''' </summary>
  Private m_Category_Name As String = ""
  Private Sub LoadCurCategory()
    Try
      ' The existence check comes first, so a missing key gives a clear message and closes the
      ' form instead of failing on an empty GetInfo result.
      If Not gl_user_right_obj.In_Db(gc_fn_FixedAsset_Category, gc_field_CategoryId, m_CategoryId) Then
        MsgBox("该记录不存在！", MsgBoxStyle.Exclamation, "出错")
        Me.Close()
        Exit Sub
      End If
      Const sField_Names As String = gc_field_CategoryId & "," & gc_field_CategoryName & "," & gc_field_salvageRate & "," & gc_field_UsePeriod & "," & gc_field_Remark & "," & gc_field_Is_Enabled & "," & gc_field_Creator & "," & gc_field_Create_Date & "," & gc_field_ModificationPerson & "," & gc_field_Modification_date
      Dim arr_value() As Object
      Dim info As String

      info = gl_user_right_obj.GetInfo(gc_fn_FixedAsset_Category, gc_field_CategoryId, sField_Names, m_CategoryId)
      ' Indexes 0 to 9 are read below, so the returned string must hold at least ten separated
      ' fields. With fewer, the index error is caught and shown by the handler at the end.
      arr_value = Split(info, gc_separate, -1)
      txtCategoryId.Text = arr_value(0)
      txtCategoryName.Text = arr_value(1)
      m_Category_Name = arr_value(1)
      txtSalvageRate.Text = arr_value(2)
      txtUsePeriod.Text = arr_value(3)
      txtRemark.Text = arr_value(4)
      ' The stored flag is the inverse of the check box: a stored True leaves cbIsEnabled
      ' unchecked. The save in Check_Input_Item inverts it back the same way.
      If arr_value(5) = True Then
        cbIsEnabled.Checked = False
      Else
        cbIsEnabled.Checked = True
      End If
      txtCreator.Text = arr_value(6)
      txtCreateDate.Text = arr_value(7)
      txtModifier.Text = arr_value(8)
      txtModifyDate.Text = arr_value(9)
    Catch ex As Exception
      MsgBox("获取存储过程变量值发生错误：" + ex.Message, MsgBoxStyle.Exclamation, "错误")
    End Try
  End Sub

#Region "            Control_About  "
  Private Sub Initialize_Control()
    ' A non-empty CategoryId means edit mode: the key is locked and save-and-continue and reset
    ' are disabled. For example, "" takes the new-entry branch, while "12" loads record 12.
    If Not gf_Is_Empty(m_CategoryId) Then
      Me.Text = "分摊方法编辑"
      txtCategoryId.ReadOnly = True
      CmdSaveContinue.Enabled = False
      CmdReset.Enabled = False
      '回车健
      Me.AcceptButton = CmdSaveClose
      Call LoadCurCategory()
    Else
      '作为新单过来
      With Me
        .Text = "分摊方法新增"
        .txtSalvageRate.Text = ""
        .txtCategoryId.Text = ""
        .txtCategoryName.Text = ""
        .txtUsePeriod.Text = ""
        .txtRemark.Text = ""
        .cbIsEnabled.Checked = False
        .txtCreator.Text = ""
        .txtCreateDate.Text = ""
        .txtModifier.Text = ""
        .txtModifyDate.Text = ""
        .txtCategoryId.ReadOnly = False
        .CmdSaveContinue.Enabled = True
        .CmdReset.Enabled = True
        .AcceptButton = .CmdSaveContinue
      End With
    End If
    TabMain.SelectTab(0)
  End Sub
#End Region

#Region "        Check_Input_Item  "
  Private Function Check_Input_Item() As Boolean
    Dim info As String = ""
    Check_Input_Item = False
    Dim sMsg As String
    Dim CategoryNo As Object
    Dim CategoryIdValue As Object
    Dim CategoryName As Object
    Dim salvageRate As Object
    Dim UsePeriod As Object
    Dim Remark As Object
    Dim isEnabledValue As Object
    Const sField_Names As String = gc_field_CategoryId & "," & gc_field_CategoryName & "," & gc_field_salvageRate & "," & gc_field_UsePeriod & "," & gc_field_Remark & "," & gc_field_Is_Enabled & "," & gc_field_Creator & "," & gc_field_Create_Date & "," & gc_field_ModificationPerson & "," & gc_field_Modification_date

    CategoryIdValue = gf_Get_Text(txtCategoryId)
    CategoryName = gf_Get_Text(txtCategoryName)
    salvageRate = gf_Get_Text(txtSalvageRate)
    UsePeriod = gf_Get_Text(txtUsePeriod)
    Remark = gf_Get_Text(txtRemark)
    isEnabledValue = cbIsEnabled.Checked
    ' Brings the first tab forward before any failed check below moves focus to one of the inputs.
    TabMain.SelectTab(0)

    If gf_Is_Empty(CategoryIdValue) Then
      MsgBox("分类编号不能为空，请输入分类编号。", MsgBoxStyle.Exclamation, "出错")
      txtCategoryId.Text = ""
      txtCategoryId.Focus()
      Exit Function
    End If
    ' The category id must pass the numeric check with bounds 0 and 100, and the integer flag set.
    ' The same rule runs when the box loses focus.
    If Not gf_LostFocus_Numeric(txtCategoryId, 0, 100, "", True, False) Then
      Exit Function
    End If
    If Not gf_Check_Input(txtCategoryId, 1) Then
      Exit Function
    End If

    If gf_Is_Empty(CategoryName) Then
      MsgBox("分摊方法名称不可以为空", MsgBoxStyle.Exclamation, "出错")
      txtCategoryName.Text = ""
      txtCategoryName.Focus()
      Exit Function
    End If

    ' The id is only checked for uniqueness when adding, because in edit mode the id box is
    ' read-only and the stored key is reused.
    If gf_Is_Empty(m_CategoryId) Then
      If Not gl_user_right_obj.Check_Field_Value_Is_Unique(gc_fn_FixedAsset_Category, gc_field_CategoryId, CategoryIdValue, "分类编号", "出错") Then
        txtCategoryId.Text = ""
        txtCategoryId.Focus()
        Exit Function
      End If
    End If

    '编辑状态，名称是否已经改变
    If CategoryName <> m_Category_Name Then
      If Not gl_user_right_obj.Check_Field_Value_Is_Unique(gc_fn_FixedAsset_Category, gc_field_CategoryName, CategoryName, "分类名称", "出错") Then
        txtCategoryName.Text = ""
        txtCategoryName.Focus()
        Exit Function
      End If
    End If

    If gf_Is_Empty(salvageRate) Then
      MsgBox("残值率不能为空，请输入残值率。", MsgBoxStyle.Exclamation, "出错")
      txtSalvageRate.Text = ""
      txtSalvageRate.Focus()
      Exit Function
    End If
    If Not gf_LostFocus_Numeric(txtSalvageRate, 0, 1, "", False, False) Then
      Exit Function
    End If

    If gf_Is_Empty(UsePeriod) Then
      MsgBox("折旧期间不能为空，请输入折旧期间。", MsgBoxStyle.Exclamation, "出错")
      txtUsePeriod.Text = ""
      txtUsePeriod.Focus()
      Exit Function
    End If
    If Not gf_LostFocus_Numeric(txtUsePeriod, 0, 1201, "", True, False) Then
      Exit Function
    End If
    If Not gf_Check_Input(txtUsePeriod, 1) Then
      Exit Function
    End If

    ' The record is joined and later split on "|". A name such as "A|B" would add a field, moving
    ' the salvage rate to index 3 on the next load.
    If InStr(CStr(CategoryName) & CStr(Remark), "|") > 0 Then
      MsgBox("名称和备注不能包含字符""|""。", MsgBoxStyle.Exclamation, "出错")
      If InStr(CStr(CategoryName), "|") > 0 Then txtCategoryName.Focus() Else txtRemark.Focus()
      Exit Function
    End If

    If Not gf_Is_Empty(m_CategoryId) Then
      sMsg = "确定要保存修改吗？"
    Else
      sMsg = "确定要新增该分类吗？"
    End If
    If MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "保存确认") = MsgBoxResult.No Then
      Exit Function
    End If

    Try
      With gl_user_right_obj
        ' In edit mode the key the form was opened with is used, not the text box, so the saved
        ' key always matches the loaded record.
        If Not gf_Is_Empty(m_CategoryId) Then
          CategoryNo = m_CategoryId
        Else
          CategoryNo = CategoryIdValue
        End If
        ' Values follow the order of sField_Names exactly: id, name, rate, period, remark, flag,
        ' creator, create date, modifier, modify date. The last one has no trailing separator.
        info = CategoryNo & "|"
        info &= CategoryName & "|"
        info &= salvageRate & "|"
        info &= UsePeriod & "|"
        info &= Remark & "|"
        info &= IIf(CBool(isEnabledValue), False, True) & "|"
        '创建人、创建时间
        If Not gf_Is_Empty(m_CategoryId) Then
          info = info & txtCreator.Text & "|"
          info = info & txtCreateDate.Text & "|"
        Else
          info = info & gl_CurUsrID & "|"
          info = info & gf_Format_DateTime(Now) & "|"
        End If
        '更新人、更新时间
        info = info & gl_CurUsrID & "|"
        info &= gf_Format_DateTime(Now)

        .Save_Data(gc_fn_FixedAsset_Category, gc_field_CategoryId, sField_Names, info, CategoryNo, "固定资产分类", "分类编号", True)
      End With
      ' The function returns True only on reaching this point. Every earlier exit, including
      ' choosing No at the confirmation, leaves the False set at the start.
      Check_Input_Item = True
      ' Only the id is cleared, so save-and-continue keeps the other values as a starting point
      ' for the next category.
      Me_FullClear()
      If isOpenedFromMainMgr Then
        With _ParentForm
          .RefreshData()
          .LocateRecord()
        End With
      End If
    Catch ex As Exception
      MsgBox("获取存储过程变量值发生错误：" + ex.Message, MsgBoxStyle.Exclamation, "错误")
    End Try
  End Function
#End Region

  ''' <summary>
  ''' This button is enabled only for new entries. On success the form stays open with focus on the
  ''' emptied id box.
  ''' </summary>
  Private Sub btn_CmdSaveContinue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSaveContinue.Click
    If Not Check_Input_Item() Then
      Exit Sub
    End If
    txtCategoryId.Focus()
  End Sub

#Region "FullClear"
  Private Sub Me_FullClear()
    txtCategoryId.Text = ""
  End Sub
#End Region

  ''' <summary>
  ''' Closing after a successful save raises FormClosed, which updates the parent when
  ''' isOpenedFromMainMgr is False.
  ''' </summary>
  Private Sub Btn_CmdSaveClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSaveClose.Click
    '保存
    If Not Check_Input_Item() Then
      Exit Sub
    End If
    Me.Close()
  End Sub

  '数字 小数 0  1
  Private Sub txtSalvageRate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalvageRate.Leave
    ' Uses the same bounds and integer flag as the save-time check, so the input is checked on
    ' leaving the box and again on save.
    Call gf_LostFocus_Numeric(txtSalvageRate, 0, 1, "", False, False)
  End Sub

  '正整数  0 1201
  Private Sub txtUsePeriod_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsePeriod.Leave
    Call gf_LostFocus_Numeric(txtUsePeriod, 0, 1201, "", True, False)
  End Sub

  Private Sub txtCategoryId_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCategoryId.Leave
    Call gf_LostFocus_Numeric(txtCategoryId, 0, 100, "", True, False)
  End Sub

#Region "        Names"
  ' The table and columns of the categories (GlobalDefinitions.TableFixedCategory and
  ' FieldsFixedCategory), and the helpers this form reaches under names of its own.
  Private Const gc_fn_FixedAsset_Category As String = TableFixedCategory
  ''' <summary>
  ''' The order of these columns in sField_Names fixes the array positions read in LoadCurCategory
  ''' and written in Check_Input_Item. Changing one side means changing both.
  ''' </summary>
  Private Const gc_field_CategoryId As String = "Category_Id"
  Private Const gc_field_CategoryName As String = "Category_Name"
  Private Const gc_field_salvageRate As String = "Salvage_Rate"
  Private Const gc_field_UsePeriod As String = "Use_Period"
  Private Const gc_field_Remark As String = "Remark"
  Private Const gc_field_Is_Enabled As String = "Enable_Flag"
  Private Const gc_field_Creator As String = "Creator"
  Private Const gc_field_Create_Date As String = "Create_Date"
  Private Const gc_field_ModificationPerson As String = "Modifier"
  Private Const gc_field_Modification_date As String = "Modify_Date"
  ' GetInfo ends each field with this mark.
  Private Const gc_separate As String = "|"

  ''' <summary>
  ''' Each property and function in this region only forwards to a shared object or routine, so the
  ''' form's calls resolve to those definitions.
  ''' </summary>
  Private ReadOnly Property gl_user_right_obj As clsFixedCategory
    Get
      Return FixedCategory
    End Get
  End Property

  Private ReadOnly Property gl_log_obj As clsSystemLogRecord
    Get
      Return SystemLogRecord
    End Get
  End Property

  Private ReadOnly Property gl_CurUsrID As String
    Get
      Return LoginName
    End Get
  End Property

  Private Function gf_Is_Empty(ByVal Value As Object) As Boolean
    Return IsEmptyValue(Value)
  End Function

  Private Function gf_Get_Text(ByVal ctrl As Object) As String
    Return Get_Control_Value(ctrl)
  End Function

  Private Function gf_Format_DateTime(ByVal Value As Object) As String
    Return Format_Date_Time(Value)
  End Function

  ''' <summary>
  ''' Passes the bounds, default text, integer flag and equality flag straight through and returns
  ''' the result unchanged.
  ''' </summary>
  Private Function gf_LostFocus_Numeric(ByVal ctrl As Object, ByVal iMin As Double, ByVal iMax As Double, ByVal sValue As String, ByVal bInteger As Boolean, ByVal bEqual As Boolean) As Boolean
    Return SystemRoutines.modPublic_System.gfValidateNumber(ctrl, iMin, iMax, sValue, bInteger, bEqual)
  End Function

  Private Function gf_Check_Input(ByVal ctrl As Object, ByVal iR As Integer) As Boolean
    Return SystemRoutines.modPublic_System.gfValidateInteger(ctrl, iR)
  End Function

  Private Sub gf_Child_Form_Position_free(ByVal frm As Form)
    FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
  End Sub
#End Region

End Class
