Partial Public Class Frm_Payout_Mgr
    Inherits Form

    Private Function Build_Filter_String() As String
        Dim tmpFilterStr As String
        Dim tmpStartDate As String
        Dim tmpEndDate As String
        Dim tmpStartDays As Integer
        Dim tmpDateRangeFlag As Boolean
        Dim tmpExactMatchFlag As Boolean
        Dim tmpPayoutId As String
        Dim tmpPayoutAmt As String
        Dim tmpSupplierName As String
        Dim tmpAcctRef As String
        Dim tmpDescription As String
        Dim tmpOpCode As String
        Dim tmpMachineId As String
        Dim tmpCheckNum As String

        'get the date range
        tmpStartDate = CStr(Me.dtp_begin_date.Value)
        tmpEndDate = CStr(Me.dtp_end_date.Value)

        tmpPayoutId = Clean_Text(Me.txtb_PayoutId)
        tmpPayoutAmt = Clean_Text(Me.txtb_amount)
        tmpSupplierName = Clean_Text(Me.txtb_supplier_name)
        tmpAcctRef = Clean_Text(Me.txtb_acct_ref)
        tmpDescription = Me.txtb_trans_description.Text
        tmpOpCode = Me.txtb_OpCode.Text
        tmpOpCode = Replace(tmpOpCode, "'", "''")
        tmpMachineId = Me.txtb_machine_number.Text
        tmpCheckNum = Clean_Text(Me.txtb_check_number)

        tmpDateRangeFlag = Me.chkb_date_range.Checked
        tmpExactMatchFlag = Me.chkb_exact_match.Checked

        tmpFilterStr = ""
        Build_Filter_String = ""

        '----------
        'Date range
        If tmpDateRangeFlag = True Then
            tmpStartDays = CInt(DateDiff(DateInterval.Day, CDate(tmpEndDate), CDate(tmpStartDate)))

            If tmpStartDays <= 0 Then
                tmpFilterStr = tmpFilterStr & "(PayoutDate >= #" & Format_Date_Str(tmpStartDate, "MM/dd/yyyy") & "# AND PayoutDate <= #" & Format_Date_Str(tmpEndDate, "MM/dd/yyyy") & "#) AND "
            End If
        End If

        '----------
        If IsNumeric(tmpPayoutId) = True Then
            tmpFilterStr = tmpFilterStr & "(PayoutNum = " & tmpPayoutId & ") AND "
        End If

        '----------
        If IsNumeric(tmpPayoutAmt) = True Then
            tmpFilterStr = tmpFilterStr & "(inputAmount = " & tmpPayoutAmt & ") AND "
        End If

        '----------
        If StrNullOrEmpty(tmpSupplierName) = False Then
            tmpFilterStr &= SQL_Like_Str("SupplierName", tmpSupplierName) & " AND "
        End If

        '----------
        If StrNullOrEmpty(tmpAcctRef) = False Then
            tmpFilterStr &= SQL_Like_Str("AcctRef", tmpAcctRef) & " AND "
        End If

        '----------
        If StrNullOrEmpty(tmpOpCode) = False Then
            If tmpExactMatchFlag = True Then
                tmpFilterStr = tmpFilterStr & "(OpCode = '" & tmpOpCode & "') AND "
            Else
                tmpFilterStr = tmpFilterStr & "(OpCode like '%" & tmpOpCode & "%') AND "
            End If
        End If

        '----------
        If StrNullOrEmpty(tmpMachineId) = False Then
            tmpFilterStr &= "(MachineId = " & MemberObj.Get_Member_Id(tmpMachineId) & ") AND "
        End If

        '----------
        If StrNullOrEmpty(tmpCheckNum) = False Then
            tmpFilterStr &= SQL_Like_Str("CheckNumber", tmpCheckNum) & " AND "
        End If

        '----------
        'remove the trailing AND and add the WHERE
        If StrNullOrEmpty(tmpFilterStr) = False Then
            tmpFilterStr = Strings.Left(tmpFilterStr, Len(tmpFilterStr) - 5)
            tmpFilterStr = " WHERE " & tmpFilterStr
        End If

        Build_Filter_String = tmpFilterStr
    End Function

    Private Sub Clear_Filter_Form()

        With Me
            .dtp_begin_date.Value = DateAdd(DateInterval.Month, -3, Today)
            .dtp_end_date.Value = Today
            .chkb_date_range.Checked = False
            .txtb_PayoutId.Text = ""
            .txtb_amount.Text = ""
            .txtb_supplier_name.Text = ""
            .txtb_acct_ref.Text = ""
            .txtb_OpCode.Text = ""
            .txtb_trans_description.Text = ""
            .chkb_exact_match.Checked = False
            .txtb_machine_number.Text = ""
            .txtb_check_number.Text = ""
        End With

    End Sub


    Public Sub Open_Modify_Form()

        Try

            Dim tmpPayoutGridView As DataGridView
            tmpPayoutGridView = Me.Get_Table_Display

            'if there's no record selected, exit out
            If tmpPayoutGridView.SelectedRows.Count < 1 Then
                MsgBox("Please select a payout to modify.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "No Payout Selected")
                Exit Sub
            End If

            Frm_Payout_Edit.PayoutId = CStr(tmpPayoutGridView.SelectedRows(0).Cells(0).Value)
            Frm_Payout_Edit.MyParentForm = Me

            Show_Singleton(Frm_Payout_Edit)

            tmpPayoutGridView = Nothing
        Catch ex As Exception
            MsgBox("Error trying to open the Edit Form." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Unable To Display Edit Form")
        End Try

    End Sub

    Public Sub Open_Add_Form(ByVal tmpParentForm As Form)

        Try

            'check if the user has permissions to access this window
            If Check_Form_Permissions() = False Then
                MsgBox("You do not have permission to access this window.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Access Denied")
                Log_Permission_Denied()
                Exit Sub
            End If

            If Not UserObj.User_Cmd_Operation_Allowed(Me.btn_Add.Name, Me.Name) Then
                MsgBox("You are not allowed to add a new payout.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Add New Payout Form")
                Exit Sub
            End If

            DataViewTable()

            Frm_Payout_Edit.PayoutId = "" 'no payout num will be assigned
            Frm_Payout_Edit.MyParentForm = tmpParentForm
            Show_Singleton(Frm_Payout_Edit)

        Catch ex As Exception
            MsgBox("Error Trying To Open The Add Form." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Unable To Display Add Form")
        End Try


    End Sub
End Class
