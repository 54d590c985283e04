' Handles the toolbar, menu and form events of the meter record manager form, handing each click
' to helpers defined elsewhere in the class. Adding, deleting and printing pass two gates in
' order: first the password prompt from ShowInputPasswordBox, then User_Cmd_Operation_Allowed,
' which is keyed by a button name and this form's name. Row navigation works on the grid returned
' by tabSelVpp, moving the selection by one row or to the end and then calling ShowSelectedRecord.
' Export, preview, print view, copy and select-all act on whatever Get_Current_DispHeader returns,
' and closing by any route runs DoCleanUpWork through the FormClosing handler.
Partial Public Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub btn_add_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        Dim bNotAllowed As Boolean

CheckCondition:
        ' A failed password prompt ends the handler here, so the permission lookup below is never
        ' reached.
        bNotAllowed = Not ShowInputPasswordBox()
        If bNotAllowed Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ShowWrongPwdDlg()
            Exit Sub
        End If

        ' Permission is looked up by the control's Name plus this form's Name, so renaming Add_BTN
        ' or the form changes which permission entry applies.
        bNotAllowed = Not user_operation.User_Cmd_Operation_Allowed(Add_BTN.Name, Me.Name)
        If bNotAllowed Then
            MsgBox("您没有权限进行此操作！", MsgBoxStyle.Exclamation, "增加记录")
            Exit Sub
        End If

NextStep:
        ' DataViewTable is called before the add form opens, the same order used by refresh and
        ' delete.
        DataViewTable()
        Open_Add_Form(Me)
    End Sub

    Private Sub btn_ref_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
NextStep:
        ' Refresh calls DataViewTable first and then reloads the data through GetDataFromDb.
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub btn_tableview_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
    End Sub

    Private Sub btn_TextView_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        DataViewText()
    End Sub

    Private Sub btn_last_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        ' Unlike btn_nex_Click, which selects the last grid row itself, this handler delegates to
        ' LocateLastPage.
        LocateLastPage()
    End Sub

    Private Sub btn_pre_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, tsbPrevPage.Click
        Dim CurSeledRowIndex As Integer
        Dim DataGridView1 As DataGridView
        Dim CurSelIsInvalid As Boolean

        ' tabSelVpp supplies the grid to act on, and each navigation handler fetches it again on
        ' every click.
        DataGridView1 = tabSelVpp()

CheckConditon:

        ''has selected row?
        CurSelIsInvalid = (DataGridView1.SelectedRows.Count < 1)
        ' With no selected row there is no position to move from, so the click does nothing.
        If CurSelIsInvalid Then Exit Sub

        CurSeledRowIndex = DataGridView1.SelectedRows(0).Index

        ''at the first row?
        If CurSeledRowIndex >= 1 Then
GotoPreRow:
            DataGridView1.Rows(CurSeledRowIndex - 1).Selected = True
            ShowSelectedRecord()
        End If

    end_check:
        ' Only the local reference is cleared; the grid itself is left as it is.
        DataGridView1 = Nothing
    End Sub

    Private Sub btn_down_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, tsbNextPage.Click
        Dim CurSeledRowIndex As Integer
        Dim DataGridView1 As DataGridView
        Dim CurSelIsInvalid As Boolean

        DataGridView1 = tabSelVpp()

CheckConditon:

        ''has selected row?
        CurSelIsInvalid = (DataGridView1.SelectedRows.Count < 1)
        If CurSelIsInvalid Then Exit Sub

        CurSeledRowIndex = DataGridView1.SelectedRows(0).Index

        ''to end of page?
        If CurSeledRowIndex < (DataGridView1.RowCount - 1) Then
GotoNextRow:
            DataGridView1.Rows(CurSeledRowIndex + 1).Selected = True
            ShowSelectedRecord()
        End If

    end_check:
        DataGridView1 = Nothing
    End Sub

    Private Sub btn_nex_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click
        Dim DataGridView1 As DataGridView
        Dim NoRowToSeek As Boolean

        DataGridView1 = tabSelVpp()
        NoRowToSeek = (DataGridView1.RowCount < 1)
        ' An empty grid has no last row, and the index RowCount - 1 would be -1.
        If NoRowToSeek Then Exit Sub

SeekLastRow:
        DataGridView1.Rows(DataGridView1.RowCount - 1).Selected = True
        ShowSelectedRecord()

End_sub:
        DataGridView1 = Nothing
    End Sub


    Private Sub btn_PrevYewExcel_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuGridOutput.Click
OutputExcel:
        ' The three output handlers share one shape: the result of Get_Current_DispHeader is
        ' passed to the matching ExcelExport routine.
        ExcelExport.PrevYewExcel(Get_Current_DispHeader())
    End Sub

    Private Sub btnExprtExcel_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuGridExport.Click
OutputExcel:
        ExcelExport.ExprtExcel(Get_Current_DispHeader())
    End Sub

    Private Sub btnPrintView_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuGridPrint.Click
