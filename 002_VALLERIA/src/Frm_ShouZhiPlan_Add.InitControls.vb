' Sets up a plan entry form by resetting its fields, loading its combo boxes and keeping the end
' date and day-count controls in step with the chosen period. CtrlInit resets the flags and
' fields, calls InitOtherCtrl and then Set_dateTimePickerCust, and sets DoSaveFlag only when every
' step succeeds; any exception is shown in a message box instead. InitCombo clears each combo's
' binding before filling it, and the period list comes from splitting one decoded string.
' Set_dateTimePickerCust turns the period text into a year count and derives the end date from the
' start date.
Partial Public Class Frm_ShouZhiPlan_Add
    Inherits System.Windows.Forms.Form

    Dim legalFlag As Boolean
    ''' <summary>
    ''' Kept False while the reset runs and set True only at the end of CtrlInit, so it stays False
    ''' if any step there throws.
    ''' </summary>
    Dim DoSaveFlag As Boolean
    Dim nUnitStatus As Integer

    Private Sub CtrlInit()
        Try
            legalFlag = True
            DoSaveFlag = False

            Me.cmbAccountType.Text = StrDecoder.Decode(721762)

            nUnitStatus = 0

            Me.txtObj.Text = ""

            Me.txtPeriod.Text = StrDecoder.Decode(721774)

            Me.nudNval.Value = 3

            Me.dtpStartdate.Value = Today()

            ' This default is replaced when Set_dateTimePickerCust runs at the end of CtrlInit.
            Me.dtpEnd.Value = DateAdd(DateInterval.Year, 1, Today())

            Me.txtCount.Text = 1

            Me.txtRepresent.Text = ""
            Me.txtRefund.Text = ""
            Me.txtRule.Text = ""

            ' Runs before the four combo texts below are cleared, so those clears apply after
            ' whatever it sets.
            InitOtherCtrl()

            Me.cmbSubject.Text = ""
            Me.cmbFamily.Text = ""
            Me.cmbKind.Text = ""
            Me.cmbMode.Text = ""

            ' The account id found here selects which account number is shown in cmbAccountNo.
            Dim mAccount_Id As String = gAccount.Get_Account_Id(StrDecoder.Decode(721782))

            Me.cmbAccountNo.Text = gBankSave.Get_BankSave_Account_No_Disp(StrDecoder.Decode(721830), mAccount_Id)

            Me.cmbAccountNo.Visible = True
            Me.lblAccountNo.Visible = True
            Me.cmbAccountType.Visible = True

            ' Runs after txtPeriod and dtpStartdate are set, so the end date, the day-count box
            ' and the label follow the default period.
            Set_dateTimePickerCust()

            DoSaveFlag = True
        Catch ex As Exception
            MsgBox(StrDecoder.Decode(721926) & ex.Message, vbExclamation + vbOKOnly, StrDecoder.Decode(721962))
        End Try
    End Sub

    Private Sub LoadComboItems()
        CmbAddstr(Me.cmbSubject, StrDecoder.Decode(721978), False, False, "", True)
        CmbAddstr(Me.cmbFamily, StrDecoder.Decode(722032), False, False, "", True)
        CmbAddstr(Me.cmbMode, StrDecoder.Decode(722080), False, False, "", True)
    End Sub

    ' Refills the member list after the member editor closes.
    Public Sub fun_refresh_all()
        CmbAddstr(Me.cmbFamily, StrDecoder.Decode(722032), False, False, "", True)
    End Sub

    ' Refills the subject list after the subject editor closes.
    Public Sub ShowSubjectMgr()
        CmbAddstr(Me.cmbSubject, StrDecoder.Decode(721978), False, False, "", True)
    End Sub

    Private Sub LoadComboItemsEx()
        CmbAddstr(Me.cmbSubject, StrDecoder.Decode(722144), False, False, "", True)
        CmbAddstr(Me.cmbFamily, StrDecoder.Decode(722198), False, False, "", True)
        CmbAddstr(Me.cmbMode, StrDecoder.Decode(722246), False, False, "", True)
    End Sub

    Private Sub InitCombo()
        Dim arrItems() As Object
        Dim strKindText As String = ""
        Dim strAccountText As String = ""

        With Me
            ' A bound combo's items cannot be changed, so every binding is released before the
            ' lists are reloaded.
            .cmbSubject.DataSource = Nothing
            .cmbFamily.DataSource = Nothing
            .cmbMode.DataSource = Nothing
            .txtPeriod.DataSource = Nothing
            .cmbKind.DataSource = Nothing
            .cmbAccountNo.DataSource = Nothing
        End With

        With Me.txtPeriod
            .BeginUpdate()
            ' Each piece of the decoded text, split on the decoded separator, becomes one period
            ' entry.
            arrItems = Split(StrDecoder.Decode(722310), StrDecoder.Decode(722456))
            .DataSource = arrItems
            .EndUpdate()
        End With

        strKindText = StrDecoder.Decode(722462)
        strAccountText = StrDecoder.Decode(722512)

        CmbSetItems(Me.cmbKind, StrDecoder.Decode(722592), strKindText)
        CmbAddstr(Me.cmbAccountNo, StrDecoder.Decode(722654), True, False, strAccountText, True)
    End Sub

    Sub UpdateComboItem()
        Dim strText As String = ""

        strText = StrDecoder.Decode(722728)

        CmbSetItems(Me.cmbKind, StrDecoder.Decode(722778), strText)

    End Sub

    Private Sub Set_dateTimePickerCust()
        Try
            Dim strPeriod As String = Me.txtPeriod.Text
            ' Any period text that matches no case below keeps one year.
            Dim nYear As Integer = 1

            Select Case strPeriod
                Case StrDecoder.Decode(722840)
                    nYear = 2
                Case StrDecoder.Decode(722850)
                    nYear = 3
                Case StrDecoder.Decode(722860)
                    nYear = 4
                Case StrDecoder.Decode(722870)
                    nYear = 5
                Case StrDecoder.Decode(722880)
                    nYear = 8
                Case StrDecoder.Decode(722890)
                    nYear = 10
            End Select

            Me.dtpEnd.Enabled = True
            ' The end date is the start date plus nYear years, so a period that maps to 5 ends
            ' five years after the start, on the same day and month.
            Me.dtpEnd.Value = DateAdd(DateInterval.Year, nYear, Me.dtpStartdate.Value)

            If strPeriod = StrDecoder.Decode(722902) Then

                ' Only this period shows the day count, and each switch to it resets the count to
                ' 3.
                Me.nudNval.Visible = True
                Me.nudNval.Value = 3
                Me.lblDay.Visible = True

            ElseIf strPeriod = StrDecoder.Decode(722916) Then

                ' For this period the end date equals the start date and is locked.
                Me.nudNval.Visible = False
                Me.lblDay.Visible = False
                Me.dtpEnd.Value = Me.dtpStartdate.Value
                Me.dtpEnd.Enabled = False

            Else

                ' Every other period hides the day count and leaves the derived end date editable.
                Me.nudNval.Visible = False
                Me.lblDay.Visible = False
            End If
        Catch ex As Exception
            MsgBox(StrDecoder.Decode(722926) & ex.Message, vbExclamation + vbOKOnly, StrDecoder.Decode(722962))
        End Try
    End Sub

End Class
