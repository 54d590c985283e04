' Edits one bank card record in either add or edit mode. Init_Card_Form fills the combo lists and
' then picks the mode from m_CardId. In edit mode the card number and validity date are locked and
' Show_Card_Data loads the stored record into the controls. In add mode every field is blanked and
' "save and continue" becomes the default button. Both loading methods catch any exception and
' report it in a message box.
Partial Public Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the card being edited. An empty or DBNull value selects add mode, and any other value
    ''' is the lookup key passed to In_Db and GetInfo.
    ''' </summary>
    Private m_CardId As String

    ''' <summary>
    ''' Member name as it was shown when the record was loaded, kept apart from txtCardPerson, which
    ''' the user may change.
    ''' </summary>
    Private m_Original_Member As String

    Private Sub Clear_Card_Input()
        '清空用于编辑的控件
        txtCardNo.Text = ""
        dtpValidDate.Value = Today
        ' When continuous voucher adding is ticked, the file path, picture and relative path are
        ' kept, so the same voucher carries over to the next card entered.
        If Not cbVoucherContinueAdd.Checked Then
            txtFilePath.Text = ""
            picVoucher.ImageLocation = ""
            voucherRelativePath = ""
        End If
    End Sub

    Private Sub Init_Card_Form()
        Try

            Load_Combo_Lists()

            ' Despite its name, this is True when m_CardId holds a value, which selects edit mode.
            Dim RowNotExists As Boolean = Not AppModules.AppFunctions.IsEmptyOrDbNull(m_CardId)

            If RowNotExists Then
                Text = "修改银行卡"
                dtpValidDate.Enabled = False
                txtCardNo.ReadOnly = True
                CmdSaveContinue.Enabled = False
                CmdReset.Enabled = False
                CmdCardCancel.Enabled = True
                cbVoucherContinueAdd.Checked = False
                cbVoucherContinueAdd.Visible = False
                cmdDelete.Visible = True
                AcceptButton = CmdSaveClose

                Show_Card_Data()

            Else
                With Me
                    .Text = "新增银行卡"
                    .txtBankAddress.Text = ""
                    .txtCardNo.Text = ""
                    .txtCardType.Text = ""
                    .txtBankName.Text = ""
                    .txtBankPhone.Text = ""
                    .txtCardPerson.Text = ""
                    .txtClientPhone.Text = ""
                    .txtOtherInfo.Text = ""
                    .txtWebsite.Text = ""
                    .dtpValidDate.Value = Today
                    .txtRemark.Text = ""
                    .cbIsEnabled.Checked = False
                    .txtCreator.Text = ""
                    .txtCreateDate.Text = ""
                    .txtModifier.Text = ""
                    .txtModifyDate.Text = ""
                    .dtpValidDate.Enabled = True
                    .txtCardNo.ReadOnly = False
                    .txtFilePath.Text = ""
                    .picVoucher.ImageLocation = ""
                    voucherRelativePath = ""
                    .cbVoucherContinueAdd.Checked = False
                    .cbVoucherContinueAdd.Visible = True
                    .cmdDelete.Visible = False
                    .CmdSaveContinue.Enabled = True
                    .CmdReset.Enabled = True
                    .CmdCardCancel.Enabled = False
                    .AcceptButton = .CmdSaveContinue
                End With
            End If

            TabMain.SelectTab(0)
        Catch ex As Exception
            MsgBox("FormShowError" & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

    Private Sub Show_Card_Data()
        Try
            ' flag is True when no record with this key exists, in which case the user is told and
            ' the form closes without loading anything.
            Dim flag As Boolean = Not SharedState.GlobalDefinitions.BankCard.In_Db(TableBank, KeyBank, m_CardId)

            Dim infoStr As String
            Dim infoArr() As Object

            If flag Then
                MsgBox("Message", MsgBoxStyle.Exclamation, "Title")
                Close()
            Else
                Dim Relative_Path As String

                infoStr = SharedState.GlobalDefinitions.BankCard.GetInfo(TableBank, KeyBank, FieldsBank, m_CardId)

                ' GetInfo returns one pipe-separated string. Index 0 is not read, indices 1 to 17
                ' map to the controls below, and too few fields raise an exception that goes to
                ' the Catch block.
                infoArr = Split(infoStr, "|")

                ' The date is assigned first, so if it fails to convert, none of the later fields
                ' are filled.
                dtpValidDate.Value = infoArr(5)
                txtCardNo.Text = infoArr(1)
                txtCardType.Text = infoArr(2)
                txtBankName.Text = infoArr(3)
                txtBankAddress.Text = infoArr(4)
                txtBankPhone.Text = infoArr(7)
                txtWebsite.Text = infoArr(8)
                txtClientPhone.Text = infoArr(9)
                txtOtherInfo.Text = infoArr(10)

                '显示成员姓名
                m_Original_Member = SharedState.GlobalDefinitions.FamilyMember.Get_Member_Name(infoArr(6))
                txtCardPerson.Text = m_Original_Member

                txtRemark.Text = infoArr(12)

                ' The enabled box shows the inverse of stored field 11: a field equal to True
                ' leaves it unchecked and anything else checks it.
                flag = infoArr(11) = True
                If flag Then
                    cbIsEnabled.Checked = False
                Else
                    cbIsEnabled.Checked = True
                End If

                txtCreator.Text = infoArr(13)
                txtCreateDate.Text = infoArr(14)
                txtModifier.Text = infoArr(15)
                txtModifyDate.Text = infoArr(16)
                txtFilePath.Text = ""

                '管理附件
                voucherRelativePath = infoArr(17)

                ' The picture box is given the absolute path, while voucherRelativePath keeps the
                ' stored relative form.
                Relative_Path = SystemRoutines.AppRoutines.GetVoucherAbsolutePath(infoArr(17))

                '管理图片
                picVoucher.ImageLocation = Relative_Path

            End If
        Catch ex As Exception
            MsgBox("CurDataShowError" & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

End Class
