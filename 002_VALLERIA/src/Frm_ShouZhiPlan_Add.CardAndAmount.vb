' Handles the amount, card and event-handling part of a form for adding a plan. Quantity and price
' are multiplied into tb_Amount, whose text change refreshes lb_AmountText. Card text from
' tb_CardData is split into fields: Check_CardData validates the third field when the text
' changes, and Read_CardInfo looks up account and member data when the link is clicked. The
' cardFlag field makes successive link clicks alternate between a lookup and a reset of tb_CardId.
' The other handlers open dropdowns and add forms, write log entries, save the plan and call
' Update_Summary.
Partial Public Class Frm_ShouZhiPlan_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 1 after Read_CardInfo has filled tb_CardId from member data, otherwise 0. Clear_Input,
    ''' tb_CardData_TextChanged and the reset branch of Read_CardInfo set it back to 0, so the next
    ''' link click performs a fresh lookup.
    ''' </summary>
    Private cardFlag As Integer  '刷卡标识

    ''' <summary>
    ''' Check_CardData does nothing while this is False. It is held False while that method clears
    ''' tb_CardData, so the nested TextChanged call returns at once.
    ''' </summary>
    Private readCardEnabled As Boolean
    ''' <summary>
    ''' Text shown for tb_CardId, either as its hover tooltip or at once on click.
    ''' </summary>
    Private helpText As String   '提示帮助信息

    ''' <summary>
    ''' 清空输入框
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Input()
        tb_Input.Text = ""
        tb_Input.Focus()
        ' Resetting cardFlag along with the text makes the next Read_CardInfo call take the lookup
        ' branch.
        Me.tb_CardId.Text = StrRes.Get_String(725252)
        cardFlag = 0
    End Sub
    ''' <summary>
    ''' 读取卡信息
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Read_CardInfo()
        Dim accoutid As Object

        Dim b_cardmsg As Object = tb_CardData.Text

        Try

            Dim b_iscard As Boolean = Is_Empty(b_cardmsg)
            If b_iscard = True Then Exit Sub

            ' A second click after a successful lookup only resets tb_CardId and the flag, so
            ' clicks alternate between lookup and reset.
            If cardFlag = 1 Then
                Me.tb_CardId.Text = StrRes.Get_String(725264)
                cardFlag = 0
            Else
                ' The card id is the third field of the split text. Text with fewer than three
                ' fields throws an index error, which the Catch below reports in a message box.
                Dim cardinfo() As Object = Split(b_cardmsg, StrRes.Get_String(725276))
                Dim cardid As Object = cardinfo(2)
                accoutid = Data_Access.Get_Account_Id(cardid)

                ' b_iscard is reused here to mean "account not found". When In_Db reports no
                ' match, the method exits without changing tb_CardId or cardFlag.
                b_iscard = If(Data_Access.In_Db(StrRes.Get_String(725282), StrRes.Get_String(725318), accoutid), False, True)
                If b_iscard = True Then Exit Sub
                Dim member_msg As String = Data_Access.GetInfo(StrRes.Get_String(725342), StrRes.Get_String(725378), StrRes.Get_String(725402), accoutid)

                ' The seventh field of the member record fills tb_CardId, so the record must split
                ' into at least seven parts.
                Dim infolist() As Object = Split(member_msg, StrRes.Get_String(726122))

                Me.tb_CardId.Text = Get_String_ByCharLen(infolist(6), 4)
                cardFlag = 1
            End If

        Catch ex As Exception
            MsgBox(StrRes.Get_String(726128) & ex.Message, MsgBoxStyle.Exclamation, StrRes.Get_String(726164))
        End Try
    End Sub
    ''' <summary>
    ''' 计算金额
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Calc_Amount()
        Dim b_isnum As Boolean = False
        Dim num As Double
        Dim sl As Object = tb_Quantity.Text
        Dim tf As Object = tb_Price.Text

        ' Either value being non-numeric gives an amount of 0 instead of an error.
        b_isnum = If(IsNumeric(sl) And IsNumeric(tf), True, False)

        If b_isnum = True Then
            ' Both operands are Object holding strings, so late binding converts them to Double.
            ' For example, "3" * "2.5" gives 7.5.
            num = sl * tf
        Else
            num = 0
        End If
        Me.tb_Amount.Text = Get_String_ByCharLen(num, 4)

    End Sub

    ''' <summary>
    ''' 输入卡号
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Check_CardData()
        Try

            Dim b_iscard As Boolean
            Dim b_cardmsg As String

            ' Also stops the recursive call made when tb_CardData is cleared below.
            If readCardEnabled = False Then Exit Sub

            b_cardmsg = tb_CardData.Text
            If Is_Empty(b_cardmsg) Then Exit Sub

            Dim cardinfo() As String = Split(b_cardmsg, StrRes.Get_String(726180))
            b_cardmsg = cardinfo(2)
            b_iscard = Data_Access.isValidCreditCard(b_cardmsg)

            ' Only an invalid card reaches the message and the clearing of the input.
            If b_iscard = True Then Exit Sub

            MsgBox(StrRes.Get_String(726186), MsgBoxStyle.Exclamation, StrRes.Get_String(726238))
            ' The flag is dropped before clearing and restored afterwards, so the TextChanged
            ' raised by the clear is ignored.
            readCardEnabled = False
            tb_CardData.Text = ""
            tb_CardData.Focus()
            readCardEnabled = True

        Catch ex As Exception
            MsgBox(StrRes.Get_String(726254) & ex.Message, MsgBoxStyle.Exclamation, StrRes.Get_String(726290))
        End Try

    End Sub

    ''' <summary>
    ''' 设置控件的提示信息
    ''' </summary>
    ''' <param name="ctrl_to_select"></param>
    ''' <param name="str_about"></param>
    ''' <param name="bln_remember"></param>
    ''' <remarks></remarks>
    Private Sub Set_ToolTip(ByVal ctrl_to_select As Windows.Forms.Control, ByVal str_about As String, ByVal bln_remember As Boolean)
        Try

            Dim tip_help As System.Windows.Forms.ToolTip
            tip_help = Me.ToolTip_Main

            ' Passing False replaces the control's tooltip with empty text instead of removing the
            ' ToolTip.
            If bln_remember Then
                tip_help.SetToolTip(ctrl_to_select, str_about)
            Else
                tip_help.SetToolTip(ctrl_to_select, "")
            End If

            tip_help.Active = True

            ' This only drops the local reference; ToolTip_Main and the text set on it are
            ' unaffected.
            tip_help = Nothing


        Catch ex As Exception
            MsgBox(StrRes.Get_String(726306) & ex.Message, MsgBoxStyle.Exclamation, StrRes.Get_String(726342))
        End Try
    End Sub

    Private Sub Frm_ShouZhiPlan_Add_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The open is logged before Init_Form and Load_Data run.
        Oper_Log.Insert(Oper_Log.Get_module_name(Me.Name), StrRes.Get_String(726358))
        Init_Form()
        Load_Data()
    End Sub

    Private Sub Frm_ShouZhiPlan_Add_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The close is logged before Remove_Form is called for this form.
        Oper_Log.Insert(Oper_Log.Get_module_name(Me.Name), StrRes.Get_String(726366))
        Remove_Form(Me)
    End Sub

    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        ' The summary is recomputed after Clear_Form so it matches the cleared fields.
        Clear_Form()
        Update_Summary()
    End Sub

    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveContinue.Click
        ' The result is not used, so the form stays open whether or not Save_Plan succeeds.
        If Save_Plan() Then
        End If
    End Sub

    Private Sub btn_SaveClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveClose.Click
        ' The form closes only when Save_Plan returns True.
        If Save_Plan() = False Then Exit Sub
        Me.Close()
    End Sub

    Private Sub cb_Type_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOccurFreq.TextChanged
        ' For this one type value, the end date is forced to the start date before the summary is
        ' refreshed.
        If cb_Type.Text = StrRes.Get_String(726374) Then
            dtp_EndDate.Value = dtp_StartDate.Value
        End If
        Update_Summary()
    End Sub

    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub btn_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Load_Data()
    End Sub

    Private Sub cb_Member_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyMember.Click
        Show_DropDown(cb_Member)
    End Sub

    Private Sub cb_Subject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProject.Click
        Show_DropDown(cb_Subject)
    End Sub

    Private Sub cb_Account_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNo.Click
        Show_DropDown(cb_Account)
    End Sub

    Private Sub tb_Code_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.Click
        Show_SelectList(Me, tb_Code, lst_Code, "")
    End Sub

    Private Sub tb_Quantity_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.Enter
        Set_Cursor(Me, tb_Quantity, 0, 0)
    End Sub

    Private Sub tb_Quantity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.Click
        Set_Cursor(Me, tb_Quantity, 0, 0)
    End Sub

    Private Sub tb_Quantity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.Leave
        ' Check_Range runs before Calc_Amount, so any change it makes to the text is what gets
        ' multiplied. Format_Number runs last.
        Check_Range(tb_Quantity, 0, 10000000000.0)
        Calc_Amount()
        Format_Number(tb_Quantity)
    End Sub

    Private Sub tb_CardData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_CardData.TextChanged
        ' Validation runs first, then tb_CardId and cardFlag are reset, so each edit of the card
        ' text discards the result of an earlier lookup.
        Check_CardData()
        Me.tb_CardId.Text = StrRes.Get_String(726384)
        cardFlag = 0
    End Sub

    Private Sub tb_Code_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubjectId.TextChanged
        Dim code As String = tb_Code.Text
        If Is_Empty(code) Then Exit Sub
        ' Only the first two characters choose between On_CodeMatched and On_CodeOther. Empty text
        ' calls neither.
        code = Mid(code, 1, 2)
        If code = StrRes.Get_String(726396) Then
            On_CodeMatched()
        Else
            On_CodeOther()
        End If
    End Sub

    Private Sub cb_Member_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyMember.SelectedIndexChanged
        Update_Summary()
    End Sub

    Private Sub cb_Subject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProject.SelectedIndexChanged
        Update_Summary()
    End Sub

    Private Sub lnk_ReadCard_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Amt.LinkClicked
        Read_CardInfo()
    End Sub

    Private Sub cb_Account_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNo.SelectedIndexChanged
        Update_Summary()
    End Sub

    Private Sub tb_Price_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmt.Leave
        ' Unlike the quantity handler, the price text is not passed to Format_Number.
        Check_Range(tb_Price, 0, 10000000000.0)
        Calc_Amount()
    End Sub

    Private Sub dtp_StartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Update_Summary()
    End Sub

    Private Sub tb_Amount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalAmt.TextChanged
        ' Runs on every amount change, including the writes made by Calc_Amount, so lb_AmountText
        ' always follows tb_Amount.
        Show_Money_Upper(tb_Amount, lb_AmountText)
    End Sub

    Private Sub lnk_AddMember_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFamilyAdd.Click
        My.Forms.Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub lnk_AddSubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSubjectAdd.Click
        My.Forms.Frm_Subject.Open_Add_Form(Me, False)
    End Sub

    Private Sub tb_CardId_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_CardId.MouseEnter
        ' Sets helpText as the hover tooltip each time the mouse enters the control.
        Set_ToolTip(tb_CardId, helpText, True)
    End Sub

    Private Sub tb_CardId_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_CardId.Click
        Try
            Dim tip_help As System.Windows.Forms.ToolTip = Me.ToolTip_Main
            ' Show displays the help immediately on click instead of waiting for the hover delay.
            tip_help.Show(helpText, tb_CardId)
            tip_help = Nothing
        Catch ex As Exception
            MsgBox(StrRes.Get_String(726404) & ex.Message, MsgBoxStyle.Exclamation, StrRes.Get_String(726440))
        End Try
    End Sub

End Class
