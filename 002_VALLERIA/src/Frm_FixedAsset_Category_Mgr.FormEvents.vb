' Connects the category manager form's toolbar, context-menu and lifecycle events to helpers
' defined elsewhere in the partial class and shared modules. On Load the view table is prepared
' and then data is read from the database. On Shown the form sets its icon, logs the visit,
' refreshes data and enables scrolling. Export is allowed only after a facility check and then a
' per-user permission check pass.
Imports VALLERIA.ModGlobalVar
Imports VALLERIA.Module1

Partial Public Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Two checks run in order: a failed Facility_Chk shows a notice plus facility info, and only
    ''' then is the user's right to this button on this form checked. Either failure exits before
    ''' any export starts.
    ''' </summary>
    Private Sub TSB_Out_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles TSB_EXL.Click
        Dim isForbidExportExcel As Boolean
        isForbidExportExcel = Not Facility_Chk()
        If isForbidExportExcel Then
            MsgBox("导出功能不可用！", MsgBoxStyle.Exclamation, "提醒")
            ShowFacilityInfo()
            Exit Sub
        End If
        isForbidExportExcel = Not UserRight.User_Cmd_Operation_Allowed(TSB_EXL.Name, Me.Name)
        If isForbidExportExcel Then
            MsgBox("您没有导出的权限，请与管理员联系！", MsgBoxStyle.Exclamation, "提醒")
            Exit Sub
        End If
        ' The output object and grid are set before OpenForm, so the progress form has them when
        ' it opens.
        With Frm_ProcessBar
            .OutObj = OutputObject
            .vsgrid = vsgrid
        End With
        OpenForm(Frm_ProcessBar)
    End Sub

    Private Sub TSB_Close_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles TSB_Close.Click
        Me.Close()
    End Sub

    Private Sub TSB_Add_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btm_Add.Click
        AddData()
    End Sub

    Private Sub Frm_DeviceStocktake_info_FormClosing(ByVal d As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        F_Form_Close()
    End Sub

    Private Sub Frm_DeviceStocktake_info_Load(ByVal d As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DataViewTable()
        GetDataFromDb()
    End Sub


    Private Sub Frm_DeviceStocktake_info_Shown(ByVal d As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Any exception in these setup steps is shown in a message box instead of escaping the
        ' Shown handler.
        Try
            Icon = Frm_Main.Icon
            OperLog.Insert(OperLog.Get_module_name(Me.Name), "资产管理_类型")
            RefreshData()
            Call AutoSC()
            Module1.Rst(Me)
            AutoScroll = True
            ' Scrolling is enabled on the form and on each split-container panel.
            With SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("表单加载过程中出现异常：" & ex.Message, MsgBoxStyle.Exclamation, "加载错误")
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached elsewhere; the same
    ''' holds for the save, help and link handlers below.
    ''' </summary>
    Private Sub TSB_Refresh_Click_1(ByVal d As System.Object, ByVal e As System.EventArgs)
        Call RefreshData()
    End Sub

    Private Sub CopyText_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Every text menu item acts on whatever HandleObj holds when it is clicked.
        HandleObj.Copy()
    End Sub

    Private Sub SelectAll_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        HandleObj.SelectAll()
    End Sub

    Private Sub UndoText_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Undo, cut and paste go through module helpers, while copy and select-all call HandleObj
        ' directly.
        ContextMenuTextBox_Undo(HandleObj)
    End Sub

    Private Sub CutText_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ContextMenuTextBox_Cut(HandleObj)
    End Sub

    Private Sub PasteText_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ContextMenuTextBox_Paste(HandleObj)
    End Sub

    Private Sub rtSave_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        SaveData()
    End Sub

    Private Sub TS_Help_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        ShowSM()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
        ShowHyperLink(e.LinkText)
    End Sub
End Class