OutputExcel:
        ExcelExport.PrinView(Get_Current_DispHeader())
    End Sub

    Private Sub btn_Print_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btn_Print.Click, tsbPrint.Click, tsbPrint2.Click

        Dim f As Frm_ProcessBar
        Dim bNotAllowed As Boolean

CheckConditon:
        bNotAllowed = Not ShowInputPasswordBox()
        If bNotAllowed Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ShowWrongPwdDlg()
            Exit Sub
        End If

        bNotAllowed = Not user_operation.User_Cmd_Operation_Allowed(btn_Print.Name, Me.Name)
        If bNotAllowed Then
            MsgBox("你没有权限进行此操作", MsgBoxStyle.Exclamation, "没有权限")
            Exit Sub
        End If

NEXTSTEP:
        ' Frm_ProcessBar here is the form's default instance, so f and the argument later passed
        ' to CreateNewForms are the same object, and the properties set on f reach that call.
        f = Frm_ProcessBar

        With f
            .OutObj = Me.GetOutputDataGridViewHandle()
        End With
girdview:

        ' The progress form receives both the output handle and the grid from tabSelVpp before
        ' CreateNewForms is called.
        f.vsgrid = tabSelVpp()

    Right_Category:
        ExcelExport.CreateNewForms(Frm_ProcessBar)

    end_check:
        f = Nothing
    End Sub

    Private Sub btn_exit_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click, btnCancel.Click
DoTheCleanupWork:

        ' Closing raises FormClosing, so the cleanup happens in Frm_Meter_Record_Mgr_Closing
        ' rather than here.
        Me.Close()
    End Sub

    Private Sub Frm_Meter_Record_Mgr_Closing(ByVal d As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close route, including the window's own close button, passes through this handler,
        ' so DoCleanUpWork runs on each close attempt.
        Me.DoCleanUpWork()
    End Sub

    Private Sub Frm_Meter_Record_Mgr_DoubleClick(ByVal d As System.Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        ShowSelectedRecord()
    End Sub

    Private Sub Frm_Meter_Record_Mgr_Show(ByVal d As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any exception from logging, reading settings or styling lands in the Catch, which skips
        ' the remaining setup steps and shows the message.
        Try

            Me.Icon = Frm_Main.Icon

DoDBOperation:
            log_operation.Insert(log_operation.Get_module_name(Me.Name), "显示表数据视图")

Read_Form_Setting:
            ' Settings are read from the database before the layout and style steps below are
            ' applied.
            Me.ReadFromDb()

Config_Form_Setting:
            Me.Dock_btn_control_panel()
            Setup_Form_Style(Me)

            ' AutoScroll is turned on for the form and for both panels of each split container, so
            ' content larger than a panel can be scrolled into view.
            Me.AutoScroll = True

            With scMain
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitContainer3
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With


        Catch ex As Exception

            MsgBox("在启动历史记录对话框时发生错误.系统返回:" & ex.Message, MsgBoxStyle.Exclamation, "启动错误")
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
NextStep:
        ' Copy and select-all act on the same object that the export handlers pass to ExcelExport.
        Me.Get_Current_DispHeader().Copy()
    End Sub

    Private Sub MenuItem2_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
NextStep:
        Me.Get_Current_DispHeader().SelectAll()
    End Sub


    Private Sub MenuItem3_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
NextStep:
        ExcelExport.PrevYewExcel(Me.Get_Current_DispHeader())
    End Sub

    Private Sub MenuItem4_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
NextStep:
        ExcelExport.ExprtExcel(Me.Get_Current_DispHeader())
    End Sub

    Private Sub MenuItem5_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
NextStep:
        ExcelExport.PrinView(Me.Get_Current_DispHeader())
    End Sub

    Private Sub MenuItem6_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuQuery.Click
        ' MenuItem6 and MenuItem8 both run DoMenuCmdA, while MenuItem7 runs DoMenuCmdB.
        DoMenuCmdA()
    End Sub

    Private Sub MenuItem7_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        DoMenuCmdB()
    End Sub

    Private Sub MenuItem8_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        DoMenuCmdA()
    End Sub

    Private Sub btn_del_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click, CmdDelete.Click, mnuDelete.Click

        Dim bNotAllowed As Boolean

CheckCondition:
        bNotAllowed = Not ShowInputPasswordBox()
        If bNotAllowed Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ShowWrongPwdDlg()
            Exit Sub
        End If

        ' Delete can be started from three controls, but permission is always checked against
        ' btn_del.Name, so all three share one permission entry.
        bNotAllowed = Not user_operation.User_Cmd_Operation_Allowed(btn_del.Name, Me.Name)
        If bNotAllowed Then
            MsgBox("您没有权限进行此操作！", MsgBoxStyle.Exclamation, "删除记录")
            Exit Sub
        End If

DeleteTheRecord:
        DataViewTable()
        ' DeleteRecord runs after DataViewTable, the same order that adding follows.
        DeleteRecord()

    End Sub


    Private Sub DataGridView1_linkclicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)

        ' The text of the clicked link is passed unchanged to GprsCommProcessBar.
        GprsCommProcessBar(e.LinkText)

    End Sub


End Class
