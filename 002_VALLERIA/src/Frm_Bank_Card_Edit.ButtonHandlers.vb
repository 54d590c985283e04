' Handles the button and close events of a bank card edit form. Closing it may refresh the parent
' form, then logs the close and saves the form's state. Both save buttons run ValidInput first; on
' success one keeps the form open and the other closes it. The delete routine uses the card number
' in rs_number to remove linked deposit rows, withdrawal rows, their vouchers and finally the
' card, then reloads three manager forms. The voucher buttons pass the form's dialog, label and
' text box to shared helpers.
Imports VALLERIA.Public_Sub
Imports VALLERIA.Public_Var

Partial Public Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Card number that every delete query is keyed on; if it is empty, the delete routine returns
    ''' before asking anything.
    ''' </summary>
    Dim rs_number As String

    Private Sub Frm_Save_Bank_card_Edit_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The parent is refreshed only while the flag is False, and the flag is set back to True
        ' afterwards, so later closes skip the refresh.
        If Not isOpenedFromMainMgr Then
            With Me.My_Parent_Form
                .f_Refresh()
            End With
            isOpenedFromMainMgr = True
        End If

        Log_Helper.Insert(Log_Helper.Get_module_name(Me.Name), "关闭")

        Public_Form.Save_Form_State(Me)
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Save_Button_Click(sender As Object, e As System.EventArgs) Handles CmdSaveContinue.Click
        ' If validation fails the form is left as it is; on success it stays open and focus
        ' returns to the number box.
        If Not ValidInput() Then
            Exit Sub
        Else
            Frm_Save_Bank_card_Edit_Number_Textbox.Focus()
        End If
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Cancel_Button_Click(sender As Object, e As System.EventArgs) Handles CmdSaveClose.Click
        ' Runs the same check as the save-and-continue button, but success closes the form, which
        ' runs the FormClosed handler above.
        If Not ValidInput() Then
            Exit Sub
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Delete_Button_Click(sender As Object, e As System.EventArgs)

        Dim save_ids() As Object
        Dim card_type, card_number, msg As Object
        Dim str_save_ids As String = ""
        Dim str_ids As String = ""
        Dim i As Integer
        Dim save_voucher_ids() As String
        Dim j As Integer
        Dim withdraw_ids() As String
        Dim k As Integer
        Dim s As String

        If IsEmptyValue(rs_number) Then Exit Sub

        card_number = Frm_Save_Bank_card_Edit_Number_Textbox.Text
        card_type = Frm_Save_Bank_card_Edit_Type_Textbox.Text

        msg = "确定要删除这张银行卡吗？"
        msg &= vbCrLf & vbCrLf & "相关的存款、取款记录及凭证也将一并删除。"
        ' Answering No returns before any database work is done.
        If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "删除确认") = MsgBoxResult.No Then Exit Sub

        Try
            ' Gathers the ids of card rows with this number into a comma-terminated list, such as
            ' "3,8,".
            s = "select * from t_bank_card where number='" & Sql_Quote(rs_number) & "'"
            rs = Db_Conn.QueryExt(s)
            Do While Not rs.EOF
                str_save_ids &= rs.Fields("id").Value & ","
                rs.MoveNext()
            Loop
            rs.Close()
            rs = Nothing

            If Not IsEmptyValue(str_save_ids) Then
                ' Dropping the trailing comma turns "3,8," into "3,8", so Split yields exactly two
                ' ids instead of leaving an empty last element.
                str_save_ids = Microsoft.VisualBasic.Left(str_save_ids, Len(str_save_ids) - 1)
                save_ids = Split(str_save_ids, ",")
                For i = 0 To UBound(save_ids)
                    str_ids = ""
                    ' Deposit rows match when the card is either side of the transfer; their
                    ' vouchers are removed while the rows still exist, and only then are the rows
                    ' deleted.
                    s = "select * from t_bank_save where card_id='" & Sql_Quote(save_ids(i)) & "' or rel_card_id='" & Sql_Quote(save_ids(i)) & "'"
                    rs = Db_Conn.QueryExt(s)
                    Do While Not rs.EOF
                        str_ids &= rs.Fields("id").Value & ","
                        rs.MoveNext()
                    Loop
                    rs.Close()
                    rs = Nothing

                    If Not IsEmptyValue(str_ids) Then
                        str_ids = Microsoft.VisualBasic.Left(str_ids, Len(str_ids) - 1)
                        save_voucher_ids = Split(str_ids, ",")
                        For j = 0 To UBound(save_voucher_ids)
                            DeleteVoucher("t_bank_save", "id", "voucher", save_voucher_ids(j), 17)
                        Next
                    End If

                    s = "delete from t_bank_save where card_id='" & Sql_Quote(save_ids(i)) & "' or rel_card_id='" & Sql_Quote(save_ids(i)) & "'"
                    Db_Conn.SqlExt(s)
                Next
            End If

            str_ids = ""
            ' Withdrawals are matched on the card number rather than on the card row id.
            s = "select * from t_bank_withdraw where card_number='" & Sql_Quote(rs_number) & "'"
            rs = Db_Conn.QueryExt(s)
            Do While Not rs.EOF
                str_ids &= rs.Fields("id").Value & ","
                rs.MoveNext()
            Loop
            rs.Close()
            rs = Nothing

            If Not IsEmptyValue(str_ids) Then
                str_ids = Microsoft.VisualBasic.Left(str_ids, Len(str_ids) - 1)
                withdraw_ids = Split(str_ids, ",")
                For k = 0 To UBound(withdraw_ids)
                    DeleteVoucher("t_bank_withdraw", "id", "voucher", withdraw_ids(k), 25)
                Next
            End If

            s = "delete from t_bank_withdraw where card_number='" & Sql_Quote(rs_number) & "'"
            Db_Conn.SqlExt(s)
            ' The card's own voucher is removed before its row is deleted, in the same order as
            ' the deposits and withdrawals.
            DeleteVoucher("t_bank_card", "number", "voucher", rs_number, 17)

            s = "delete from t_bank_card where number='" & Sql_Quote(rs_number) & "'"
            Db_Conn.SqlExt(s)

            MsgBox("银行卡【" & card_type & "】（" & card_number & "）已删除。", MsgBoxStyle.Exclamation, "删除成功")
            Log_Helper.Insert("银行卡", "删除")
            ' After disconnecting, the card, deposit and withdrawal manager forms reload their
            ' data so they no longer show the deleted rows.
            Db_Conn.DbDisconnect()

            My.Forms.Frm_Bank_Card_Mgr.GetDataFromDb()
            My.Forms.Frm_Bank_Save_Mgr.GetDataFromDb()
            My.Forms.Frm_Bank_Withdraw_Mgr.GetDataFromDb()

            Me.Close()
        Catch ex As Exception
            ' Any exception skips the remaining steps and shows its message, and the form stays
            ' open.
            MsgBox("更新数据时发生错误，请确认所有选项都已正确设置。" & vbCrLf & vbCrLf & "以下是错误消息：" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "更新数据失败")
        End Try
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Owner_Add_Button_Click(sender As Object, e As System.EventArgs) Handles CmdFamilyAdd.Click
        My.Forms.Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Voucher_Select_Button_Click(sender As Object, e As System.EventArgs) Handles CmdFilePathSelected.Click
        SelectVoucherFile(Frm_Save_Bank_card_Edit_Voucher_OpenFileDialog, Frm_Save_Bank_card_Edit_Voucher_Label, Frm_Save_Bank_card_Edit_Voucher_Textbox)
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Voucher_Textbox_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picVoucher.MouseClick
        OpenVoucherFile(Me, Frm_Save_Bank_card_Edit_Voucher_Textbox)
    End Sub

    Private Sub Frm_Save_Bank_card_Edit_Voucher_Preview_Button_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Passes the voucher path and the card's table, key and id to the image viewer, together
        ' with the label and text box it may update.
        OpenImageViewer(voucherRelativePath, TableBank, "txtVouchersRelativePath", "", KeyBank, CardId, Frm_Save_Bank_card_Edit_Voucher_Label, Frm_Save_Bank_card_Edit_Voucher_Textbox, Me)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, so O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function Sql_Quote(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

End Class
