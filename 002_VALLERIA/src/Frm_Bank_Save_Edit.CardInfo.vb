' Fills and resets the bank save form's derived fields. Clear_Save_Input blanks the amount inputs
' and then reloads card details through Load_Card_Info and the save type list. Load_Card_Info
' reads a record number from the card box, checks whether a matching record row exists, and
' proposes an account number along with the card's type, owner and bank. Calc_End_Date turns the
' chosen save period into an end date and a countdown. Both loaders do nothing until isComboLoaded
' is true, and they show exceptions in a message box.
Partial Public Class Frm_Bank_Save_Edit
    Inherits Form

    Private isComboLoaded As Boolean
    Private isCodeCheckEnabled As Boolean
    Private isCardCheckEnabled As Boolean
    Private lastAccountNo As String

    Private Sub Clear_Save_Input()

        txtPrincipalAmt.Text = ""
        txtLimitBank.Text = ""
        LabelBigNum.Text = ""

        accountFillFlag = 0

        lastAccountNo = txtAccountNo_1.Text

        If txtCardType.Text = "贷方报销" Or txtCardType.Text = "借方报销" Then
            ' Both check flags end up true after this block, whatever their earlier value.
            isCardCheckEnabled = False
            isCodeCheckEnabled = False
            txtCardNo.Text = ""
            isCardCheckEnabled = True
            isCodeCheckEnabled = True
        End If

        Load_Card_Info()
        LoadSaveTypeList()

        ' When continue-add is checked, the voucher file, image and path carry over to the next
        ' entry.
        If cbVoucherContinueAdd.Checked = False Then
            txtFilePath.Text = ""
            picVoucher.ImageLocation = ""
            voucherRelativePath = ""
        End If

    End Sub

    Private Sub Load_Card_Info()

        Dim lDetype() As Object

        If Not isComboLoaded Then Return

        Try
            With cls_Bank_Save_Info
                Dim lDealDate As Object = txtCardNo.Text
                Dim lDealKind As Object = txtSaveType.Text

                ' If either box is blank, all five display fields are cleared and the query is
                ' skipped.
                If Is_Empty(lDealDate) Or Is_Empty(lDealKind) Then
                    txtAccountNo.Text = ""
                    txtCardType.Text = ""
                    txtPerson.Text = ""
                    txtBankName.Text = ""
                    txtBankAddress.Text = ""
                    Return
                End If

                ' The third "-" field is the record number; with fewer than three fields the index
                ' throws, which lands in the message box below.
                lDetype = Split(CStr(lDealDate), "-")

                ' For card text "X-Y-77", "77" is used both for the card id lookup and for the SQL
                ' filter.
                Dim lRecordNum As Object = lDetype(2)
                Dim lDealCardId As Object = cls_Bank_Card_Info.Get_Bank_Card_Id(lRecordNum)

                ' Quotes are doubled so the value stays inside the quoted literal.
                Dim lSqlKey As Object = Replace(CStr(lRecordNum), "'", "''") & "' and A.Cal_Kind_Id=B.Kind_Id "

                Dim lMainSql As Object
                lMainSql = "  Select A.* From Bank_Record_Info A,Bank_Kind_Info B Where Record_Num ='" & lSqlKey & ""

                Rs = cls_DB.QueryExt(CStr(lMainSql))
                ' EOF is read before closing, because only whether a row exists is used later.
                Dim lEof As Boolean = Rs.EOF
                Rs.Requery()
                Rs.Close()
                Rs = Nothing
                cls_DB.DbDisconnect()

                Dim lNewSerial As Object
                ' A serial is fetched in every case except no match with a blank save type.
                If lEof Then
                    If lDealKind = "" Then
                        lNewSerial = ""
                    Else
                        lNewSerial = .Get_New_Account_Serial(lDealCardId)
                    End If
                Else
                    lNewSerial = .Get_New_Account_Serial(lDealCardId)
                End If

                Dim lCardInfo() As Object
                ' GetInfo returns pipe-separated fields in the requested order, and indexes 0 to 3
                ' below depend on that order.
                lCardInfo = Split(CStr(cls_DB.GetInfo(TableBank, KeyBank, "Card_Type|Member_Id|Bank_Name|Bank_Address", lDealCardId)), "|")

                ' The account number is proposed only while m_AccountId is empty; otherwise the box
                ' keeps its text.
                If Is_Empty(m_AccountId) Then
                    ' For example, record "77" with serial "003" gives "77003".
                    txtAccountNo.Text = CStr(lRecordNum & lNewSerial)
                End If

                txtCardType.Text = CStr(lCardInfo(0))
                txtPerson.Text = CStr(cls_Member_Info.Get_Member_Name(lCardInfo(1)))
                txtBankName.Text = CStr(lCardInfo(2))
                txtBankAddress.Text = CStr(lCardInfo(3))
            End With
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Private Sub Calc_End_Date()
        Dim lPeriod As Integer = 0

        If Not isComboLoaded Then Return

        Try
            Dim vDisp_Save_Period As Object = txtSavePeriod.Text

            If Is_Empty(vDisp_Save_Period) Then Return

            ' A non-numeric period makes CInt throw, which lands in the handler.
            lPeriod = CInt(cls_Bank_Save_Info.Get_Bank_Save_Period(vDisp_Save_Period))

            ' A period of 6 moves the picker's date six months forward.
            Dim lSavePeriod As Object = DateAdd(DateInterval.Month, lPeriod, dtpValidDate.Value)
            Dim lCountDown As Object

            If IsDate(lSavePeriod) Then
                lCountDown = cls_Bank_Save_Info.Get_Count_Down(lSavePeriod)
            Else
                lCountDown = ""
            End If

            txtCountDown.Text = CStr(lCountDown)
            txtEndDate.Text = Format_Date(CStr(lSavePeriod), "")

        Catch ex As Exception

            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub

End Class
