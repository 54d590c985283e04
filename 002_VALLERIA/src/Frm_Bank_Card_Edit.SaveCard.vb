' Validates the bank card edit form, asks the user to confirm, copies an optional voucher file,
' and saves the card as one pipe-delimited record through the shared g_Bank_Card object. Checks
' run in a fixed order. The first check that fails focuses the offending control and leaves
' Save_Data returning False. Whether the record is new or edited depends on whether g_bankCardId
' is empty, which affects the uniqueness, overlap and confirmation steps. After a save, the form
' is reset and, when it was opened from the main manager, the parent form is refreshed through
' late-bound calls.
Imports System.IO

Partial Public Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late-bound reference to the opening form; Save_Data calls its DataViewTable and
    ''' GetDataFromDb methods by name, so that form needs both whenever isOpenedFromMainMgr is set.
    ''' </summary>
    Public My_Parent_Form As Object

    ''' <summary>
    ''' Returns True only when bankCard.Save_Data completes without an exception; every failed
    ''' check, or a No at the confirmation, exits with isSaveSuccess still False.
    ''' </summary>
    Private Function Save_Data() As Boolean

        Dim message As String
        Dim isSaveSuccess As Boolean

        Try

            message = ""
            isSaveSuccess = False

            ' All inputs are read once here, so the checks and the saved record use the same
            ' values.
            Dim tranDate As Object = dtpTran_Date.Value
            Dim cardNo As Object = Get_Field_Value(txtCard_No)
            Dim bankName As Object = Get_Field_Value(cboBank_Name)
            Dim cardHolder As Object = Get_Field_Value(txtCard_Holder)
            Dim bankBranch As Object = Get_Field_Value(txtBank_Branch)
            Dim bankCode As Object = Get_Field_Value(txtBank_Code)
            Dim swiftCode As Object = Get_Field_Value(txtSwift_Code)
            Dim currency As Object = Get_Field_Value(txtCurrency)
            Dim cardType As Object = Get_Field_Value(txtCard_Type)
            Dim member As Object = Get_Field_Value(cboMember)
            Dim remark As Object = Get_Field_Value(txtRemark)
            Dim isDisabled As Object = chkDisabled.Checked
            Dim voucherFile As Object = txtVoucher_File.Text

            ' Shows the first tab before any check can move focus to an input control.
            tabMain.SelectTab(0)

            'Validate Input Form
            If Is_Empty_Value(cardNo) Then

                MsgBox("", MsgBoxStyle.Exclamation, "Information")

                txtCard_No.Text = ""
                txtCard_No.Focus()

                Exit Function

            End If

            ' Card number uniqueness is checked only for new records; when editing, g_bankCardId
            ' is set and this check is skipped.
            If Is_Empty_Value(g_bankCardId) Then

                If Not g_Bank_Card.Check_Field_Value_Is_Unique(TableBank, "Card_No", CStr(cardNo), "", "") Then

                    txtCard_No.Text = ""
                    txtCard_No.Focus()

                    Exit Function

                End If

            End If

            If Is_Empty_Value(bankName) Then

                MsgBox("", MsgBoxStyle.Exclamation, "Information")

                cboBank_Name.Text = ""
                cboBank_Name.Focus()
                cboBank_Name.DroppedDown = True

                Exit Function

            End If

            If Is_Empty_Value(cardHolder) Then

                MsgBox("", MsgBoxStyle.Exclamation, "Information")

                txtCard_Holder.Text = ""
                txtCard_Holder.Focus()

                Exit Function

            End If

            If Is_Empty_Value(bankBranch) Then

                MsgBox("", MsgBoxStyle.Exclamation, "Information")

                txtBank_Branch.Text = ""
                txtBank_Branch.Focus()

                Exit Function

            End If

            If Is_Empty_Value(member) Then

                MsgBox("", MsgBoxStyle.Exclamation, "Information")

                cboMember.Text = ""
                cboMember.Focus()
                cboMember.DroppedDown = True

                Exit Function

            End If

            ' Family member enablement is rechecked only when the member differs from
            ' g_Original_Member, so keeping the existing member skips this call.
            If member <> g_Original_Member Then

                If Not g_Member.isFamilyMemberEnabled(cboMember, CStr(member), "") Then

                    Exit Function

                End If

            End If

            ' The card number and bank name overlap test also runs only for new records.
            If Is_Empty_Value(g_bankCardId) Then

                If g_Bank_Card.Check_Record_Is_Overlap(cardNo, bankName) Then

                    txtCard_No.Text = ""
                    txtCard_No.Focus()

                    Exit Function

                End If

            End If

            ' An empty voucher path means no voucher; a non-empty path must name an existing file,
            ' or the save stops.
            If Not Is_Empty_Value(voucherFile) Then

                If Not File.Exists(CStr(voucherFile)) Then

                    MsgBox("", MsgBoxStyle.Exclamation, "Information")

                    Exit Function

                End If

            End If

            Dim confirmText As String

            If Not Is_Empty_Value(g_bankCardId) Then
                confirmText = ""
            Else
                confirmText = ""
            End If

            If MsgBox(confirmText, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Information") = MsgBoxResult.No Then

                Exit Function

            End If

            Dim bankCard As clsBankCard = g_Bank_Card

            Dim id As Object

            ' Edits reuse the existing id, and new records get one from Get_New_Id; the same id
            ' keys the copied voucher and the saved record.
            If Not Is_Empty_Value(g_bankCardId) Then
                id = g_bankCardId
            Else
                id = bankCard.Get_New_Id()
            End If

            ' The copy happens only after confirmation; with no voucher given, voucherRelativePath
            ' keeps whatever value it already held and is still written as the last field.
            If Not Is_Empty_Value(voucherFile) Then

                voucherRelativePath = Copy_Voucher_File(CStr(voucherFile), CStr(id), CDate(tranDate))

            End If

            ' Fields are joined with | in a fixed order: id, card number, bank, holder, branch,
            ' date, member id, codes, currency, type, enabled flag, remark, two user/time pairs,
            ' voucher path.
            message = id & "|"
            message &= cardNo & "|"
            message &= bankName & "|"
            message &= cardHolder & "|"
            message &= bankBranch & "|"
            message = message & Format_Value(CStr(tranDate), "") & "|"
            message &= g_Member.Get_Member_Id(member) & "|"
            message &= bankCode & "|"
            message &= swiftCode & "|"
            message &= currency & "|"
            message &= cardType & "|"
            ' Stores the inverse of the checkbox: a checked Disabled box writes False, an
            ' unchecked one writes True.
            message &= IIf(isDisabled, False, True) & "|"
            message &= remark & "|"
            ' The login user and current time are written twice, so both user/time pairs get
            ' identical values on every save.
            message = message & g_Login_User & "|"
            message = message & Format_Date_Time(Now) & "|"
            message = message & g_Login_User & "|"
            message = message & Format_Date_Time(Now) & "|"
            message &= voucherRelativePath

            ''Invoke 'Save_Data' Method
            bankCard.Save_Data(TableBank, KeyBank, FieldsBank, message, CStr(id), "", "", True)

            bankCard = Nothing

            isSaveSuccess = True

            ' The inputs are cleared only after a successful save; a failed check leaves them
            ' filled in for correction.
            Reset_Input()

            If isOpenedFromMainMgr Then

                CallByName(My_Parent_Form, "DataViewTable", CallType.Method)
                CallByName(My_Parent_Form, "GetDataFromDb", CallType.Method)

            End If

        Catch ex As Exception
            ' Any exception ends up here, so the function returns False after showing the error
            ' text.
            MsgBox("Error of Save Data: " & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try

        Return isSaveSuccess

    End Function

    Private Sub Frm_Bank_Card_Edit_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Logs the close before handing control back to the main manager.
        g_System_Log.Insert(g_System_Log.Get_module_name(Me.Name), "Closed All Forms")

        BackToMainMgr()

    End Sub

    ''' <summary>
    ''' Redirects focus from this control to the transaction date picker.
    ''' </summary>
    Private Sub udtDate_GotFocus(ByVal sender As Object, ByVal e As EventArgs)

        dtpTran_Date.Focus()

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)

        Save_Record()

    End Sub

End Class
