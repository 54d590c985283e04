' Partial form for editing a payout entry that checks a customer card number, looks up the card's
' discount, handles save-and-close, voucher and calculator buttons, and tidies up on close. The
' card combo's TextChanged event runs CheckCardNumber and resets the discount label, and clicking
' the label runs GetCardDiscount, which toggles between the placeholder and the looked-up
' discount. Save buttons go through Me_Form_Init, which saves via pay_edit, and the parent form is
' refreshed only after a successful save. Several read-only properties give descriptive names to
' designer controls such as ComboBox1 and LinkLabel1.
Partial Public Class Frm_Payout_Edit
  Inherits Form

  ''' <summary>
  ''' When this is non-empty, CheckCardNumber skips validation. It is also passed to the voucher
  ''' upload.
  ''' </summary>
  Private KSpdJ1RrcED As String
  '父窗口
  Public My_Parent_Form As Object
  ''' <summary>
  ''' Re-entry guard for CheckCardNumber: validation runs only while this is True.
  ''' </summary>
  Private CardCheckEnabled As Boolean
  ''' <summary>
  ''' 1 while the label shows a looked-up discount and 0 while it shows the ShowBalance placeholder,
  ''' so each label click switches between the two.
  ''' </summary>
  Private DiscountShownFlag As Integer

  Private Sub btn_confirm_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    GetCardDiscount()
  End Sub

  ''' <summary>
  ''' The card text is a "|"-separated string whose third field (index 2) is the account code. For
  ''' "X|Y|A001", the code is "A001". If there are fewer than three fields, the index error is
  ''' caught and shown as a system error.
  ''' </summary>
  Private Sub GetCardDiscount()
    Dim cardNumber = txtCustomerCardNumber.Text
    Try

      If CLM.CLM_String.IsNullOrEmpty(cardNumber) = True Then
        Exit Sub
      End If

      ' A second click while the discount is showing puts the placeholder back instead of querying
      ' again.
      If DiscountShownFlag = 1 Then
        lbl_customer_discount.Text = VALLERIA.KSMessage.messageShow.ShowBalance
        DiscountShownFlag = 0
        Exit Sub
      End If

      Dim tempArray() = Split(cardNumber, "|")

      Dim accountCode = tempArray(2)

      Dim customerDetailId = VALLERIA.KSFrameWork.Common.CommonData.DataBiz.Get_Account_Id(accountCode)
      ' If no sale order refers to this customer, the method returns silently and the label keeps
      ' the placeholder.
      If VALLERIA.KSFrameWork.Common.CommonData.DataBiz.In_Db(VALLERIA.KSFrameWork.Common.CommonData.Constant.SaleOrder, VALLERIA.KSFrameWork.Common.CommonData.Constant.CustomerDetailId, CStr(customerDetailId)) = False Then
        Exit Sub
      End If

      Dim customerInfo As String = VALLERIA.KSFrameWork.Common.CommonData.DataBiz.GetInfo(VALLERIA.KSFrameWork.Common.CommonData.Constant.CustomerInfo, _
                                                                                 VALLERIA.KSFrameWork.Common.CommonData.Constant.CustomerCode, _
                                                                                 VALLERIA.KSFrameWork.Common.CommonData.Constant.CustomerId, _
                                                                                 CStr(customerDetailId))
      Dim infoArray() = Split(customerInfo, "|")

      ' The seventh field (index 6) of the customer info string is shown with 4 decimal places.
      lbl_customer_discount.Text = CStr(CLM.CLM_String.FormatDecimal(infoArray(6), 4))
      DiscountShownFlag = 1
    Catch ex As Exception
      MsgBox(VALLERIA.KSMessage.messageShow.SystemError + ex.Message, MsgBoxStyle.Exclamation, VALLERIA.KSMessage.messageShow.MessageTitle)
    End Try
  End Sub
  Private Sub CheckCardNumber()
    Dim isValid As Boolean
    Dim card_number As String
    Dim cardParts As String()
    Try
      ' Validation is skipped while the guard is off or once KSpdJ1RrcED holds a value.
      If CardCheckEnabled = False Or CLM.CLM_String.IsNullOrEmpty(KSpdJ1RrcED) = False Then
        Exit Sub
      End If
      card_number = txtCustomerCardNumber.Text
      If CLM.CLM_String.IsNullOrEmpty(card_number) = True Then
        Exit Sub
      End If

      cardParts = Split(card_number, "|")
      ' Only the third "|" field is validated, the same field GetCardDiscount uses as the account
      ' code.
      card_number = cardParts(2)
      isValid = VALLERIA.KSFrameWork.Common.CommonData.DataBiz.isValidCreditCard(card_number)
      If isValid = True Then
        Exit Sub
      End If

      MsgBox(VALLERIA.KSMessage.messageShow.CardNumberError, MsgBoxStyle.Exclamation, VALLERIA.KSMessage.messageShow.MessageTitle)
      ' Clearing the text raises TextChanged, which calls this method again. Turning the guard off
      ' first stops that nested call from validating or showing a second message box.
      CardCheckEnabled = False
      txtCustomerCardNumber.Text = ""
      txtCustomerCardNumber.Focus()
      CardCheckEnabled = True
    Catch ex As Exception
      MsgBox(VALLERIA.KSMessage.messageShow.SystemError + ex.Message, MsgBoxStyle.Exclamation, VALLERIA.KSMessage.messageShow.MessageTitle)
      Exit Sub
    End Try
  End Sub
