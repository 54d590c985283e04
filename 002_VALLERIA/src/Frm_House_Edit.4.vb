Partial Public Class Frm_House_Edit
    Inherits Form

    Private PE8dqq7RrYv As String
    '此表单对象可以是家庭对象或个人对象
    '附件相对路径

    ''' <summary>
    ''' Resets the form for a new entry, always starting on the first tab.
    ''' </summary>
    Private Sub ClearInputs()
        caidan.SelectTab(0)
        TB_HOUSE_ADDR.Text = ""
        ' When the inputting-status box is checked, only the address is cleared and the first tab
        ' shown. The attachment name, photo and relative path stay, so the next entry reuses them.
        If chk_inputing_status.Checked Then
            Return
        End If
        '附件清空
        TB_VOUCHER_NAME.Text = ""
        PB_HOUSE_PIC.ImageLocation = ""
        voucherRelativePath = ""
    End Sub

    ''' <summary>
    ''' 标准，关闭当前表单
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelBtn_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' 折叠空白信息
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub HideBtn_Click(sender As System.Object, e As System.EventArgs)
        CollapseBlankFields()
    End Sub
    ''' <summary>
    ''' 文本框获取焦点
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_House_Batch_Add_Edit_GotFocus(sender As System.Object, e As System.EventArgs)
        TB_HOUSE_ADDR.Focus()
    End Sub
    ''' <summary>
    ''' 标准，字体及窗口大小
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Me_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs)
        Dim tmpMainMgr As Object
        '非主窗口打开此窗口
        If isOpenedFromMainMgr = False Then
            ' Only a form not opened from the main manager notifies its parent. Setting the flag
            ' afterwards stops the notice from being sent twice if this handler runs again.
            tmpMainMgr = My_Parent_Form
            ' This is a late-bound call, so the parent must expose the named method. Otherwise
            ' CallByName raises an error at run time while the form closes.
            CallByName(tmpMainMgr, TextData.StringTable.GetString(494098), CallType.Method)
            tmpMainMgr = Nothing
            '主窗口打开此窗口
            isOpenedFromMainMgr = True
        End If
        '文本框显示大小记忆
        DataLayer.ModuleSettings.Store.Insert(DataLayer.ModuleSettings.Store.Get_module_name(Me.Name), TextData.StringTable.GetString(494132))
        UiCommon.FormManager.OnFormClosed(Me)
    End Sub
    ''' <summary>
    ''' 标准，字体及窗口大小
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm_House_Edit_SizeChanged(sender As Object, e As System.EventArgs)
        '文本框显示大小记忆
        DataLayer.ModuleSettings.Store.Insert(DataLayer.ModuleSettings.Store.Get_module_name(Me.Name), TextData.StringTable.GetString(494140))
        Call ResizeControls()
    End Sub

    Private Sub SaveBtn_Click(sender As System.Object, e As System.EventArgs)
        If SaveData() Then
            '聚焦控件
            Me.TB_HOUSE_ADDR.Focus()
        End If
    End Sub

    Private Sub SaveCloseBtn_Click(sender As System.Object, e As System.EventArgs)
        ' A failed save leaves the window open with its inputs, so nothing typed is lost.
        If SaveData() Then
            Me.Close()
        End If
    End Sub

    Private Sub BX_HOUSE_ADDR_BASE_TextChanged(sender As System.Object, e As System.EventArgs)
        ' TextChanged also fires when code sets the text, so loading or clearing these boxes opens
        ' the editor too.
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_BASE)
    End Sub

    Private Sub BX_HOUSE_ADDR_GOLD_TextChanged(sender As System.Object, e As System.EventArgs)
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_GOLD)
    End Sub

    Private Sub BX_HOUSE_ADDR_BUILD_NO_TextChanged(sender As System.Object, e As System.EventArgs)
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_BUILD_NO)
    End Sub

    Private Sub BX_HOUSE_ADDR_FAMILY_NO_TextChanged(sender As System.Object, e As System.EventArgs)
        UiCommon.FormUtil.OpenFieldEditor(BX_HOUSE_ADDR_FAMILY_NO)
    End Sub

    Private Sub btn_select_person_Click(sender As System.Object, e As System.EventArgs)
        Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub btn_view_vice_Click(sender As System.Object, e As System.EventArgs)
        UiCommon.FormUtil.ViewAttachment(archivViewPlayer, TB_VOUCHER_NAME, PB_HOUSE_PIC)
    End Sub

    Private Sub btn_select_pic_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        '实际导入外部照片到本地
        UiCommon.FormUtil.picture_import(Me, PB_HOUSE_PIC)
    End Sub

    Private Sub btn_select_vice_Click(sender As Object, e As System.EventArgs)

        '导入附件
        UiCommon.FormUtil.FileImport(voucherRelativePath, TextData.StringTable.GetString(494148), TextData.StringTable.GetString(494174), "", TextData.StringTable.GetString(494224), PE8dqq7RrYv, TB_VOUCHER_NAME, PB_HOUSE_PIC, Me)

    End Sub
End Class
