' Lists the TRUST_FUND_PLAN records in a grid and deletes the selected one, with a plain-text view
' as an alternative. Show_Data runs the query, copies each recordset row into a 2-D array,
' computes the total column, converts some display columns, and then fills and formats DataView.
' DeleteRecord reads the key cells from the grid row that Show_Data filled, so both depend on the
' same column order, with the hidden ID in column 0. Each command button checks the database file
' and the user's rights before it opens the add dialog or deletes, and it switches back to the
' grid view first. Load and FormClosed write usage log entries through gModuleUse.
Partial Public Class Frm_ShouZhiPlan_Mgr
    Sub DeleteRecord()

        Dim tSQLSTR                                       As Object
        Dim tMSGSTR                                       As Object

        Dim tId                                           As Object
        Dim tSys_id                                       As Object
        Dim tPlan_id                                      As Object
        Dim tProject_name                                 As Object
        Dim tFund_demand_id                               As Object
        Dim tInfo                                         As Object
        Dim Arr()                                         As Object
        Dim tStrTitle                                     As Object

        Try
            tStrTitle = ""

            With Me.DataView

                If .SelectedRows.Count < 1 Then
                    MsgBox("請選擇您要刪除的紀錄", vbExclamation, "刪除警告")
                    Exit Sub

                Else

                    ' Cells 0 to 4 hold ID, SYS_ID, Plan_id, Project_name and Fund_demand_id,
                    ' because Show_Data copies the first five fields straight across. Cell 4
                    ' already carries the "#" prefix that Show_Data adds, so the messages below
                    ' show it too.
                    tId = .SelectedRows.Item(0).Cells(0).Value
                    tSys_id = .SelectedRows.Item(0).Cells(1).Value
                    tPlan_id = .SelectedRows.Item(0).Cells(2).Value
                    tProject_name = .SelectedRows.Item(0).Cells(3).Value
                    tFund_demand_id = .SelectedRows.Item(0).Cells(4).Value

                End If
            End With

            ' The row is looked up again by its ID, and only the text before the first line feed
            ' is kept. If nothing comes back, tStrTitle stays empty and the delete stops with the
            ' same "please select" warning as when no row is selected.
            tInfo = gDbInfo.GetInfo("TRUST_FUND_PLAN", "ID", "Plan_id", CStr(tId))
            If Not IsEmptyValue(tInfo) Then
                Arr = Split(tInfo, vbLf)
                tStrTitle = Arr(0)
            End If

            If IsEmptyValue(tStrTitle) Then
                MsgBox("請選擇您要刪除的記錄", vbExclamation, "刪除警告")
                Exit Sub
            End If

            tMSGSTR = "確定刪除序號(" & tId & ")"
            tMSGSTR &= "「收支計畫名稱」(" & tProject_name & ")"
            tMSGSTR &= "「系統序號」(" & tSys_id & ")"
            tMSGSTR &= "「執行計劃編號」(" & tPlan_id & ")"
            tMSGSTR &= "「需求編號」(" & tFund_demand_id & ")"
            tMSGSTR &= "的記錄嗎？"
            If MsgBox(tMSGSTR, vbYesNo Or vbExclamation, "刪除確認") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The success message is built before the DELETE runs. If SqlExt throws, the Catch
            ' shows the error and this message is never displayed.
            tMSGSTR = "已刪除序號(" & tId & ")"
            tMSGSTR &= "「收支計畫名稱」(" & tProject_name & ")"
            tMSGSTR &= "「系統序號」(" & tSys_id & ")"
            tMSGSTR &= "「執行計劃編號」(" & tPlan_id & ")"
            tMSGSTR &= "「需求編號」(" & tFund_demand_id & ")"
            tMSGSTR &= "的記錄。"

            ' Doubling every single quote keeps an ID such as 12'3 inside the quoted literal as
            ' '12''3'.
            tSQLSTR = "DELETE FROM TRUST_FUND_PLAN WHERE ID = '" & Replace(tId & "", "'", "''") & "'"
            gDataBase.SqlExt(tSQLSTR)

            MsgBox(tMSGSTR, vbExclamation, "刪除完成")
            ' Reloads the grid so the deleted row disappears from the view.
            Show_Data()

        Catch ex As Exception
            MsgBox("刪除記錄時，發生系統錯誤: " & ex.Message, vbExclamation, "刪除警告")
        End Try

    End Sub
    Sub Show_Data()
        Dim tStrSQL                           As Object
        Dim tRowCount                         As Object
        Dim tColumnCount                      As Object
        Dim Data(,)                           As Object
        Dim iRecord, iField                   As Integer
        Dim iCell                             As Integer = 0
        Dim irow, icol                        As Integer
        Dim Rs                                As ADODB.Recordset
        Dim Y                                 As clsDataGridViewSetting

        ' Passed to DataGridViewColFormat in the same argument position as the column indexes 7
        ' and 10 in the calls below.
        Const CMoneyAmountFormat              As Integer = 15

        Try

            '----------------資料區---------------------
            tStrSQL = "SELECT [ID],[SYS_ID],[Plan_id],[Project_name],[Fund_demand_id],[plan_amount],[account_no]" & _
                      ",[Fund_demand_times],[Fund_demand_price],[Fund_demand_payout],[Fund_demand_date],[Registration_date]" & _
                      ",[budget_maker],[Fund_demand_bankbook_keeper],[Approval_date] FROM [TRUST_FUND_PLAN] "
            gRecordset = gDataBase.QueryExt(tStrSQL)
            Rs = gRecordset

            ' The array holds one more column than the query returns, so column 10 stays free for
            ' the computed total. With 15 fields it is sized (RecordCount-1, 15), which gives 16
            ' columns. With no records tRowCount is -1, the array has no rows, and the grid gets
            ' zero rows.
            tRowCount = Rs.RecordCount - 1
            tColumnCount = Rs.Fields.Count
            ReDim Data(tRowCount, tColumnCount)

            For iRecord = 1 To Rs.RecordCount
                For iField = 1 To Rs.Fields.Count
                    ' Fields 1 to 10 go to cells 0 to 9. Fields 11 to 15 move one place right, so
                    ' field 11 (Fund_demand_date) lands in cell 11 and field 15 (Approval_date) in
                    ' cell 15, which leaves cell 10 empty.
                    If iField >= 11 Then
                        iCell = iField + 1
                    Else
                        iCell = iField
                    End If
                    Data(iRecord - 1, iCell - 1) = gRecordset.Fields(iField - 1).Value
                Next iField
                '本月撥付總額 = 撥付次數 * 撥付單價
                Data(iRecord - 1, 10) = Data(iRecord - 1, 7) * Data(iRecord - 1, 8)
                ' Without this the loop would read the first record RecordCount times.
                Rs.MoveNext()
            Next iRecord

            ' The recordset is closed and the connection released before the grid is filled, so
            ' everything after this point works only from the Data array.
            Rs = Nothing
            ' Close the Recordset
            gRecordset.Close()
            ' Set the recordset variable to nothing
            gRecordset = Nothing
            ' Release the connection to the data source
            gDataBase.DbDisconnect()

            With Me.DataView
                ' These counts match the array bounds, so 16 columns with indexes 0 to 15.
                .RowCount = tRowCount + 1
                .ColumnCount = tColumnCount + 1

                '----------------標頭---------------------
                .Columns(0).HeaderCell.Value = "序號"
                .Columns(1).HeaderCell.Value = "系統序號"
                .Columns(2).HeaderCell.Value = "執行計畫編號"
                .Columns(3).HeaderCell.Value = "收支計畫名稱"
                .Columns(4).HeaderCell.Value = "需求編號"
                .Columns(5).HeaderCell.Value = "金額"
                .Columns(6).HeaderCell.Value = "銀行帳戶"
                .Columns(7).HeaderCell.Value = "撥付次數"
                .Columns(8).HeaderCell.Value = "撥付單價"
                .Columns(9).HeaderCell.Value = "本月撥付數"
                .Columns(10).HeaderCell.Value = "本月撥付總額"
                .Columns(11).HeaderCell.Value = "計劃定期預定日期"
                .Columns(12).HeaderCell.Value = "實際撥付日期"
                .Columns(13).HeaderCell.Value = "核付日期"
                .Columns(14).HeaderCell.Value = "登錄日期"
                .Columns(15).HeaderCell.Value = "備註"

                .Columns(0).Width = 80
                .Columns(1).Width = 100
                .Columns(2).Width = 100
                .Columns(3).Width = 300
                .Columns(4).Width = 100
                .Columns(5).Width = 180
                .Columns(6).Width = 150
                .Columns(7).Width = 100
                .Columns(8).Width = 100
                .Columns(9).Width = 100
                .Columns(10).Width = 100
                .Columns(11).Width = 150
                .Columns(12).Width = 100
                .Columns(13).Width = 220
                .Columns(14).Width = 100
                .Columns(15).Width = 130

                '----------------資料區刷新---------------------
                '將資料表資料顯示在 DataGrid 控制項前，
                '以迴圈設定儲存格的值為資料欄位值
                For irow = 0 To .RowCount - 1
                    For icol = 0 To .ColumnCount - 1
                        ' Only the displayed values change here. Cell 4 gets a "#" prefix, and
                        ' cells 6, 12 and 13 are replaced by the text that the gSubject, gMember
                        ' and gBankSave lookups return for the stored value.
                        Select Case icol
                            Case 4
                                Data(irow, icol) = "#" & Data(irow, icol)
                            Case 6
                                Data(irow, icol) = gSubject.GetSubjectViewText_S(Data(irow, icol))
                            Case 12
                                Data(irow, icol) = gMember.Get_Member_Name(Data(irow, icol))
                            Case 13
                                ' The stored value in cell 13 is passed along with a query prefix
                                ' that filters TRUST_BANK_DEPOSIT_Register by ACCOUNT_NAME.
                                Data(irow, icol) = gBankSave.Get_BankSave_Account_No_Disp("SELECT ACCOUNT_NO FROM TRUST_BANK_DEPOSIT_Register WHERE ACCOUNT_NAME = ", Data(irow, icol))
                        End Select
                        .Rows(irow).Cells(icol).Value = Data(irow, icol)
                    Next icol
                Next irow
            End With

            Y = gDataGridViewSetting
            ' A general "f0" format is applied to the whole grid first. The column-specific
            ' formats that follow then override it for their columns.
            Y.DataGridViewFormatSetting(Me.DataView, "f0", False, -1, "Format")
            Y.DataGridViewColFormat(Me.DataView, "yyyy/MM/dd", 1, 2)
            Y.DataGridViewColFormat(Me.DataView, "N0", 7, -1)
            Y.DataGridViewColFormat(Me.DataView, "N0", 10, -1)
            Y.DataGridViewColFormat(Me.DataView, "f0", CMoneyAmountFormat, -1)
            Y = Nothing

            With Me.DataView
                ' The ID stays in column 0 for DeleteRecord to read but is hidden from the user.
                ' Freezing column 3 keeps the plan name in view during horizontal scrolling.
                .Columns(0).Visible = False
                .Columns(3).Frozen = True
            End With

        Catch ex As Exception
            MsgBox("資料區刷新時，發生系統錯誤: " & ex.Message, vbExclamation, "刷新錯誤")
        End Try
    End Sub
    ''' <summary>
    ''' DataView and rtbDataView share the data area, and only one of them is visible at a time.
    ''' </summary>
    Sub DataViewTable()
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub
    Sub DataViewText()

        DataView.Visible = False
        rtbDataView.Visible = True

        Try
            ' Builds the text view from the grid's current contents, so it shows whatever
            ' Show_Data last loaded.
            gDataGridViewSetting.GetDailyDisplayTextContent(Me.rtbDataView, Me.DataView, -1, 0)
        Catch ex As Exception
            MsgBox("資料區刷新時，發生系統錯誤: " & ex.Message, vbExclamation, "資料區刷新")
        End Try
    End Sub
    Private Sub Frm_ShouZhiPlan_Mgr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Logs the reload before the grid is shown and filled.
        gModuleUse.Insert(gModuleUse.Get_module_name(Me.Name), "重新載入資料")
        DataViewTable()
        Show_Data()

    End Sub
    Private Sub Frm_ShouZhiPlan_Mgr_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        gModuleUse.Insert(gModuleUse.Get_module_name(Me.Name), "關閉功能")

    End Sub
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub CmdAdd_Click(sender As Object, e As EventArgs) Handles CmdAdd.Click

        ' The add command checks three gates in order: the database file, product registration,
        ' and the user's right to the add form. Any failure shows a warning and stops.
        If (IsOpenAccessFile() = False) Then
            MsgBox("沒有權限，因為資料庫異常,不可刪除資料!!", vbExclamation, "警告!!")
            ' The access file is reset only when the check fails, and the command stops without
            ' opening the form.
            ResetAccessFile()
            Exit Sub
        End If

        If (gProduct.Product_Is_Registration() = False) Then
            MsgBox("本產品尚未註冊，不可使用此功能!!", vbExclamation, "註冊警告")
            Exit Sub
        End If

        If (False = gUserRight.User_Operation_Allowed(Frm_ShouZhiPlan_Add.Name)) Then
            MsgBox("您沒有使用此功能的權限!!", vbExclamation, "權限警告")
            Exit Sub
        End If

        ' The grid is not reloaded after the dialog closes, so new records appear only after
        ' Refresh or the next load.
        ShowFormDialog(Frm_ShouZhiPlan_Add)

    End Sub
    Private Sub CmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click

        If (IsOpenAccessFile() = False) Then
            MsgBox("沒有權限，因為資料庫異常,不可刪除資料!!", vbExclamation, "警告!!")
            ResetAccessFile()
            Exit Sub
        End If

        ' Delete is authorised per command, using the button name plus this form's name, rather
        ' than by form as in CmdAdd.
        If (False = gUserRight.User_Cmd_Operation_Allowed(CmdDelete.Name, Me.Name)) Then
            MsgBox("您沒有使用此功能的權限!!", vbExclamation, "權限警告")
            Exit Sub
        End If

        ' Switching to the grid first makes sure the selection DeleteRecord reads is the one
        ' visible in DataView.
        DataViewTable()
        DeleteRecord()

    End Sub
    Private Sub CmdRefresh_Click(sender As Object, e As EventArgs) Handles CmdRefresh.Click
        DataViewTable()
        Show_Data()
    End Sub

    Private Sub ContextTableView_Click(sender As Object, e As EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub ContextTextView_Click(sender As Object, e As EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    ''' <summary>
    ''' This and the following menu handlers act only on rtbDataView, the text view. Copy, select
    ''' all, magnify, shrink and reformat have no effect on the grid.
    ''' </summary>
    Private Sub ToolStripMenuCopy_Click(sender As Object, e As EventArgs) Handles ToolStripMenuCopy.Click
        rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuSelectAll_Click(sender As Object, e As EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(sender As Object, e As EventArgs) Handles ToolStripMenuMagnify.Click
        rtbMagnify(rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(sender As Object, e As EventArgs) Handles ToolStripMenuShrink.Click
        rtbNarrow(rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(sender As Object, e As EventArgs) Handles ToolStripMenuRecovery.Click
        rtbReformatt(rtbDataView)
    End Sub

End Class