#Region "Form 窗体事件"
  ''' <summary>
  ''' The close is logged and the form history saved before the floating window refreshes and the
  ''' form is removed from the open-forms list.
  ''' </summary>
  Private Sub Frm_Supply_Center_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Dim SFrm_Main_SuspensionWindows As Frm_Main_SuspensionWindow
    VALLERIA.KSFrameWork.Common.CommonData.LogBiz.Insert(VALLERIA.KSFrameWork.Common.CommonData.LogBiz.Get_module_name(Me.Name), VALLERIA.KSFrameWork.Common.CommonData.Constant.Log_Close)
    VALLERIA.KSFrameWork.UIFramework.CommonForm.SaveFormHistory()

    SFrm_Main_SuspensionWindows = VALLERIA.KSFrameWork.Common.FormData.AllForms.Frm_Main_SuspensionWindow

    ' The floating window is refreshed only when visible.
    If SFrm_Main_SuspensionWindows.Visible Then
      SFrm_Main_SuspensionWindows.LunLiudisplayInfo()
    End If

    SFrm_Main_SuspensionWindows = Nothing
    VALLERIA.KSFrameWork.UIFramework.CommonForm.RemoveOpenForm(Me)
  End Sub
  Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
    Me.Close()
  End Sub

  Private Sub Btn_Paint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
    ComonControl()
  End Sub
  ''' <summary>
  ''' Saves, then refreshes the parent, but stays open for further entry and returns focus to the
  ''' account code box.
  ''' </summary>
  Private Sub Btn_Flush_Info_Click(sender As Object, e As EventArgs) Handles Button5.Click
    '更新当前的窗体的信息,首先要看从哪里过来的
    If Me_Form_Init() = False Then
      Exit Sub
    End If

    If My_Parent_Form IsNot Nothing Then
      ' My_Parent_Form is declared As Object, so Flush_Info and Refresh_View are late-bound and
      ' resolved at run time on whatever form was assigned.
      My_Parent_Form.Flush_Info()
      My_Parent_Form.Refresh_View()
    End If
    Input_Account_Code.Focus()

  End Sub


  Private Sub Btn_Focus_Click(sender As Object, e As EventArgs)
    Input_Account_Code.Focus()
  End Sub
#End Region

