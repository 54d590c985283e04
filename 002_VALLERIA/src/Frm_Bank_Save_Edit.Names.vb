Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in Frm_Bank_Save_Edit.vb)
    ' and for the program's objects and routines.

#Region "窗口的打开"
    ' 修改的存款编号 (空 = 新增)，即 AccountId
    Private Property iVoXq5MA9w As String
        Get
            Return m_AccountId
        End Get
        Set(ByVal value As String)
            m_AccountId = value
        End Set
    End Property

    ' 打开窗口：加载下拉框；新增时清空输入，修改时读出存款记录
    Private Sub Frm_Bank_Save_Edit_FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            U4oXKkjhG9 = False
            MktX1wchf1 = False
            InnerChangeFlag = False
            LoadAllComboBox()
            U4oXKkjhG9 = True
            MktX1wchf1 = True
            InnerChangeFlag = True
            If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(iVoXq5MA9w) Then
                Text = "新增存款"
                Empty()
                txtCardNo.Enabled = True
                dtpValidDate.Enabled = True
                CmdSaveContinue.Enabled = True
                CmdTranferLiveSave.Enabled = False
                cbVoucherContinueAdd.Visible = True
                cmdDelete.Visible = False
                AcceptButton = CmdSaveContinue
            Else
                Text = "修改存款"
                LoadBankSaveInfo()
                txtCardNo.Enabled = False
                dtpValidDate.Enabled = False
                CmdSaveContinue.Enabled = False
                CmdTranferLiveSave.Enabled = True
                cbVoucherContinueAdd.Visible = False
                cmdDelete.Visible = True
                AcceptButton = CmdSaveClose
            End If
            Disable_Enable_Controls()
            AyHMLXBC5md.SelectTab(0)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ' 重置：按新增或修改重新显示窗口
    Private Sub CmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        Frm_Bank_Save_Edit_FormLoad(sender, e)
    End Sub

    ' 保存存款记录；成功时返回 True
    Private Function zYqMb7R1EG() As Boolean
        Dim cardNo, saveType, savePeriod, principal, yearRate, rateText As Object
        Dim cardId, id, serial, pmt, transferPeriod As Object
        Dim message As String
        Dim parts() As String
        zYqMb7R1EG = False
        Try
            AyHMLXBC5md.SelectTab(0)
            cardNo = Get_Control_Value(j5bML5MfI1P)
            saveType = Get_Control_Value(wCBMxDnAf1o)
            savePeriod = Get_Control_Value(sjvMxEdBMNe)
            principal = Get_Control_Value(r9MMI0A6KmP)
            rateText = Get_Control_Value(cBbMfci0IGy)

            If IsEmptyValue(cardNo) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                j5bML5MfI1P.Focus()
                j5bML5MfI1P.DroppedDown = True
                Exit Function
            End If
            If IsEmptyValue(saveType) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                wCBMxDnAf1o.Focus()
                wCBMxDnAf1o.DroppedDown = True
                Exit Function
            End If
            If IsEmptyValue(savePeriod) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                sjvMxEdBMNe.Focus()
                sjvMxEdBMNe.DroppedDown = True
                Exit Function
            End If
            If IsEmptyValue(principal) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                r9MMI0A6KmP.Focus()
                Exit Function
            End If
            If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.fpXxghNQCRs(r9MMI0A6KmP, 0.0, 10000000000000.0) Then Exit Function
            ' 年利率可写成 0.0275 或 2.75%
            yearRate = rateText
            If Not IsNumeric(yearRate) And Not IsEmptyValue(yearRate) Then
                yearRate = Strings.Left(yearRate, Len(yearRate) - 1)
                If IsNumeric(yearRate) Then yearRate = yearRate / 100
            End If
            If Not IsNumeric(yearRate) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                cBbMfci0IGy.Text = ""
                cBbMfci0IGy.Focus()
                Exit Function
            End If

            If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then Exit Function

            parts = Split(CStr(cardNo), "-")
            cardId = cls_Bank_Card_Info.Get_Bank_Card_Id(parts(UBound(parts)))
            If IsEmptyValue(iVoXq5MA9w) Then
                id = cls_Bank_Save_Info.Get_New_Id()
                serial = cls_Bank_Save_Info.Get_New_Account_Serial(cardId)
            Else
                id = iVoXq5MA9w
                serial = HCAXSoK0vQ
            End If
            pmt = Xf6MI3Fnb5f.Text
            If Not IsNumeric(pmt) Then pmt = 0
            transferPeriod = cls_Bank_Save_Info.Get_Bank_Save_Period(UNYMxB0m47J.Text)
            If Not IsNumeric(transferPeriod) Then transferPeriod = 0
            If Not IsEmptyValue(gU1ML3S919Q.Text) Then
                voucherRelativePath = Copy_Voucher_File(gU1ML3S919Q.Text, CStr(id), XqdMLt4CGeP.Value)
            End If

            ' 按 FieldsBankSave 的顺序，以 "|" 连接
            message = id & "|"
            message &= serial & "|"
            message &= KyKMx38o1ir.Text & "|"
            message &= cardId & "|"
            message &= PqLMxLFDcfI.Text & "|"
            message &= saveType & "|"
            message &= CDbl(principal) & "|"
            message &= pmt & "|"
            message &= yearRate & "|"
            message &= FormatDate(XqdMLt4CGeP.Value, "yyyy-MM-dd") & "|"
            message &= cls_Bank_Save_Info.Get_Bank_Save_Period(savePeriod) & "|"
            message &= PEJMxW2OV6t.Checked & "|"
            message &= transferPeriod & "|"
            message &= eWnMInVsSnc.Text & "|"
            message &= IIf(J5xML2bH97p.Checked, False, True) & "|"
            message &= PUoMLVd2QUV.Text & "|"
            message &= LoginName & "|"
            message &= Format_Date_Time(Now) & "|"
            message &= LoginName & "|"
            message &= Format_Date_Time(Now) & "|"
            message &= FormatDate(UpKMDOvV6Z3.Value, "yyyy-MM-dd") & "|"
            message &= FormatDate(DhUMIlsbsX5.Value, "yyyy-MM-dd") & "|"
            message &= wP3MIIFB64y.Value & "|"
            message &= HgcMIdoj3Zf.Value & "|"
            message &= IIf(IsNumeric(mJPMIRUoJy3.Text), mJPMIRUoJy3.Text, 0) & "|"
            message &= voucherRelativePath

            cls_Bank_Save_Info.Save_Data(TableBankSave, KeyBankSave, FieldsBankSave, message, CStr(id), "", "", True)
            zYqMb7R1EG = True

            If isOpenedFromMainMgr Then
                CallByName(My_Parent_Form, "DataViewTable", CallType.Method)
                CallByName(My_Parent_Form, "GetDataFromDb", CallType.Method)
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Function

    ' 银行卡窗口添加银行卡后刷新银行卡列表
    Public Sub f_Refresh()
        UpdateComboItem()
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.2.vb"
    Private ReadOnly Property txtBillDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property txtVoucherNo As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
    End Property
    Private ReadOnly Property cmbClass As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property cmbVoucherClass As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property txtHandler As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property cmbPayType As System.Windows.Forms.ComboBox
        Get
            Return txtSavePeriod
        End Get
    End Property
    Private ReadOnly Property cmbCurrency As System.Windows.Forms.ComboBox
        Get
            Return txtCoinType
        End Get
    End Property
    Private ReadOnly Property txtPayee As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property txtAmount As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property chkIsAutoAmount As System.Windows.Forms.CheckBox
        Get
            Return cbIsAutoTransferSave
        End Get
    End Property
    Private ReadOnly Property txtAmountUpper As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property
    Private ReadOnly Property chkIsCheck As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
    End Property
    Private ReadOnly Property txtCheckNo As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property txtInvoiceTicketNo As System.Windows.Forms.TextBox
        Get
            Return txtTransferSaveIlluminate
        End Get
    End Property
    Private ReadOnly Property txtSummary As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property mchView_info As System.Windows.Forms.TextBox
        Get
            Return txtCountDown
        End Get
    End Property
    Private ReadOnly Property txtAttachNo As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property cmbSettleMode As System.Windows.Forms.ComboBox
        Get
            Return txtAutoTransferSavePeriod
        End Get
    End Property
    Private ReadOnly Property cmbAccountName As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo_1
        End Get
    End Property

    ' 新的账号 (卡号加序号)
    Private Sub ReGetVoucherNo()
        KFiMsEs9VY()
    End Sub

    Private Sub SetDefaultValues()
        PqLMxLFDcfI.Text = Split(CoinTypeList, "|")(0)
        Save_Type_Changed()
    End Sub

    Private Sub RefreshAmountState()
        MIcMw8CJ28()
    End Sub

    Private Function myIsNotEmpty(ByVal Value As Object) As Boolean
        Return Not IsEmptyValue(Value)
    End Function

    ' 用 M_Sql_Table 中的 SQL 填充下拉框
    Private Sub myLoadComboBox(ByVal ctrl As Object, ByVal SqlName As String, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.MYexgg416mu(ctrl, SqlName, h, m, n, o)
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.3.vb"
    Private ReadOnly Property Lbl_Mode As System.Windows.Forms.Label
        Get
            Return lblPrincipal
        End Get
    End Property
    Private ReadOnly Property Dtp_Open_Date As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property Cmb_Bank As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property Cmb_Account_Type As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property Lbl_Account_No As System.Windows.Forms.Label
        Get
            Return Label233
        End Get
    End Property
    Private ReadOnly Property Txt_Account_No As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
    End Property
    Private ReadOnly Property Txt_Civil_Id As System.Windows.Forms.TextBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property Lbl_Status As System.Windows.Forms.Label
        Get
            Return LabelAccount
        End Get
    End Property
    Private ReadOnly Property Chk_Print As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property
    Private ReadOnly Property Pnl_Edit As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
    End Property
    Private ReadOnly Property Btn_Clear As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
    End Property
    Private ReadOnly Property Btn_Save As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
    End Property
    Private ReadOnly Property Btn_Browse As System.Windows.Forms.Button
        Get
            Return CmdFilePathSelected
        End Get
    End Property
    Private ReadOnly Property Dtp_Start_Date As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property Lbl_Amount_Note As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property
    Private ReadOnly Property Txt_Amount As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property Cmb_Currency As System.Windows.Forms.ComboBox
        Get
            Return txtCoinType
        End Get
    End Property
    Private ReadOnly Property Btn_Update As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
    End Property
    Private ReadOnly Property Txt_Customer_Name As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property Txt_Notes As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property Chk_Active As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
    End Property
    Private ReadOnly Property Txt_Email As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property Txt_Address As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property Txt_Mobile As System.Windows.Forms.TextBox
        Get
            Return txtLimitBank
        End Get
    End Property
    Private ReadOnly Property Txt_Phone As System.Windows.Forms.TextBox
        Get
            Return txtAmtCurrent
        End Get
    End Property
    Private ReadOnly Property Chk_Renew As System.Windows.Forms.CheckBox
        Get
            Return cbIsAutoTransferSave
        End Get
    End Property
    Private ReadOnly Property Dtp_End_Date As System.Windows.Forms.DateTimePicker
        Get
            Return dtpExpireDate
        End Get
    End Property
    Private ReadOnly Property Num_Period As System.Windows.Forms.NumericUpDown
        Get
            Return nudBillDay
        End Get
    End Property
    Private ReadOnly Property Num_Rate As System.Windows.Forms.NumericUpDown
        Get
            Return nudRepaymentDay
        End Get
    End Property
    Private ReadOnly Property Txt_Interest As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property Txt_Voucher_No As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property Pic_Voucher As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
    End Property
    Private ReadOnly Property Cmb_Status As System.Windows.Forms.ComboBox
        Get
            Return txtAutoTransferSavePeriod
        End Get
    End Property
    Private ReadOnly Property Tab_Main As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property

    Private Sub Fill_Combos()
        LoadAllComboBox()
    End Sub

    Private Sub Load_Account_Data()
        LoadBankSaveInfo()
    End Sub

    Private Sub Set_New_Defaults()
        SetDefaultValues()
    End Sub

    Private Sub Refresh_Grid()
        jxRMAkfB83()
    End Sub

    Private Sub Load_Movements()
        Disable_Enable_Controls()
    End Sub

    Private Sub Calc_Balance()
        MIcMw8CJ28()
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.4.vb .. .10.vb"
    Private ReadOnly Property wCBMxDnAf1o As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property XqdMLt4CGeP As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property j5bML5MfI1P As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property KyKMx38o1ir As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
    End Property
    Private ReadOnly Property PqLMxLFDcfI As System.Windows.Forms.ComboBox
        Get
            Return txtCoinType
        End Get
    End Property
    Private ReadOnly Property sjvMxEdBMNe As System.Windows.Forms.ComboBox
        Get
            Return txtSavePeriod
        End Get
    End Property
    Private ReadOnly Property r9MMI0A6KmP As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property Xf6MI3Fnb5f As System.Windows.Forms.TextBox
        Get
            Return txtPmtAmt
        End Get
    End Property
    Private ReadOnly Property cBbMfci0IGy As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property eWnMInVsSnc As System.Windows.Forms.TextBox
        Get
            Return txtTransferSaveIlluminate
        End Get
    End Property
    Private ReadOnly Property PUoMLVd2QUV As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property PEJMxW2OV6t As System.Windows.Forms.CheckBox
        Get
            Return cbIsAutoTransferSave
        End Get
    End Property
    Private ReadOnly Property UNYMxB0m47J As System.Windows.Forms.ComboBox
        Get
            Return txtAutoTransferSavePeriod
        End Get
    End Property
    Private ReadOnly Property abEMxamvEq3 As System.Windows.Forms.Label
        Get
            Return lblAutoTransferSave
        End Get
    End Property
    Private ReadOnly Property J5xML2bH97p As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
    End Property
    Private ReadOnly Property xsAMLg1WA0Z As System.Windows.Forms.TextBox
        Get
            Return txtCreator
        End Get
    End Property
    Private ReadOnly Property SFuML8uWTJj As System.Windows.Forms.TextBox
        Get
            Return txtCreateDate
        End Get
    End Property
    Private ReadOnly Property pdcMLeELVtM As System.Windows.Forms.TextBox
        Get
            Return txtModifier
        End Get
    End Property
    Private ReadOnly Property tloMLI2VGtr As System.Windows.Forms.TextBox
        Get
            Return txtModifyDate
        End Get
    End Property
    Private ReadOnly Property ue1MIodpAf4 As System.Windows.Forms.TextBox
        Get
            Return txtEndDate
        End Get
    End Property
    Private ReadOnly Property UpKMDOvV6Z3 As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property DhUMIlsbsX5 As System.Windows.Forms.DateTimePicker
        Get
            Return dtpExpireDate
        End Get
    End Property
    Private ReadOnly Property wP3MIIFB64y As System.Windows.Forms.NumericUpDown
        Get
            Return nudBillDay
        End Get
    End Property
    Private ReadOnly Property HgcMIdoj3Zf As System.Windows.Forms.NumericUpDown
        Get
            Return nudRepaymentDay
        End Get
    End Property
    Private ReadOnly Property mJPMIRUoJy3 As System.Windows.Forms.TextBox
        Get
            Return txtLimitBank
        End Get
    End Property
    Private ReadOnly Property cAhMIgNYBCK As System.Windows.Forms.TextBox
        Get
            Return txtAmtCurrent
        End Get
    End Property
    Private ReadOnly Property gU1ML3S919Q As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property B7LMbEFo6bs As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
    End Property
    Private ReadOnly Property O9vMxXhm2RV As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo_1
        End Get
    End Property
    Private ReadOnly Property QdHMxmBPkue As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property
    Private ReadOnly Property m2QMLn5EyBx As System.Windows.Forms.TextBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property QX5MI2gP0IL As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property aySMLLxQeHD As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property SRTMLWreNt0 As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property DN5MIt8FteD As System.Windows.Forms.TextBox
        Get
            Return txtCountDown
        End Get
    End Property
    Private ReadOnly Property MYWMbWYlV59 As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property
    Private ReadOnly Property AyHMLXBC5md As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property
    Private ReadOnly Property YTQMx937KrL As System.Windows.Forms.Label
        Get
            Return lblCredit
        End Get
    End Property
    Private ReadOnly Property PSHMxG13oMC As System.Windows.Forms.Label
        Get
            Return lblCredit1
        End Get
    End Property
    Private ReadOnly Property XUoMI8d3JAQ As System.Windows.Forms.Label
        Get
            Return lblCredit2
        End Get
    End Property
    Private ReadOnly Property jv8MIc97YrT As System.Windows.Forms.Label
        Get
            Return lblCredit3
        End Get
    End Property
    Private ReadOnly Property Ft2MIeqlsD6 As System.Windows.Forms.Label
        Get
            Return lblCredit4
        End Get
    End Property
    Private ReadOnly Property VYlMxMjJBFl As System.Windows.Forms.Label
        Get
            Return lblCredit5
        End Get
    End Property
    Private ReadOnly Property uPiMxIZ480c As System.Windows.Forms.Label
        Get
            Return lblDay
        End Get
    End Property
    Private ReadOnly Property AI3Mxdclofu As System.Windows.Forms.Label
        Get
            Return lblDay1
        End Get
    End Property
    Private ReadOnly Property QSvMxVj3FJw As System.Windows.Forms.PictureBox
        Get
            Return btnNumber1
        End Get
    End Property
    Private ReadOnly Property IxXMxh7MdUq As System.Windows.Forms.Label
        Get
            Return lblPrincipal
        End Get
    End Property
    Private ReadOnly Property e3qMZ0vgX95 As System.Windows.Forms.Button
        Get
            Return CmdTranferLiveSave
        End Get
    End Property
    Private ReadOnly Property dpTMIV4HrQk As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterest
        End Get
    End Property
    Private ReadOnly Property amgMI5ahMPL As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
    End Property
    Private ReadOnly Property jtYMIhONqYb As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax
        End Get
    End Property
    Private ReadOnly Property EaMMIEdYeQu As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest
        End Get
    End Property
    Private ReadOnly Property h7TMIiNRQ7C As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV
        End Get
    End Property
    Private ReadOnly Property AU7MIO8dEds As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInFV
        End Get
    End Property
    Private ReadOnly Property McHMIXiTZ2r As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInPrincipal
        End Get
    End Property
    Private ReadOnly Property PtCMbQWieDl As System.Windows.Forms.Button
        Get
            Return cmdDelete
        End Get
    End Property
    Private ReadOnly Property oSYMxlQ7N2D As System.Windows.Forms.LinkLabel
        Get
            Return LinkLabel_Amt
        End Get
    End Property

    Private Class SharedData
        Public Class PublicObjects
            Public Shared ReadOnly Property BankQuery As clsBankSaveInfo
                Get
                    Return BankSaveInfo
                End Get
            End Property

            Public Shared ReadOnly Property BankCardQuery As clsBankCard
                Get
                    Return BankCard
                End Get
            End Property

            Public Shared ReadOnly Property BankWithdrawInfo As clsBankWithdrawInfo
                Get
                    Return cV0f4diHATHKN6iuuF.GlobalDefinitions.BankWithdrawInfo
                End Get
            End Property

            Public Shared ReadOnly Property Database As clsDatabaseLink
                Get
                    Return DatabaseLink
                End Get
            End Property

            Public Shared Property QueryRecordset As Object
                Get
                    Return Rs
                End Get
                Set(ByVal value As Object)
                    Rs = value
                End Set
            End Property
        End Class
    End Class

    Private Class CommonTools
        Public Class CommonFunctions
            Public Shared Function FormatDecimal(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
                Return Modules.CommonFunctions.FormatDecimal(Value, Digits)
            End Function

            Public Shared Function FormatDateText(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
                Return Public_Main.FormatDateText(Value, FormatText)
            End Function

            Public Shared Function GetAbsolutePath(ByVal RelativePath As Object) As Object
                Return ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.qR9xHMZQWao(RelativePath)
            End Function

            Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
                Return Public_Main.IsEmptyValue(Value)
            End Function
        End Class
    End Class

    Private ReadOnly Property cls_Bank_Save_Info As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    Private ReadOnly Property cls_Bank_Card_Info As clsBankCard
        Get
            Return BankCard
        End Get
    End Property

    Private ReadOnly Property cls_DB As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property cls_Member_Info As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    ' 收益 (当前与到期的本息、利息、利息税、收益率)
    Private Sub MIcMw8CJ28()
        Calculate_Profit_Rate()
    End Sub

    ' 保存并继续后，清空本金等，准备录入下一笔
    Private Sub o9IM9gX0GH()
        ju4MPDcsEZ()
    End Sub

    ' 按银行卡刷新存款类型列表
    Private Sub F1eMkDZoSO()
        LoadSaveTypeList()
    End Sub

    ' 存款类型改变：存期与转存期的列表
    Private Sub omCMcmt76r()
        Save_Type_Changed()
    End Sub

    ' 按存款类型与存期取利率
    Private Sub Y9kM7e1UOe()
        Debosit_Amount_Changed()
    End Sub

    ' 信用卡的额度、账单日等项目
    Private Sub i20MTx41ol()
        Disable_Enable_Controls()
    End Sub

    Private Sub eb6MBb7Z0g()
        btnSave_Click()
    End Sub

    ' 按费率重新计算费用
    Private Sub aG7MiqXJoi()
        Calculate_Fee()
    End Sub

    Private Sub vX3M2PwGJ0()
        Frm_Bank_Save_Edit_Load()
    End Sub

    Private Sub jHVMmFZovM()
        MIcMw8CJ28()
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.5.vb"
    Private ReadOnly Property CmBo_Bank_Save_Point As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo_1
        End Get
    End Property
    Private ReadOnly Property CmBo_Bank_Save_Style As System.Windows.Forms.TextBox
        Get
            Return txtAmtCurrent
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_UseMoney_OverView As System.Windows.Forms.TextBox
        Get
            Return txtTransferSaveIlluminate
        End Get
    End Property
    Private ReadOnly Property DTP_Bank_SaveTime As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Summary As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Handler As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Note As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_SaveMoney As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property CmBo_Bank_Save_Member As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Remark As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property TabCtrl_Bank_Save As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property

    Private ReadOnly Property Bank_Withdraw_Info As clsBankWithdrawInfo
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property Member_Info As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property Login_User_Name As String
        Get
            Return LoginName
        End Get
    End Property

    Private Function Format_Time(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

    Private Function Format_Info(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Number(Value, Digits)
    End Function

    ' 所选活期账户的余额
    Private Function Get_Balance_Money() As Double
        Return GetBankAccountValue()
    End Function

    ' 用途说明，接在记录之后
    Private Function Get_Use_Info(ByVal UseText As Object, ByVal Id As Object, ByVal UseDate As Object) As String
        Return CStr(UseText)
    End Function
#End Region

#Region "Frm_Bank_Save_Edit.7.vb"
    Private ReadOnly Property Text_Current_FV As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
    End Property
    Private ReadOnly Property Text_Current_Interest As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterest
        End Get
    End Property
    Private ReadOnly Property Text_Fee_Rate As System.Windows.Forms.TextBox
        Get
            Return txtTaxRate
        End Get
    End Property
    Private ReadOnly Property Text_Current_Fee As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax
        End Get
    End Property
    Private ReadOnly Property Text_Current_Net_Interest As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest
        End Get
    End Property
    Private ReadOnly Property Text_Current_Net As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV
        End Get
    End Property
    Private ReadOnly Property Text_Current_Profit_Rate As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInFV
        End Get
    End Property
    Private ReadOnly Property Text_Current_Year_Rate As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInPrincipal
        End Get
    End Property
    Private ReadOnly Property Text_FV As System.Windows.Forms.TextBox
        Get
            Return txtTotalFV
        End Get
    End Property
    Private ReadOnly Property Text_FV_Interest As System.Windows.Forms.TextBox
        Get
            Return txtTotalInterest
        End Get
    End Property
    Private ReadOnly Property Text_FV_Fee As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax1
        End Get
    End Property
    Private ReadOnly Property Text_FV_Net_Interest As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest1
        End Get
    End Property
    Private ReadOnly Property Text_FV_Net As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV1
        End Get
    End Property
    Private ReadOnly Property Text_FV_Profit_Rate As System.Windows.Forms.TextBox
        Get
            Return txtTotalProfitRateInFV
        End Get
    End Property
    Private ReadOnly Property Text_FV_Year_Rate As System.Windows.Forms.TextBox
        Get
            Return txtTotalProfitRateInPrincipal
        End Get
    End Property
    Private ReadOnly Property Text_Interest_Rate As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property Pick_Start_Time As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property Text_Bank_Save As System.Windows.Forms.ComboBox
        Get
            Return txtSavePeriod
        End Get
    End Property
    Private ReadOnly Property ComboBox_Bank_Adjust As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property Text_Save_Money As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property Text_Adjust_Value As System.Windows.Forms.TextBox
        Get
            Return txtPmtAmt
        End Get
    End Property
#End Region

End Class
