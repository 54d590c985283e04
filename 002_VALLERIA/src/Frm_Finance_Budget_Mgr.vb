' Loads names from a query into the Cbx_BudgetItem combo box, resets the search criteria before
' reloading data, and builds a filter string from a value read from Dgv_ItemSelect. The load uses
' the shared PubRs recordset and PubDb connection. After reading, it closes the recordset, clears
' PubRs and disconnects. Its Finally block does the same only while PubRs is still set.
Partial Public Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub LoadBudgetItemList()
        Dim SplitObjList As Object()
        Dim alltemp As String
        Dim SplitChar As String
        Dim StrSql As String
        Try
            Dim ValueCbx As System.Windows.Forms.ComboBox = Cbx_BudgetItem

            alltemp = ""
            SplitChar = ""
            StrSql = ""
            ' The result goes into the shared PubRs, which the Finally block checks to decide
            ' whether cleanup is still needed.
            PubRs = PubDb.QueryExt(StrSql)

            ' With no rows, the combo box is still rebound, so items from an earlier load are
            ' replaced.
            If PubRs.EOF Then
                SplitObjList = Split("", SplitChar)
                With ValueCbx
                    .BeginUpdate()
                    .DataSource = SplitObjList
                    .EndUpdate()
                End With
                Exit Sub
            End If

            Do While Not PubRs.EOF
                ' Each row's first field is appended after the separator, so the joined string
                ' begins with the separator.
                alltemp = alltemp & (SplitChar & PubRs.Fields(0).Value)
                PubRs.MoveNext()
            Loop
            PubRs.Close()
            ' Clearing PubRs here keeps the Finally block from closing and disconnecting a second
            ' time.
            PubRs = Nothing
            PubDb.DbDisconnect()

            SplitObjList = Split(alltemp, SplitChar)
            With ValueCbx
                .BeginUpdate()
                .DataSource = SplitObjList
                .EndUpdate()
            End With
        Catch ex As Exception
            MsgBox("查询数据时出错！" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "提示")
        Finally
            ' This is reached after an error or the early exit, when the loop path has not already
            ' cleared PubRs.
            If PubRs IsNot Nothing Then
                PubRs.Close()
                PubRs = Nothing
                PubDb.DbDisconnect()
            End If
        End Try
    End Sub

    ' 4.清除查询条件
    Private Sub ClearQueryValue()
        With Me
            ' The default range runs from six months before today through today.
            .Dtp_BgtCreateDate.Value = DateAdd(DateInterval.Month, -6, Today)
            .Dtp_BgtCraeteDate_1.Value = Today
            .rdi_notDelete.Checked = True
            .Cbx_Budget_type.Checked = False
            .Cbx_Budget_state.Checked = False
            .tbx_BugetCreater.Text = ""
            .tbx_Budget_Title.Text = ""
            .tbx_ItemCode.Text = ""
            .Cbx_ApplyDept.Text = ""
            .tbx_Budget_No.Text = ""
            .Cbx_BudgetItem.Text = ""
            .tbx_Remark.Text = ""
            .Lbl_Budget_state.Visible = False
            .Dgv_ItemSelect.Visible = True
            .Cmd_Edit.Enabled = False
            .Cmd_Delete.Enabled = False
            .Cmd_Export.Enabled = False
        End With

        ' The reload comes last, so it runs with the criteria just cleared.
        GetDataFromDb()
    End Sub

    Private Function GetItemFilter() As Object
        Dim SplitObjList As Object()
        Dim strMid As Object
        Dim strValue1 As Object
        Dim SelCtrl As Object
        Dim strResult As Object
        Dim strTail As Object
        Dim strHead As Object
        Dim strValue0 As Object
        Dim strQuote As Object
        Dim RetInfo As Object
        Dim IsEmpty As Boolean

        strQuote = ""
        strTail = ""
        strHead = ""
        strMid = ""
        SelCtrl = Dgv_ItemSelect
        With PubDgvSetting
            RetInfo = .Get_return_info(SelCtrl, 4)
            ' An empty return value becomes an empty string, so CStr and Split receive text.
            IsEmpty = IsEmptyValue(RetInfo)
            If IsEmpty Then
                RetInfo = ""
            End If
            SplitObjList = Split(CStr(RetInfo), "")
            strValue0 = SplitObjList(0)
            ' If the split gives a single piece, the second value falls back to empty instead of
            ' indexing past the array.
            strValue1 = If(SplitObjList.Length > 1, SplitObjList(1), "")
        End With
        strResult = strHead & strValue0 & strQuote
        ' The second value passes through FmtValue with argument 4 before being joined to the
        ' pieces set above.
        strResult = strResult & strMid & FmtValue(strValue1, 4)
        strResult = strResult & strTail
        GetItemFilter = strResult
    End Function

End Class
