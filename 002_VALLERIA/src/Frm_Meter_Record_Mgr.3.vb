Partial Public Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    Public Sub DeleteRecord()
        Try
            Dim dgview As DataGridView = DataGridView1
            Dim ci As clsMeterInfo
            Dim strsplit() As Object
            Dim strMeter_ID As Object
            Dim strTophapen_Name As Object
            Dim strFrBGDD_JC As Object
            Dim strMeterSort As Object
            Dim Table_Sever_Id As Object
            Dim strIndex As Object
            Dim strCell7 As Object
            Dim strCell12 As Object
            Dim strInfo As Object
            Dim strsql As Object
            Dim strMsg As Object
            Dim Is_Operator As Boolean

            ' Is_Operator is reused as a scratch flag throughout. Here it means no row is
            ' selected.
            Is_Operator = dgview.SelectedRows.Count < 1
            If Is_Operator Then
                MsgBox("", vbExclamation, "")
                Exit Sub
            End If

            ' Every field is read now because GetDataFromDb, after the delete, reloads the grid
            ' and this row is gone. The row needs at least 14 cells; fewer throws into the Catch.
            strMeter_ID = dgview.SelectedRows(0).Cells(0).Value
            strTophapen_Name = dgview.SelectedRows(0).Cells(2).Value
            strFrBGDD_JC = dgview.SelectedRows(0).Cells(3).Value
            strMeterSort = dgview.SelectedRows(0).Cells(13).Value
            strMeterSort = PadCode(strMeterSort, 4)
            Table_Sever_Id = dgview.SelectedRows(0).Cells(5).Value
            strIndex = dgview.SelectedRows(0).Cells(6).Value
            strCell7 = dgview.SelectedRows(0).Cells(7).Value
            strCell12 = dgview.SelectedRows(0).Cells(12).Value

            '查询操作权限
            ci = gclsMeterInfo
            strInfo = ci.GetInfo("", "", "", CStr(strMeter_ID))
            Is_Operator = Not IsBlank(strInfo)
            If Is_Operator Then
                ' Field 7 of the info record feeds the permission check. A record with fewer than
                ' eight fields throws into the Catch.
                strsplit = Split(CStr(strInfo), "")
                strInfo = strsplit(7)
            End If
            ' A blank info string reaches Operate_Allowed unchanged. A denial exits here without
            ' any message.
            Is_Operator = Not ci.Operate_Allowed(strInfo)
            If Is_Operator Then Exit Sub

            strsql = "" & strMeter_ID & "" & strTophapen_Name & ""
            strsql &= "" & strFrBGDD_JC & "" & Table_Sever_Id & "" & strIndex & "" & strCell7 & ""
            strsql &= "" & strCell12 & "" & strMeterSort & ""
            strsql &= ""
            strsql &= ""
            ' Only an explicit No cancels. Nothing has been deleted at this point, so cancelling
            ' changes no data.
            Is_Operator = MsgBox(strsql, vbYesNo + vbCritical + vbQuestion, "删除确认") = vbNo

            If (Is_Operator = True) Then Exit Sub

            ' Runs before ci.Delete, so if it throws, the Catch skips the delete and the record
            ' stays.
            DeleteReferences("", "", "", CStr(strMeter_ID), 13)
            ci.Delete("", "", CStr(strMeter_ID))

            strMsg = "" & strMeter_ID & "" & strTophapen_Name & ""
            strMsg &= "" & strFrBGDD_JC & "" & Table_Sever_Id & "" & strIndex & "" & strCell7 & ""
            strMsg &= "" & strCell12 & "" & strMeterSort & ""
            strMsg &= ""
            MsgBox(strMsg, vbExclamation, "")
            GetDataFromDb()
            ci = Nothing
            dgview = Nothing

        Catch ex As Exception
            MsgBox("检查设置是否存在错误！" + ex.Message, vbExclamation, "源码异常")

        End Try
    End Sub

    Private Sub CloseDbConnection()
        gDbConn.DbDisconnect()

    End Sub


    Public Sub DataViewTable()
        DataGridView1.Visible = True
        DataViewInfo.Visible = False
        ' Print, save and find are enabled only in text view. DataViewText reverses every setting
        ' made here.
        tsbPrint.Enabled = False
        tsbSave.Enabled = False
        tsbFind.Enabled = False
        tsbFirst.Enabled = True
        tsbPrevious.Enabled = True
        tsbLast.Enabled = True
        tsbNext.Enabled = True


    End Sub
    Public Sub DataViewText()
        DataGridView1.Visible = False
        DataViewInfo.Visible = True
        tsbPrint.Enabled = True
        tsbSave.Enabled = True
        tsbFind.Enabled = True
        tsbFirst.Enabled = False
        tsbPrevious.Enabled = False
        tsbLast.Enabled = False
        tsbNext.Enabled = False
        Try
            ' The text view is built from the grid, so it shows whatever the grid last loaded.
            ' Errors are reported, not rethrown.
            gDisplay.GetDailyDisplayTextContent(DataViewInfo, DataGridView1, 1, -1)
        Catch ex As Exception
            MsgBox("检查设置是否存在错误！" + ex.Message, vbExclamation, "源码异常")
        End Try

    End Sub




    Private Sub UpdateNavigationButtons()

        Dim DataGridView1 As DataGridView
        Dim currentrow As Integer

        Dim is_lastrow As Boolean

        DataGridView1 = Me.DataGridView1
        ' With no selection, the buttons keep their previous state.
        is_lastrow = DataGridView1.SelectedRows.Count < 1
        If is_lastrow Then
            Exit Sub
        Else
            currentrow = DataGridView1.SelectedRows(0).Index
        End If

        is_lastrow = currentrow = 0
        If is_lastrow Then

            tsbFirst.Enabled = False
            tsbPrevious.Enabled = False
            tsbNext.Enabled = True
            tsbLast.Enabled = True
        Else
            is_lastrow = currentrow = DataGridView1.RowCount - 1
            If is_lastrow Then

                tsbFirst.Enabled = True
                tsbPrevious.Enabled = True
                tsbNext.Enabled = False
                tsbLast.Enabled = False
            Else

                tsbFirst.Enabled = True
                tsbPrevious.Enabled = True
                tsbNext.Enabled = True
                tsbLast.Enabled = True
            End If
        End If
        DataGridView1 = Nothing
    End Sub

    Private Sub SyncCurrentRow()
        Dim currentrow As Integer
        Dim DataGridView1 As DataGridView
        Dim is_lastrow As Boolean
        DataGridView1 = Me.DataGridView1
        is_lastrow = DataGridView1.SelectedRows.Count < 1
        If is_lastrow Then
            Exit Sub
        Else
            currentrow = DataGridView1.SelectedRows(0).Index
        End If
        ' Makes the current row follow the selected row before the buttons are recalculated from
        ' it.
        DataGridView1.CurrentCell = DataGridView1.Rows(currentrow).Cells(0)
        UpdateNavigationButtons()
        DataGridView1 = Nothing
    End Sub
    Private Sub SelectFirstRow()
        Dim DataGridView1 As DataGridView
        Dim is_firstrow As Boolean
        DataGridView1 = Me.DataGridView1
        ' An empty grid selects nothing and leaves the navigation buttons untouched.
        is_firstrow = DataGridView1.RowCount > 0
        If is_firstrow Then
            DataGridView1.Rows(0).Selected = True
            SyncCurrentRow()
        End If

        DataGridView1 = Nothing

    End Sub


    Private Sub Frm_Meter_Record_Mgr_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Dim is_return As Boolean
        ' Logged on every close, before deciding whether to return to the main form.
        gOperateLog.Insert(gOperateLog.Get_module_name(Me.Name), "退出查询窗体 （窗体类）")
        is_return = gReturnToMain
        If Not is_return Then Exit Sub
        ReturnToMainForm()
    End Sub


    Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Switches to table view first so the reloaded grid is visible and navigation is enabled.
        DataViewTable()
        GetDataFromDb()
    End Sub

    Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditRecord()

    End Sub

    Private Sub tsbQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        QueryRecord()
    End Sub

    Private Sub tsbTableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewTable()
    End Sub

    Private Sub tsbTextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataViewText()
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Open_Add_Form(Me)

    End Sub



    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExportRecord()
    End Sub
End Class
