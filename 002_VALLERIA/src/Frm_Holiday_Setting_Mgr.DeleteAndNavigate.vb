' Holds the holiday settings form's code for deleting a record, switching between table and text
' views, and moving through the grid's rows. Deleting reads the key from the first selected grid
' row, asks for confirmation, deletes through g_clsHoliday and reloads the grid with
' GetDataFromDb. It can then also refresh this year's holidays and the floating window. The two
' view routines toggle the grid and the rich text box, so print buttons work only in text view and
' row navigation only in table view. Each navigation handler selects a row and then calls
' FocusSelectedRow, which moves the current cell and resets the navigation buttons.
Option Strict Off
Option Explicit On

Partial Public Class Frm_Holiday_Setting_Mgr
    Inherits Form

    ''' <summary>
    ''' The key comes from column 0 of the first selected row. The name is looked up before the
    ''' delete so that both the confirmation and the completion message can show it. An exception
    ''' raised after the Delete call is still reported, but by then the record is already gone.
    ''' </summary>
    Public Sub DeleteRecord()
        '根据操作者选择的行 删除对应记录
        Dim myNo As String
        Dim myChineseName As String
        Try
            With Dgv_Holiday_Setting
                ' With nothing selected, the routine warns and returns without touching the
                ' database.
                If .SelectedRows.Count < 1 Then
                    MsgBox("请选择要删除的记录！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "警告")
                    Exit Sub
                End If
                myNo = CStr(.SelectedRows(0).Cells(0).Value)
                With g_clsHoliday
                    myChineseName = CStr(.Get_Holiday_Name(myNo))

                    ' Answering No leaves the record untouched; only Yes goes on to the delete.
                    If MsgBox("确定要删除日期:[" & myNo & "," & myChineseName & "],此操作不能恢复！是否继续？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "确认信息") = MsgBoxResult.No Then
                        Exit Sub
                    End If

                    Call .Delete(TableHoliday, KeyHoliday, myNo)
                    MsgBox("已删除日期:[" & myNo & "," & myChineseName & "]的记录！", MsgBoxStyle.Exclamation, "提示")
                    ' Reloading the grid makes the deleted row disappear from the view.
                    Call GetDataFromDb()
                End With
            End With

            ' This sync step is optional and is asked only after a successful delete. The year's
            ' holidays are recomputed first, then the reminder, and the floating window is
            ' repainted only when it is visible.
            If MsgBox("是否同步更新悬浮窗中的本年节假日信息？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "确认信息") = MsgBoxResult.Yes Then
                Call g_clsHoliday.getThisYearHoliday()
                Call RefreshHolidayReminder()
                With My.Forms.Frm_Main_SuspensionWindow
                    If .Visible Then
                        Call .LunLiudisplayInfo()
                    End If
                End With
                MsgBox("更新完成！", MsgBoxStyle.Exclamation, "提示")
            End If

        Catch ex As Exception
            MsgBox("DeleteRecord:" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "系统错误")
        End Try

    End Sub

    Private Sub DbTemporary_Disconnect()
        g_classPublic.DbDisconnect()
    End Sub

    '切换到报表视图
    Public Sub DataViewTable()

        ' Table view shows the grid and enables the four navigation buttons. The print buttons are
        ' disabled because printing works on the rich text box.
        Dgv_Holiday_Setting.Visible = True
        Rtb_Holiday_Setting.Visible = False

        Btn_Print.Enabled = False
        Btn_Print_Preview.Enabled = False
        Btn_Page_Setup.Enabled = False

        Btn_First.Enabled = True
        Btn_Previous.Enabled = True
        Btn_Last.Enabled = True
        Btn_Next.Enabled = True

    End Sub

    '切换到文本视图
    Public Sub DataViewText()

        ' Text view reverses the table view settings, so printing is available and grid navigation
        ' is not.
        Dgv_Holiday_Setting.Visible = False
        Rtb_Holiday_Setting.Visible = True

        Btn_Print.Enabled = True
        Btn_Print_Preview.Enabled = True
        Btn_Page_Setup.Enabled = True

        Btn_First.Enabled = False
        Btn_Previous.Enabled = False
        Btn_Last.Enabled = False
        Btn_Next.Enabled = False

        Try
            ' The text is built from the grid's current contents, so it shows whatever
            ' GetDataFromDb last loaded.
            g_clsReportText.GetDailyDisplayTextContent(Rtb_Holiday_Setting, Dgv_Holiday_Setting, -1, -1)
        Catch ex As Exception
            MsgBox("DataViewText:" & ex.Message, MsgBoxStyle.Exclamation, "出错了！")
        End Try
    End Sub

    Private Sub UpdateNavigationButtons()
        Dim index As Integer
        With Dgv_Holiday_Setting
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If

            ' For example, with 5 rows, index 0 disables First and Previous, index 4 disables Next
            ' and Last, and index 2 enables all four. With a single row, index 0 takes the first
            ' branch, and Btn_Next_Click's bound check turns a Next click into a no-op.
            index = .SelectedRows(0).Index
            If index = 0 Then
                Btn_First.Enabled = False
                Btn_Previous.Enabled = False
                Btn_Next.Enabled = True
                Btn_Last.Enabled = True
            ElseIf index = .RowCount - 1 Then
                Btn_First.Enabled = True
                Btn_Previous.Enabled = True
                Btn_Next.Enabled = False
                Btn_Last.Enabled = False
            Else
                Btn_First.Enabled = True
                Btn_Previous.Enabled = True
                Btn_Next.Enabled = True
                Btn_Last.Enabled = True
            End If
        End With
    End Sub

    Private Sub FocusSelectedRow()
        Dim So As Integer

        With Dgv_Holiday_Setting
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            So = .SelectedRows(0).Index
            ' Making a cell of the selected row current moves the grid's current position to that
            ' row, as well as its highlight.
            .CurrentCell = .Rows(So).Cells(0)
            Call UpdateNavigationButtons()
        End With
    End Sub

    Private Sub MoveFirst()
        With Dgv_Holiday_Setting
            If .RowCount > 0 Then
                .Rows(0).Selected = True
                Call FocusSelectedRow()
            End If
        End With
    End Sub

    Private Sub Frm_Holiday_Setting_Mgr_Load_3(sender As Object, e As EventArgs) Handles MyBase.Load
        Call InitializeForm()
    End Sub

    Private Sub Rb_Holiday_Setting_Table_Link_Click(sender As Object, e As EventArgs)
        DataViewTable()
    End Sub

    Private Sub Frm_Holiday_Setting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' An operation-log entry tagged with this form's module name is written on every close.
        ' The temporary connection is closed only when its flag shows it is open.
        g_clsOperationLog.Insert(g_clsOperationLog.Get_module_name(Me.Name), "无效信息标记")
        If g_blnTemporaryDbConnected Then
            Call CloseTemporaryDbConnection()
        End If
    End Sub

    Private Sub Rb_Holiday_Setting_Text_Link_Click(sender As Object, e As EventArgs)
        DataViewText()
    End Sub

    Private Sub Btn_Holiday_Setting_Apply_Add_Click(sender As Object, e As EventArgs) Handles Btn_Holiday_Setting_Apply_Add.Click
        Call Open_Add_Form(Me, True, Date.MinValue, False, False, "")
    End Sub

    Private Sub Btn_Modify_Click(sender As Object, e As EventArgs) Handles Btn_Modify.Click
        Call ModifyRecord()
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_delAll.Click, tsmi_delRecord_now.Click
        If Not IsUserLoggedIn() Then
            MsgBox("请先登录系统！", MsgBoxStyle.Exclamation, "提示")
            Call ShowLoginForm()
            Exit Sub
        End If

        ' Permission is checked against Btn_Delete's name and this form's name, whichever of the
        ' two wired controls raised the click.
        If Not g_clsUserRight.User_Cmd_Operation_Allowed(Btn_Delete.Name, Me.Name) Then
            MsgBox("您没有执行此操作的权限！", MsgBoxStyle.Exclamation, "警告")
            Exit Sub
        End If

        ' The view is switched to table first so the selection DeleteRecord reads belongs to the
        ' visible grid.
        DataViewTable()
        Call DeleteRecord()
    End Sub

    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs) Handles btn_refresh.Click
        ' Switching to table view before reloading means the user sees the refreshed rows.
        DataViewTable()
        Call GetDataFromDb()
    End Sub

    Private Sub Tsmi_Table_View_Click(sender As Object, e As EventArgs) Handles Tsmi_Table_View.Click
        DataViewTable()
    End Sub

    Private Sub Tsmi_Text_View_Click(sender As Object, e As EventArgs) Handles Tsmi_Text_View.Click
        DataViewText()
    End Sub

    Private Sub Btn_First_Click(sender As Object, e As EventArgs) Handles Btn_First.Click
        Call MoveFirst()
    End Sub

    Private Sub Btn_Previous_Click(sender As Object, e As EventArgs) Handles Btn_Previous.Click
        Dim index As Integer
        With Dgv_Holiday_Setting
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            index = .SelectedRows(0).Index
            ' The index >= 1 test means a click on the first row does nothing.
            If index >= 1 Then
                .Rows(index - 1).Selected = True
                Call FocusSelectedRow()
            End If
        End With
    End Sub

    Private Sub Btn_Next_Click(sender As Object, e As EventArgs) Handles Btn_Next.Click
        Dim index As Integer
        With Dgv_Holiday_Setting
            If .SelectedRows.Count < 1 Then
                Exit Sub
            End If
            index = .SelectedRows(0).Index
            ' This bound check keeps Next from stepping past the last row.
            If index < .RowCount - 1 Then
                .Rows(index + 1).Selected = True
                Call FocusSelectedRow()
            End If
        End With
    End Sub

    Private Sub Btn_Last_Click(sender As Object, e As EventArgs) Handles Btn_Last.Click
        With Dgv_Holiday_Setting
            If .RowCount < 1 Then
                Exit Sub
            End If
            ' The last row is RowCount - 1; the RowCount < 1 test above keeps this index from
            ' becoming -1.
            .Rows(.RowCount - 1).Selected = True
            Call FocusSelectedRow()
        End With
    End Sub

    Private Sub Btn_Print_Click(sender As Object, e As EventArgs) Handles Btn_Print.Click
        ' The rich text box holds content only after DataViewText has filled it.
        Call RichTextBox_Print(Rtb_Holiday_Setting)
    End Sub

    Private Sub Btn_Print_Preview_Click(sender As Object, e As EventArgs) Handles Btn_Print_Preview.Click
        Call RichTextBox_PrintPreview(Rtb_Holiday_Setting)
    End Sub

    Private Sub Btn_Page_Setup_Click(sender As Object, e As EventArgs) Handles Btn_Page_Setup.Click
        Call RichTextBox_PageSetup(Rtb_Holiday_Setting)
    End Sub

End Class