#Region "Form 数据从父窗体传入事件"
  Private Sub Payout_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    VALLERIA.KSFrameWork.Common.CommonData.LogBiz.Insert(VALLERIA.KSFrameWork.Common.CommonData.LogBiz.Get_module_name(Me.Name), VALLERIA.KSFrameWork.Common.CommonData.Constant.Log_Open)
    ' Runs on every Load, setting filter from PayoutId before the editor is initialized.
    Init_Form_Data()
  End Sub

  Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Button6.Click
    Try
      ' A failed save returns here, so the form stays open and the parent is not refreshed.
      If Me_Form_Init() = False Then
        Exit Sub
      End If
      If My_Parent_Form IsNot Nothing Then
        My_Parent_Form.Flush_Info()
        My_Parent_Form.Refresh_View()
      End If
      Me.Close()
    Catch ex As Exception
      MsgBox(VALLERIA.KSMessage.messageShow.SystemError + ex.Message, MsgBoxStyle.Exclamation, VALLERIA.KSMessage.messageShow.MessageTitle)
      Exit Sub
    End Try
  End Sub

#End Region

#Region "控件事件"
  Private Sub Btn_Select_Payout_Type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Click
    CLM.CLM_String.OpenSelectForm(Me, TextBox5, TextBox11, VALLERIA.KSFrameWork.Common.CommonData.Constant.Payout_Type)
  End Sub

  Private Sub Input_Amount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.Leave
    ' Keeps the amount between 0 and 10,000,000,000. The total is recalculated before the amount
    ' text is reformatted as money.
    CLM.CLM_String.CheckNumberRange(Input_Amount, 0.0, 10000000000.0)
    Calc_Total()
    CLM.CLM_String.FormatMoney(Input_Amount)
  End Sub

  Private Sub Input_Fee_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
    ' The fee gets the same range check and recalculation as the amount, but no money formatting.
    CLM.CLM_String.CheckNumberRange(TextBox1, 0.0, 10000000000.0)
    Calc_Total()
  End Sub

  Private Sub Btn_Refresh_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Bind_Subject()
    Bind_Family_Member()
  End Sub

  Private Sub Btn_Calculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    ' Places the calculator at the selected tab page's offset within the tab control, so it lines
    ' up with the page rather than the tab strip.
    CLM.CLM_String.ShowCalculator(Me, Input_Amount, TabControl_Main.Top + TabControl_Main.SelectedTab.Top, TabControl_Main.Left + TabControl_Main.SelectedTab.Left)
  End Sub

  Private Sub Input_Account_Code_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.Enter
    CLM.CLM_String.SelectAllText(Input_Account_Code)
  End Sub

  Private Sub Input_Subject_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    CLM.CLM_String.SelectAllText(TextBox5)
  End Sub

  Private Sub Input_Remark_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
    CLM.CLM_String.SelectAllText(TextBox3)
  End Sub

  ''' <summary>
  ''' Any edit to the card text revalidates it and resets the discount state, so the next label
  ''' click does a fresh lookup.
  ''' </summary>
  Private Sub txtCustomerCardNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
    CheckCardNumber()
    lbl_customer_discount.Text = VALLERIA.KSMessage.messageShow.ShowBalance
    DiscountShownFlag = 0
  End Sub

  Private Sub Input_Amount_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.DoubleClick
    CLM.CLM_String.ShowCalculator(Me, Input_Amount, TabControl_Main.Top + TabControl_Main.SelectedTab.Top, TabControl_Main.Left + TabControl_Main.SelectedTab.Left)
  End Sub

  Private Sub Combo_Family_Member_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.DropDown
    VALLERIA.KSFrameWork.UIFramework.CommonForm.BindComboTip(ComboBox4, Label10)
  End Sub

  Private Sub Btn_Add_Subject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    VALLERIA.KSFrameWork.Common.FormData.AllForms.Frm_Subject.Open_Add_Form(Me, False)
  End Sub

  Private Sub Btn_Add_Member_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    VALLERIA.KSFrameWork.Common.FormData.AllForms.Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
  End Sub

  Private Sub Btn_Voucher_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    CLM.CLM_String.ClearVoucher(txtFilePath, Label_Voucher_Path, PictureBox_Voucher)
  End Sub

  Private Sub PictureBox_Voucher_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picVoucher.MouseDoubleClick
    CLM.CLM_String.ShowVoucher(Me, PictureBox_Voucher)
  End Sub

  Private Sub Btn_Voucher_Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    ' Passes an empty string in the fourth position, with KSpdJ1RrcED and the voucher path,
    ' preview controls and this form.
    CLM.CLM_String.UploadVoucher(voucherRelativePath, VALLERIA.KSFrameWork.Common.CommonData.Constant.Voucher_Folder, VALLERIA.KSFrameWork.Common.CommonData.Constant.Voucher_Table, "", VALLERIA.KSFrameWork.Common.CommonData.Constant.Voucher_Field, KSpdJ1RrcED, Label_Voucher_Path, PictureBox_Voucher, Me)
  End Sub
