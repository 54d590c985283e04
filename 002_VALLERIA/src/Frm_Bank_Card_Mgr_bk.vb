' Supports a bank card management form: one function turns the filter controls into a condition
' string, one clears those controls, and two open the shared card edit form to change or add a
' card. The condition text starts empty and grows by one fragment for each filled control, in the
' order of the checks below. The modify path first runs a query through the shared recordset and
' connection globals and releases them before the edit form appears. The add path checks login and
' a per-button permission first. Both give the edit form a card id and a parent form before
' showing it.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management

Partial Public Class Frm_Bank_Card_Mgr
    Inherits Form

    ''' <summary>
    ''' Returns an empty string when no filter applies; otherwise it returns a prefix followed by
    ''' every fragment that was added.
    ''' </summary>
    Private Function SearchFromCondition() As String
        Dim strSQL, mClinicId, mCardId, mCity, mUseBank, mName, mUseCard, mCardMgrCharge As Object
        Dim startDate, endDate As Object
        Dim isCardInUse As Boolean
        startDate = dtpStartDate.Value
        endDate = dtpEndDate.Value
        mCardId = GetTrimmedText(txtCardNo)
        mCardMgrCharge = txtMgrFeeItem.Text
        mName = GetTrimmedText(txtUseName)
        mCity = GetTrimmedText(txtCity)
        mUseBank = txtUseBank.Text
        mUseCard = cboUseCard.Text
        mClinicId = GetTrimmedText(txtClinicNo)
        Dim isNeedPeriod As Boolean = chkPeriod.Checked
        strSQL = ""
        SearchFromCondition = ""
        If isNeedPeriod = True Then
            ' DateDiff counts days from the end date to the start date, so the period fragment is
            ' added only when the start is on or before the end. For example, start on the 1st and
            ' end on the 5th gives -4, so it is added; start on the 6th gives 1, so the period is
            ' skipped without any message.
            If Microsoft.VisualBasic.DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(endDate), CDate(startDate), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1) <= 0 Then
                strSQL &= DecryptString(279168) & FormatValue(startDate, DecryptString(279198)) & DecryptString(279222) & FormatValue(endDate, DecryptString(279264)) & DecryptString(279288)
            End If
        End If
        If Not IsEmptyValue(mCardId) Then
            strSQL &= BuildCondition(DecryptString(279304), mCardId) & DecryptString(279322)
        End If
        If Not IsEmptyValue(mCardMgrCharge) Then
            ' Single quotes are doubled here and for the bank field, because these two values are
            ' inserted without BuildCondition.
            strSQL &= DecryptString(279336) & Replace(mCardMgrCharge, "'", "''") & DecryptString(279362)
        End If
        If Not IsEmptyValue(mName) Then
            strSQL &= BuildCondition(DecryptString(279378), mName) & DecryptString(279400)
        End If
        If Not IsEmptyValue(mCity) Then
            strSQL &= BuildCondition(DecryptString(279414), mCity) & DecryptString(279442)
        End If
        If Not IsEmptyValue(mUseBank) Then
            strSQL &= DecryptString(279456) & Replace(mUseBank, "'", "''") & DecryptString(279512)
        End If
        If Not IsEmptyValue(mUseCard) Then
            ' Only an exact match with the one combo value sets the flag; any other non-empty text
            ' filters for False. The Boolean is then concatenated as its text form.
            If mUseCard = DecryptString(279528) Then
                isCardInUse = True
            Else
                isCardInUse = False
            End If
            strSQL &= DecryptString(279536) & isCardInUse & DecryptString(279586)
        End If
        If Not IsEmptyValue(mClinicId) Then
            strSQL &= BuildCondition(DecryptString(279600), mClinicId) & DecryptString(279638)
        End If
        If Not IsEmptyValue(strSQL) Then
            ' Every fragment above ends with a suffix; cutting five characters removes the tail
            ' left by the last one before the prefix goes in front.
            strSQL = Strings.Left(strSQL, Len(strSQL) - 5)
            strSQL = DecryptString(279652) & strSQL
        End If
        SearchFromCondition = strSQL
    End Function

    Private Sub ClearCardMgrForm()
        With Me
            .cboUseCard.Text = ""
            .txtClinicNo.Text = ""
            .txtCity.Text = ""
            .txtUseName.Text = ""
            .txtCardNo.Text = ""
            .txtUseBank.Text = ""
            .txtMgrFeeItem.Text = ""
            .chkPeriod.Checked = False
        End With
    End Sub

    Public Sub Open_Modify_Form()
        Dim bErr As Boolean

        Dim strsql, selectedCardId As String
        Try
            Dim selectedDgv = DataView
            ' Without a selected row nothing runs; otherwise the first cell of the first selected
            ' row is taken as the card id.
            If selectedDgv.SelectedRows.Count < 1 Then
                MsgBox(DecryptString(279670), MsgBoxStyle.Exclamation, DecryptString(279694))
                Exit Sub
            End If
            bErr = False
            selectedCardId = selectedDgv.SelectedRows(0).Cells(0).Value
            strsql = DecryptString(279710) + Replace(selectedCardId, "'", "''") + DecryptString(279832)
            DataAccess.DbGlobals.Rs = DataAccess.DbGlobals.Db.QueryExt(strsql)
            ' Any row returned by the check query blocks editing with a message; only an empty
            ' result lets the edit form open.
            If Not DataAccess.DbGlobals.Rs.EOF Then
                bErr = True
            End If
            ' The shared recordset and connection are released here, before either the message or
            ' the form, so later code finds them cleared.
            DataAccess.DbGlobals.Rs.Close()
            DataAccess.DbGlobals.Rs = Nothing
            DataAccess.DbGlobals.Db.DbDisconnect()
            If bErr = True Then
                MsgBox(DecryptString(279838), MsgBoxStyle.Exclamation, DecryptString(279868))
                Exit Sub
            End If
            ' The id and this form as parent are both set before the edit form is shown.
            My.Forms.Frm_Bank_Card_Edit.CardId = selectedCardId
            My.Forms.Frm_Bank_Card_Edit.MyParentForm = Me
            UiHelpers.FormHelper.ShowChildForm(My.Forms.Frm_Bank_Card_Edit)
            selectedDgv = Nothing
        Catch ex As Exception
            ' Any exception is reported with its message rather than passed on.
            MsgBox(DecryptString(279884) + ex.Message, MsgBoxStyle.Exclamation, DecryptString(279920))
        End Try
    End Sub

    Public Sub Open_Add_Form(ByVal tmpParentForm As Form, Optional ByVal isOpenedFromMe As Boolean = True)
        Try
            ' Login is checked before permission; a user who is not logged in gets the login form
            ' and the edit form does not open.
            If IsUserLoggedIn() <> True Then
                MsgBox(DecryptString(279936), MsgBoxStyle.Exclamation, DecryptString(279992))
                ShowLoginForm()
                Exit Sub
            End If
            If DataAccess.DbGlobals.CurrentUser.User_Cmd_Operation_Allowed(Me.btnAdd.Name, Me.Name) <> True Then 'also verify if the user has been allowed the right
                MsgBox(DecryptString(280008), MsgBoxStyle.Exclamation, DecryptString(280038))
                Exit Sub
            End If
            With My.Forms.Frm_Bank_Card_Edit
                'do not pass any value of cardid, so that one parameter is passed
                .CardId = ""
                .MyParentForm = tmpParentForm
                ' Only when the manager itself is the caller does DataViewTable run first, and the
                ' edit form's flag records which kind of caller opened it.
                If isOpenedFromMe = True Then
                    DataViewTable()
                    .isOpenedFromMainMgr = True
                Else
                    .isOpenedFromMainMgr = False
                End If
            End With
            UiHelpers.FormHelper.ShowChildForm(My.Forms.Frm_Bank_Card_Edit)
        Catch ex As Exception
            ' Failures are shown in a message box here too, so the caller never sees an exception.
            MsgBox(DecryptString(280054) + ex.Message, MsgBoxStyle.Exclamation, DecryptString(280090))
        End Try
    End Sub

End Class
