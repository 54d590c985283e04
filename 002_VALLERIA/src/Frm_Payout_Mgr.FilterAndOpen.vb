Partial Public Class Frm_Payout_Mgr
    Inherits Form

    ''' <summary>
    ''' Builds a WHERE clause from the filter controls. Each active condition is added in
    ''' parentheses followed by " AND ", and that trailing text is cut at the end; with no active
    ''' condition the result is an empty string.
    ''' </summary>
    Private Function Build_Filter_String() As String
        Dim tmpFilterStr As String
        Dim tmpStartDate As String
        Dim tmpEndDate As String
        Dim tmpStartDays As Integer
        Dim tmpDateRangeFlag As Boolean
        Dim tmpExactMatchFlag As Boolean
        Dim tmpPayoutId As String
        Dim tmpPayoutAmt As String
        Dim tmpPayoutAmtTo As String
        Dim tmpSupplierName As String
        Dim tmpAcctRef As String
        Dim tmpDescription As String
        Dim tmpOpCode As String
        Dim tmpMachineId As String
        Dim tmpCheckNum As String

        'get the date range
        tmpStartDate = CStr(Me.dtpFrom.Value)
        tmpEndDate = CStr(Me.dtpTo.Value)

        ' Clean_Text trims the text and doubles each single quote, so the value stays inside the
        ' quoted literals below.
        tmpPayoutId = Clean_Text(Me.txtHidden)
        tmpPayoutAmt = Clean_Text(Me.txtTypeFrom)
        tmpPayoutAmtTo = Clean_Text(Me.txtTypeTo)
        tmpSupplierName = Clean_Text(Me.txtShift)
        tmpAcctRef = Clean_Text(Me.txtItem)
        tmpDescription = Me.txtAmount.Text
        ' The operation code comes from txtAmount untrimmed, and only its quotes are doubled.
        tmpOpCode = Me.txtAmount.Text
        tmpOpCode = Replace(tmpOpCode, "'", "''")
        tmpMachineId = Me.cboCustomType.Text
        tmpCheckNum = Clean_Text(Me.cboCurrency)

        tmpDateRangeFlag = Me.chkToDate.Checked
        tmpExactMatchFlag = Me.chkNoOrderNo.Checked

        tmpFilterStr = ""
        Build_Filter_String = ""

        '----------
        'Date range
        If tmpDateRangeFlag = True Then
            ' DateDiff with the end date first gives start minus end in days. A From date 10 days
            ' before To gives -10 and the range is added; a From date 3 days after To gives 3 and
            ' the date filter is dropped.
            tmpStartDays = CInt(DateDiff(DateInterval.Day, CDate(tmpEndDate), CDate(tmpStartDate)))

            If tmpStartDays <= 0 Then
                ' The dates are written as MM/dd/yyyy between # delimiters.
                tmpFilterStr = tmpFilterStr & "(PayoutDate >= #" & Format_Date_Str(tmpStartDate, "MM/dd/yyyy") & "# AND PayoutDate <= #" & Format_Date_Str(tmpEndDate, "MM/dd/yyyy") & "#) AND "
            End If
        End If

        '----------
        If IsNumeric(tmpPayoutId) = True Then
            ' Only numeric text is put in unquoted; any other text drops this condition without a
            ' message.
            tmpFilterStr = tmpFilterStr & "(PayoutNum = " & tmpPayoutId & ") AND "
        End If

        '----------
        If IsNumeric(tmpPayoutAmt) = True Then
            ' Either amount bound can be used alone, and both together give a closed range.
            tmpFilterStr = tmpFilterStr & "(inputAmount >= " & tmpPayoutAmt & ") AND "
        End If

        If IsNumeric(tmpPayoutAmtTo) = True Then
            tmpFilterStr = tmpFilterStr & "(inputAmount <= " & tmpPayoutAmtTo & ") AND "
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
            ' The exact-match box selects "=" instead of a like with % on both sides.
            If tmpExactMatchFlag = True Then
                tmpFilterStr = tmpFilterStr & "(OpCode = '" & tmpOpCode & "') AND "
            Else
                tmpFilterStr = tmpFilterStr & "(OpCode like '%" & tmpOpCode & "%') AND "
            End If
        End If

        '----------
        If StrNullOrEmpty(tmpMachineId) = False Then
            ' The member name is turned into an id with Get_Member_Id and compared without quotes.
            tmpFilterStr &= "(MachineId = " & MemberObj.Get_Member_Id(tmpMachineId) & ") AND "
        End If

        '----------
        If StrNullOrEmpty(tmpCheckNum) = False Then
            tmpFilterStr &= SQL_Like_Str("CheckNumber", tmpCheckNum) & " AND "
        End If

        '----------
        'remove the trailing AND and add the WHERE
        If StrNullOrEmpty(tmpFilterStr) = False Then
            ' This cuts the last five characters, " AND ". For example, "(PayoutNum = 7) AND "
            ' becomes " WHERE (PayoutNum = 7)".
            tmpFilterStr = Strings.Left(tmpFilterStr, Len(tmpFilterStr) - 5)
            tmpFilterStr = " WHERE " & tmpFilterStr
        End If

        Build_Filter_String = tmpFilterStr
    End Function

    Private Sub Clear_Filter_Form()

        With Me
            ' The date range is reset to the three months up to today and left switched off.
            .dtpFrom.Value = DateAdd(DateInterval.Month, -3, Today)
            .dtpTo.Value = Today
            .chkToDate.Checked = False
            .txtHidden.Text = ""
            .txtTypeFrom.Text = ""
            .txtShift.Text = ""
            .txtItem.Text = ""
            .txtAmount.Text = ""
            .txtAmount.Text = ""
            .chkNoOrderNo.Checked = False
            .cboCustomType.Text = ""
            .cboCurrency.Text = ""
        End With

    End Sub


    ''' <summary>
    ''' Sets PayoutId from column 0 of the selected row and MyParentForm on the default
    ''' Frm_Payout_Edit instance, then shows it.
    ''' </summary>
    Public Sub Open_Modify_Form()

        Try

            Dim tmpPayoutGridView As DataGridView
            tmpPayoutGridView = Me.dgvPayout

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

    ''' <summary>
    ''' Two checks run in turn: access to the window, which logs a refusal, then the add command
    ''' tied to mnuFileUpdate, which does not. The grid view is then shown, and an empty PayoutId
    ''' opens the edit form for a new record.
    ''' </summary>
    Public Sub Open_Add_Form(ByVal tmpParentForm As Form)

        Try

            'check if the user has permissions to access this window
            If Check_Form_Permissions() = False Then
                MsgBox("You do not have permission to access this window.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Access Denied")
                Log_Permission_Denied()
                Exit Sub
            End If

            If Not UserObj.User_Cmd_Operation_Allowed(Me.mnuFileUpdate.Name, Me.Name) Then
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

    ''' <summary>
    ''' Taken from UserInfo and FamilyMember when the form is constructed.
    ''' </summary>
    Private UserObj As clsUserInfo = UserInfo
    Private MemberObj As clsFamilyMember = FamilyMember

    Private Function Clean_Text(ByVal ctrl As Control) As String
        Return Replace(Trim(ctrl.Text), "'", "''")
    End Function

    Private Function StrNullOrEmpty(ByVal value As Object) As Boolean
        Return IsEmptyValue(value)
    End Function

    ''' <summary>
    ''' The value goes between % signs as it is given, so callers pass text with its quotes already
    ''' doubled, as Clean_Text returns.
    ''' </summary>
    Private Function SQL_Like_Str(ByVal fieldName As String, ByVal value As String) As String
        Return "(" & fieldName & " like '%" & value & "%')"
    End Function

    Private Function Check_Form_Permissions() As Boolean
        Return User_Operation_Allowed(Me.Name)
    End Function

    Private Sub Log_Permission_Denied()
        SystemLogRecord.Insert(SystemLogRecord.Get_module_name(Me.Name), "没有权限")
    End Sub

    ''' <summary>
    ''' Delegates to ShowFormModalOrModeless.
    ''' </summary>
    Private Sub Show_Singleton(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
    End Sub
End Class
