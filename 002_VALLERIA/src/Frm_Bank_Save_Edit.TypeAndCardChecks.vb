' Adjusts the bank-save edit form to the chosen save type, card type and entered card numbers.
' Save_Type_Changed rebinds the two period combo boxes and sets the auto-transfer checkbox.
' Debosit_Amount_Changed fills the year rate from BankSaveInfo. Disable_Enable_Controls hides the
' credit-only fields and shows them again for a "信用卡" card number. btnSave_Click checks
' txtAccountNo_1 with isValidCreditCard. The methods share the isCardCheckEnabled flag and
' m_AccountId, whose empty value marks a new record, and card numbers are dash-separated with the
' type in segment 1 and the code in segment 2.
Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Private Sub Save_Type_Changed()

        Try
            Dim Save_Type As String
            Dim Period_List() As Object
            Dim Item_List() As Object
            Dim Kind As String

            Save_Type = txtSaveType.Text

            ' Only "活期" and "整存整取" get the full period lists; any other type, including empty,
            ' gets the short lists. Each list is split on "|", so "a|b" binds two items.
            If Save_Type = "活期" Or Save_Type = "整存整取" Then
                Period_List = Split(SavePeriodList, "|")
                Item_List = Split(TransferSavePeriodList, "|")
            Else
                Period_List = Split(SavePeriodShortList, "|")
                Item_List = Split(TransferSavePeriodShortList, "|")
            End If

            With txtSavePeriod
                .BeginUpdate()
                .DataSource = Period_List
                .EndUpdate()
            End With

            With txtAutoTransferSavePeriod
                .BeginUpdate()
                .DataSource = Item_List
                .EndUpdate()
            End With

            ' The period text is set after the rebinding above, so assigning a new DataSource does
            ' not replace it. For "活期" the checkbox is hidden and forced checked, and the default
            ' period depends on whether the card type is "信用卡".
            If Save_Type = "活期" Then
                cbIsAutoTransferSave.Visible = False
                cbIsAutoTransferSave.Checked = True
                Kind = txtCardType.Text
                If Kind = "信用卡" Then
                    txtSavePeriod.Text = "5年存期"
                Else
                    txtSavePeriod.Text = "1年存期"
                End If
            Else
                ' Other save types show the checkbox and start it unchecked.
                cbIsAutoTransferSave.Visible = True
                cbIsAutoTransferSave.Checked = False
            End If

        Catch ex As Exception
            MsgBox("Save_Type_Changed :" & ex.Message, MsgBoxStyle.Exclamation, "Bank Save Edit")
        End Try

    End Sub

    Private Sub Debosit_Amount_Changed()

        Try
            Dim Period As Object
            Dim Save_Type As Object
            Dim Emp_Interest As String
            Dim Kind As String

            Emp_Interest = ""
            Kind = txtCardType.Text

            ' A "信用卡" card always gets a rate of "0.0" and returns before any rate lookup.
            If Not AppModules.AppFunctions.IsEmptyOrDbNull(Kind) Then
                If Kind = "信用卡" Then
                    txtYearRate.Text = Format(0.0, "0.0")
                    Return
                End If
            End If

            Save_Type = txtSaveType.Text
            Period = txtSavePeriod.Text
            ' The period text goes through Get_Bank_Save_Period, and the result must be numeric
            ' for the lookup. Otherwise Emp_Interest stays "" and the rate box is cleared.
            Period = SharedState.GlobalDefinitions.BankSaveInfo.Get_Bank_Save_Period(Period)

            ' VB's And does not short-circuit, so both tests run, but CInt runs only inside the
            ' block after IsNumeric has passed.
            If Not AppModules.AppFunctions.IsEmptyOrDbNull(Save_Type) And IsNumeric(Period) Then
                '--------------------------------------------------
                Emp_Interest = CStr(SharedState.GlobalDefinitions.BankSaveInfo.getBankRateInPeriod(CStr(Save_Type), CInt(Period)))
            End If

            txtYearRate.Text = Emp_Interest

        Catch ex As Exception
            MsgBox("Debosit_Amount_Changed :" & ex.Message, MsgBoxStyle.Exclamation, "Bank Save Edit")
        End Try

    End Sub

    Private Sub Disable_Enable_Controls()

        Try
            Dim Card_No As Object
            Dim Card_No_Arr() As Object
            Dim Card_Code As Object
            Dim Card_Type As Object
            Dim Sql_Part As Object
            Dim Sql As Object

            ' The credit-only fields are hidden and the label is reset to "本金" first, so a later
            ' branch only has to show them again.
            With Me
                .lblCredit.Visible = False
                .lblCredit1.Visible = False
                .lblCredit2.Visible = False
                .lblCredit3.Visible = False
                .lblCredit4.Visible = False
                .lblCredit5.Visible = False
                .dtpStartDate.Visible = False
                .dtpExpireDate.Visible = False
                .nudBillDay.Visible = False
                .nudRepaymentDay.Visible = False
                .txtLimitBank.Visible = False
                .txtAmtCurrent.Visible = False
                .lblDay.Visible = False
                .lblDay1.Visible = False
                .btnNumber1.Visible = False
                .lblPrincipal.Text = "本金"

                ' Save type and period are re-enabled only for a new record; an existing record
                ' keeps their current state.
                If AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) = True Then
                    .txtSaveType.Enabled = True
                    .txtSavePeriod.Enabled = True
                End If
            End With

            ' The flag is cleared around the reset of txtCardNo below, so any check that reads it
            ' skips while the field is being reset.
            If isCardCheckEnabled = False Then
                Return
            End If

            Card_No = txtCardNo.Text

            If AppModules.AppFunctions.IsEmptyOrDbNull(Card_No) = True Then
                Return
            End If

            ' A number such as "A-信用卡-123" gives type "信用卡" and code "123". Fewer than three
            ' segments raises an index error, which the Catch reports in a message box.
            Card_No_Arr = Split(CStr(Card_No), "-")
            Card_Code = Card_No_Arr(2)
            Card_Type = Card_No_Arr(1)

            ' For a card that is not a credit card, the limit box is cleared only on a new record.
            If Card_Type <> "信用卡" Then
                If AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) = True Then
                    txtLimitBank.Text = ""
                End If
            Else
                ' Single quotes in the code are doubled before the code is put inside the SQL
                ' literal.
                Sql_Part = Replace(CStr(Card_Code), "'", "''") & "'"
                Sql = "select b.Account_Id from M_Bank_Save_Info b, M_Sys_Bank c where b.Card_Id = c.Card_Id and c.Card_No = '" & Sql_Part & ""
                SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(CStr(Sql))

                ' The duplicate warning needs both a returned row and IsEmptyOrDbNull holding for
                ' m_AccountId. Otherwise the fields are shown.
                If Not SharedState.GlobalDefinitions.Rs.EOF And AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) Then
                    ' After the warning, the number is cleared and the focus returns so the user
                    ' can enter another one.
                    MsgBox("<card_exists_message>", MsgBoxStyle.Exclamation, "Bank Save Edit")
                    isCardCheckEnabled = False
                    txtCardNo.Text = ""
                    txtCardNo.Focus()
                    isCardCheckEnabled = True
                Else
                    With Me
                        .lblCredit.Visible = True
                        .lblCredit1.Visible = True
                        .lblCredit2.Visible = True
                        .lblCredit3.Visible = True
                        .lblCredit4.Visible = True
                        .lblCredit5.Visible = True
                        .dtpStartDate.Visible = True
                        .dtpExpireDate.Visible = True
                        .nudBillDay.Visible = True
                        .nudRepaymentDay.Visible = True
                        .txtLimitBank.Visible = True
                        .txtAmtCurrent.Visible = True
                        .btnNumber1.Visible = True
                        .lblDay.Visible = True
                        .lblDay1.Visible = True
                        ' The principal label switches to "已用额度". On a new record, save type and
                        ' period are locked.
                        .lblPrincipal.Text = "已用额度"

                        If AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) = True Then
                            .txtSaveType.Enabled = False
                            .txtSavePeriod.Enabled = False
                        End If
                    End With
                End If
            End If

        Catch ex As Exception
            MsgBox("Disable_Enable_Controls :" & ex.Message, MsgBoxStyle.Exclamation, "Bank Save Edit")
        End Try
    End Sub

    Private Sub btnSave_Click()


        Try

            Dim Emp_Debit_Credit_Card_No As String
            Dim Emp_Debit_Credit_Card_No_Arr() As String
            Dim IsValidCard As Boolean

            ' This exits unless the flag is set and IsEmptyOrDbNull holds for m_AccountId.
            If isCardCheckEnabled = False Or Not AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) Then
                Return
            End If

            Emp_Debit_Credit_Card_No = txtAccountNo_1.Text

            If AppModules.AppFunctions.IsEmptyOrDbNull(Emp_Debit_Credit_Card_No) = True Then
                Return
            End If

            ' The same dash format applies here; only segment 2 is passed to isValidCreditCard.
            Emp_Debit_Credit_Card_No_Arr = Split(Emp_Debit_Credit_Card_No, "-")
            Emp_Debit_Credit_Card_No = Emp_Debit_Credit_Card_No_Arr(2)

            IsValidCard = SharedState.GlobalDefinitions.BankSaveInfo.isValidCreditCard(Emp_Debit_Credit_Card_No)

            If IsValidCard = True Then
                Return
            End If

            ' An invalid card gets a warning, then the field is cleared and refocused, with the
            ' flag toggled off and back on around the clear as in Disable_Enable_Controls.
            MsgBox("<invalid_card_message>", MsgBoxStyle.Exclamation, "Bank Save Edit")
            isCardCheckEnabled = False
            txtAccountNo_1.Text = ""
            txtAccountNo_1.Focus()
            isCardCheckEnabled = True

        Catch ex As Exception
            MsgBox("btnSave_Click :" & ex.Message, MsgBoxStyle.Exclamation, "Bank Save Edit")
        End Try

    End Sub

End Class
