''' <summary>
''' Edits one subject record or creates a new one, depending on whether ItemId is blank when the
''' form loads. On Load, Show_Data sets the mode, and in edit mode Load_Data fills the fields from a
''' pipe-delimited record. The two save buttons run Save_Subject_Edit_Info, which validates, builds
''' a comma-joined value string in the same field order, and passes it to SubjectTable.Save_Data.
''' MyParentForm and isOpenedFromMainMgr decide which late-bound parent members run after a save and
''' on close.
''' </summary>
Public Class Frm_Subject_Edit


#Region "公共属性"


    ''' <summary>
    ''' A blank or null value selects new-record mode in Show_Data and makes Save_Subject_Edit_Info
    ''' ask Get_New_Id for a key. A non-blank value is the key that is loaded and then overwritten.
    ''' </summary>
    Public Property ItemId() As String
        Get
            Return m_ItemId
        End Get
        Set(ByVal Value As String)
            m_ItemId = Value
        End Set
    End Property
    Private m_ItemId As String


    ''' <summary>
    ''' Typed as Object, so its members are bound at run time. After a save with isOpenedFromMainMgr
    ''' set, it must expose Createing_Busy_Face and Free_Busy_Face. On close with the flag clear, it
    ''' must expose ShowSubjectMgr.
    ''' </summary>
    Public Property MyParentForm() As Object
        Get
            Return m_ParentForm
        End Get
        Set(ByVal Value As Object)
            m_ParentForm = Value
        End Set
    End Property
    Private m_ParentForm As Object

    ''' <summary>
    ''' True makes a successful save refresh the parent, and makes FormClosed skip the
    ''' ShowSubjectMgr call.
    ''' </summary>
    Public isOpenedFromMainMgr As Boolean

    ''' <summary>
    ''' Holds the subject name as loaded, or an empty string for a new record, so an unchanged name
    ''' skips the duplicate check on save.
    ''' </summary>
    Private m_preSubject As String

    Private SubjectTable As clsmyClsItemTable = ItemTable
    Private SubjectView As clsTree = TreeHelper

    Private ReadOnly Property CurrentUserName() As String
        Get
            Return LoginName
        End Get
    End Property

    ''' <summary>
    ''' Non-numeric input comes back unchanged. Numeric input gets a fixed number of decimals, a
    ''' leading zero, a minus sign and no grouping, so "0.5" with 4 digits becomes "0.5000".
    ''' </summary>
    Private Function FormatDecimal(ByVal value As Object, ByVal digits As Integer) As Object
        If Not IsNumeric(value) Then
            Return value
        End If
        Return FormatNumber(value, digits, TriState.True, TriState.False, TriState.False)
    End Function

    Private Sub ShowNumberPad(ByVal objForm As Object, ByVal objControl As Object, ByVal offsetY As Integer, ByVal offsetX As Integer)
        Modules.CommonFunctions.SetNumberKeyboardPosition(objForm, objControl, offsetY, offsetX)
    End Sub

    Private Sub ShowSubjectSelector(ByVal objForm As Object, ByVal objIdControl As Object, ByVal objValueControl As Object, ByVal strFilterType As String)
        Modules.CommonFunctions.SetSubjectTreePosition(objForm, objIdControl, objValueControl, strFilterType)
    End Sub

    Private Sub Frm_Mdichild_Tool_Close(ByVal frm As Form)
        Dispose_Form_Controls(frm)
    End Sub

#End Region


#Region "数据的加载"

    ''' <summary>
    ''' Resets m_preSubject and the read-only state first, so each call starts from a known state
    ''' before the mode is applied.
    ''' </summary>
    Private Sub Show_Data()

        Dim subjects() As String
        Dim k As Integer


        Try
            Me.m_preSubject = ""

            Me.txtSubject.ReadOnly = False

            If Not IsNullOrBlank(Me.m_ItemId) Then

                With Me
                    .Text = "科目选定"
                    .CmdSaveContinue.Enabled = False
                    .CmdReset.Enabled = False
                    .txtParentSubject.Enabled = False
                    .txtParentSubjectId.Enabled = False
                    .cmdSelect.Visible = False
                    .AcceptButton = .CmdSaveClose

                    ' InStr is a substring test, so the name locks when any fixed entry contains
                    ' the id, not only when an entry equals it.
                    subjects = Split(FixedItemIds, "|")

                    ' The loop runs from 1 to Length and reads index k-1, so it covers every split
                    ' entry, including an empty one.
                    For k = 1 To subjects.Length
                        If InStr(subjects(k - 1), Me.m_ItemId) > 0 Then
                            .txtSubject.ReadOnly = True
                            Exit For
                        End If
                    Next
                End With

                '根据科目号，获取该科目的详细信息，显示在编辑区
                Load_Data()

            Else

                With Me
                    .Text = ""
                    .txtParentSubjectId.Text = ""
                    .txtParentSubject.Text = ""
                    .txtSubject.Text = ""
                    .txtMaxValue.Text = CStr(0)
                    .txtSortHeight.Text = ""
                    .txtRemark.Text = ""
                    .cbIsEnabled.Checked = False
                    .txtCreator.Text = ""
                    .txtCreateDate.Text = ""
                    .txtModifier.Text = ""
                    .txtModifyDate.Text = ""
                    .CmdSaveContinue.Enabled = True
                    .CmdReset.Enabled = True
                    .txtParentSubject.Enabled = True
                    .txtParentSubjectId.Enabled = True
                    .cmdSelect.Visible = True
                    .AcceptButton = .CmdSaveContinue
                End With

            End If

            Me.TabMain.SelectTab(0)

        Catch ex As Exception
            MsgBox("获取科目初始信息时出错：" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub


    ''' <summary>
    ''' Shows a message and closes the form if the key is no longer in the table, because reading
    ''' the fields would otherwise fail.
    ''' </summary>
    Private Sub Load_Data()

        Dim m_data() As String
        Dim m_info As String


        Try

            If Not SubjectTable.In_Db(TableItem, KeyItem, Me.m_ItemId) Then
                MsgBox("要修改的科目已不存在!", MsgBoxStyle.Exclamation, "系统信息")
                Close()
                Exit Sub
            End If

            m_info = SubjectTable.GetInfo(TableItem, KeyItem, FieldsItem, Me.m_ItemId)
            ' The split indices used below match the order that Save_Subject_Edit_Info writes: 1
            ' is the name, 2 the parent id, 3 the remark, 5 the max value, 6 the sort number, 8
            ' the stored flag and 9 to 12 the audit fields. Indices 0, 4 and 7 are not shown on
            ' the form.
            m_data = Split(m_info, "|")

            Me.txtSubject.Text = m_data(1)
            Me.m_preSubject = m_data(1)
            Me.txtParentSubjectId.Text = m_data(2)
            Me.txtParentSubject.Text = SubjectView.GetSubjectViewText(m_data(2))
            Me.txtRemark.Text = m_data(3)
            Me.txtMaxValue.Text = CStr(FormatDecimal(m_data(5), 4))
            Me.txtSortHeight.Text = m_data(6)

            ' The stored flag is the inverse of the checkbox: a stored True shows as unchecked.
            ' Save writes it back inverted, so the value survives a round trip.
            If CBool(m_data(8)) Then
                Me.cbIsEnabled.Checked = False
            Else
                Me.cbIsEnabled.Checked = True
            End If

            Me.txtCreator.Text = m_data(9)
            Me.txtCreateDate.Text = m_data(10)
            Me.txtModifier.Text = m_data(11)
            Me.txtModifyDate.Text = m_data(12)

        Catch ex As Exception
            MsgBox("读取科目资料时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try

    End Sub


#End Region


#Region "数据修改并保存"


    ''' <summary>
    ''' Returns False on any failed check, on a refused confirmation or on an exception. Each check
    ''' moves focus to the field at fault and stops at the first failure.
    ''' </summary>
    Private Function Save_Subject_Edit_Info() As Boolean

        Dim m_parentSubject As String
        Dim m_strSQL As String
        Dim m_msg As String
        Dim m_new_id As String
        Dim m_itemName As String
        Dim m_sortHeight As String
        Dim m_maxValue As String
        Dim m_parentId As String
        Dim m_remark As String
        Dim m_enabled As Boolean
        Dim m_level As String
        Dim objSubject As clsmyClsItemTable
        Dim objMis As Object


        m_strSQL = ""
        Save_Subject_Edit_Info = False

        Try

            '1. 从编辑界面上获取编辑之后的数据
            m_parentSubject = GetTrimmedText(Me.txtParentSubject)
            m_itemName = GetTrimmedText(Me.txtSubject)
            m_sortHeight = Me.txtSortHeight.Text
            m_maxValue = Me.txtMaxValue.Text
            m_parentId = GetTrimmedText(Me.txtParentSubjectId)
            m_remark = GetTrimmedText(Me.txtRemark)
            m_enabled = Me.cbIsEnabled.Checked

            Me.TabMain.SelectTab(0)

            '2. 校验所有栏目的合法性及必填项
            If IsNullOrBlank(m_parentSubject) Then
                MsgBox("科目编号必须填写!", MsgBoxStyle.Exclamation, "")
                Me.txtParentSubject.Focus()
                Exit Function
            End If

            If IsNullOrBlank(m_itemName) Then
                MsgBox("科目名称必须填写!", MsgBoxStyle.Exclamation, "")
                Me.txtSubject.Text = ""
                Me.txtSubject.Focus()
                Exit Function
            End If

            ' Only a changed name is checked against siblings under the same parent id, so saving
            ' an existing record with its own name does not count as a duplicate.
            If m_itemName <> m_preSubject Then

                '检查科目是否重复！
                If SubjectTable.Check_Record_Is_Overlap(m_itemName, m_parentId, "") Then
                    Me.txtSubject.Text = ""
                    Me.txtSubject.Focus()
                    Exit Function
                End If

            End If

            If IsNullOrBlank(m_sortHeight) Then
                MsgBox("请输入排序号!", MsgBoxStyle.Exclamation, "系统信息")
                Me.txtSortHeight.Text = ""
                Me.txtSortHeight.Focus()
                Exit Function
            End If

            ' Both numeric fields are checked here against 0 to 1e13. The Leave handlers only warn
            ' earlier, so this check is the one that blocks the save.
            If Not CheckNumberRange(Me.txtSortHeight, 0, 10000000000000.0) Then
                Exit Function
            End If

            If IsNullOrBlank(m_maxValue) Then
                MsgBox("请输入最大金额!", MsgBoxStyle.Exclamation, "系统信息")
                Me.txtMaxValue.Text = ""
                Me.txtMaxValue.Focus()
                Exit Function
            End If

            If Not CheckNumberRange(Me.txtMaxValue, 0, 10000000000000.0) Then
                Exit Function
            End If

            If IsNullOrBlank(Me.m_ItemId) Then
                If SubjectTable.Check_Record_Is_Overlap(m_itemName, m_parentId, "") Then
                    Me.txtSubject.Text = ""
                    Me.txtSubject.Focus()
                    Exit Function
                End If
            End If

            If Not IsNullOrBlank(Me.m_ItemId) Then
                m_msg = ""
            Else
                m_msg = ""
            End If

            If MsgBox(m_msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
                Exit Function
            End If


            '3. 对于通过了校验的记录，按主键号保存
            objSubject = SubjectTable

            ' The level is the first two characters of the parent id: a parent "0103" gives "01".
            ' An id shorter than two characters is used whole.
            m_level = Strings.Left(m_parentId, 2)

            If Not IsNullOrBlank(Me.m_ItemId) Then
                m_new_id = Me.m_ItemId
            Else
                ' Edit mode keeps its key. A new record gets a key from the level and parent id.
                m_new_id = objSubject.Get_New_Id(m_level, m_parentId)
            End If

            ' The 13 values are joined in the order Load_Data reads them back by index, so adding
            ' or moving a field means changing both methods.
            m_strSQL = m_new_id & ","
            m_strSQL = m_strSQL & m_itemName & ","
            m_strSQL = m_strSQL & m_parentId & ","
            m_strSQL = m_strSQL & m_remark & ","
            m_strSQL = m_strSQL & m_level & ","
            m_strSQL = m_strSQL & m_maxValue & ","
            m_strSQL = m_strSQL & m_sortHeight & ","
            m_strSQL = m_strSQL & CStr(True) & ","
            ' Stores the inverse of the checkbox. A checked box writes False, which Load_Data
            ' turns back into a checked box.
            m_strSQL &= IIf(m_enabled, False, True) & ","
            m_strSQL = m_strSQL & CurrentUserName & ","
            m_strSQL = m_strSQL & FormatTime(Now) & ","
            m_strSQL = m_strSQL & CurrentUserName & ","
            m_strSQL &= FormatTime(Now)

            If Not IsNullOrBlank(Me.m_ItemId) Then
                ' In edit mode only, the inverted flag is also pushed to records under this key,
                ' before the record itself is saved.
                objSubject.Update_EnableFlag_Under(CBool(IIf(m_enabled, False, True)), Me.m_ItemId)
            End If

            objSubject.Save_Data(TableItem, KeyItem, FieldsItem, m_strSQL, m_new_id, "科目已保存!", "系统信息", True)

            objSubject = Nothing

            ' The result is set before the reset and the parent refresh, so an exception in those
            ' steps still returns True, because Catch does not clear it.
            Save_Subject_Edit_Info = True

            Reset_For_Continue()

            '保存完成，刷新主界面
            If Me.isOpenedFromMainMgr Then
                objMis = Me.m_ParentForm

                ' Calling these two members in sequence on the late-bound parent is how the main
                ' manager is refreshed after a save.
                objMis.Createing_Busy_Face()
                objMis.Free_Busy_Face()

                objMis = Nothing
            End If

        Catch ex As Exception
            MsgBox("保存数据出现异常" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Function


    ''' <summary>
    ''' Keeps the parent and the other fields so the next sibling can be entered. The sort number is
    ''' reset to the value Get_Sort_Height_Max_No returns for the current parent id.
    ''' </summary>
    Private Sub Reset_For_Continue()
        Me.txtSubject.Text = ""
        Me.txtSortHeight.Text = CStr(SubjectTable.Get_Sort_Height_Max_No(Me.txtParentSubjectId.Text))
    End Sub


    ''' <summary>
    ''' Unlike new mode in Show_Data, this leaves the max value empty rather than "0".
    ''' </summary>
    Private Sub Clear_Form()
        With Me
            .txtParentSubjectId.Text = ""
            .txtParentSubject.Text = ""
            .txtSubject.Text = ""
            .txtMaxValue.Text = ""
            .txtSortHeight.Text = ""
            .txtRemark.Text = ""
            .cbIsEnabled.Checked = False
            .txtCreator.Text = ""
            .txtCreateDate.Text = ""
            .txtModifier.Text = ""
            .txtModifyDate.Text = ""
        End With
    End Sub