#End Region

  ''' <summary>
  ''' Read-only aliases that give descriptive names to designer controls. Each returns the control
  ''' itself.
  ''' </summary>
  Private ReadOnly Property txtCustomerCardNumber() As ComboBox
    Get
      Return ComboBox1
    End Get
  End Property
  Private ReadOnly Property lbl_customer_discount() As LinkLabel
    Get
      Return LinkLabel1
    End Get
  End Property
  Private ReadOnly Property Input_Account_Code() As ComboBox
    Get
      Return ComboBox5
    End Get
  End Property
  Private ReadOnly Property Input_Amount() As TextBox
    Get
      Return txtAmount
    End Get
  End Property
  Private ReadOnly Property TabControl_Main() As TabControl
    Get
      Return TabMain
    End Get
  End Property
  Private ReadOnly Property PictureBox_Voucher() As PictureBox
    Get
      Return picVoucher
    End Get
  End Property
  Private ReadOnly Property Label_Voucher_Path() As TextBox
    Get
      Return txtFilePath
    End Get
  End Property

  ''' <summary>Saves the entry; after a save the subject and budget warnings are checked.</summary>
  Private Function Me_Form_Init() As Boolean
    ' The save result is also the function result. The warning and sum checks run only after a
    ' successful save.
    Me_Form_Init = pay_edit()
    If Me_Form_Init Then
      BtnWarning()
      BtnSumCalAmt()
    End If
  End Function

  Private Sub Init_Form_Data()
    ' filter must be assigned before InitializeEditor runs.
    filter = PayoutId
    InitializeEditor()
  End Sub

  ''' <summary>
  ''' The Paint button clears the form's values.
  ''' </summary>
  Private Sub ComonControl()
    ClearFormValue()
  End Sub

  ''' <summary>
  ''' Bind_Subject and Bind_Family_Member each delegate to a single combo box routine.
  ''' </summary>
  Private Sub Bind_Subject()
    InitComboBoxes()
  End Sub

  Private Sub Bind_Family_Member()
    UpdateComboItem()
  End Sub

  ' 成员编辑窗口关闭后刷新成员下拉框
  Public Sub fun_refresh_all()
    Bind_Family_Member()
  End Sub

  ' 科目编辑窗口关闭后打开科目选择窗口
  Public Sub ShowSubjectMgr()
    ' Opens the same payout type selection as clicking TextBox5, filling TextBox5 and TextBox11.
    CLM.CLM_String.OpenSelectForm(Me, TextBox5, TextBox11, VALLERIA.KSFrameWork.Common.CommonData.Constant.Payout_Type)
  End Sub

  ''' <summary>
  ''' Called by both the amount and fee Leave handlers.
  ''' </summary>
  Private Sub Calc_Total()
    Calc_Amount()
  End Sub
End Class