#End Region

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub txtParentSubject_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtParentSubject.Enter
        ShowSubjectSelector(Me, Me.txtParentSubjectId, Me.txtParentSubject, "")
    End Sub

    Private Sub Frm_Subject_Edit_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dim objMain As Object = Nothing

        ' Without the main manager the parent must expose ShowSubjectMgr. The flag is then set so
        ' a repeat pass does not call it again. Opened without a parent, there is nothing to tell.
        If Me.isOpenedFromMainMgr = False AndAlso Me.m_ParentForm IsNot Nothing Then
            objMain = Me.m_ParentForm
            objMain.ShowSubjectMgr()
            objMain = Nothing

            Me.isOpenedFromMainMgr = True
        End If

        ' Logs the close before Dispose_Form_Controls runs, on every close path, including a
        ' failed load.
        OperationLog.Insert(OperationLog.Get_module_name(Me.Name), "关闭")
        Frm_Mdichild_Tool_Close(Me)

    End Sub

    Private Sub CmdReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReset.Click
        Clear_Form()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelect.Click
        ShowSubjectSelector(Me, Me.txtParentSubjectId, Me.txtParentSubject, "")
    End Sub

    ''' <summary>
    ''' This check only warns when focus leaves the field and does not block leaving it. Sort
    ''' numbers must fall between 0 and 10000 here.
    ''' </summary>
    Private Sub txtSortHeight_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtSortHeight.Leave
        CheckNumberRange(Me.txtSortHeight, 0, 10000)
    End Sub

    Private Sub txtMaxValue_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtMaxValue.Leave
        CheckNumberRange(Me.txtMaxValue, 0, 100000000000.0)
        ' Formats after the range check, so the formatted text is what save later reads and
        ' checks.
        FormatNumberText(Me.txtMaxValue)
    End Sub

    Private Sub Frm_Subject_Edit_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Me.txtSubject.Focus()
    End Sub

    ''' <summary>
    ''' Logs the open before Show_Data, so an open is recorded even if loading then fails.
    ''' </summary>
    Private Sub Frm_Subject_Edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OperationLog.Insert(OperationLog.Get_module_name(Me.Name), "打开")
        Show_Data()
    End Sub

    ''' <summary>
    ''' On success, focus returns to the name field, which Reset_For_Continue has just cleared for
    ''' the next entry.
    ''' </summary>
    Private Sub CmdSaveContinue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSaveContinue.Click
        Dim m_flag As Boolean


        m_flag = Not Save_Subject_Edit_Info()
        If m_flag = True Then
            Exit Sub
        End If

        Me.txtSubject.Focus()
    End Sub

    Private Sub txtParentSubject_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtParentSubject.Leave
        ' Leaving the parent field recomputes the sort number from the parent id, which the
        ' subject selector fills.
        Me.txtSortHeight.Text = CStr(SubjectTable.Get_Sort_Height_Max_No(Me.txtParentSubjectId.Text))
    End Sub

    ''' <summary>
    ''' The form closes only after a successful save. A failed check leaves it open with focus on
    ''' the field at fault.
    ''' </summary>
    Private Sub CmdSaveClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSaveClose.Click
        Dim m_flag As Boolean


        m_flag = Not Save_Subject_Edit_Info()
        If m_flag = True Then
            Exit Sub
        End If


        Close()

    End Sub

    Private Sub txtMaxValue_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtMaxValue.DoubleClick
        ' The offsets add the tab control's position to the selected page's position, so the pad
        ' is placed relative to the field's own page and not only to the form.
        ShowNumberPad(Me, Me.txtMaxValue, Me.TabMain.Top + Me.TabMain.SelectedTab.Top, Me.TabMain.Left + Me.TabMain.SelectedTab.Left)
    End Sub

    Private Sub btnNumber_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNumber.Click
        ShowNumberPad(Me, Me.txtMaxValue, Me.TabMain.Top + Me.TabMain.SelectedTab.Top, Me.TabMain.Left + Me.TabMain.SelectedTab.Left)
    End Sub


End Class
