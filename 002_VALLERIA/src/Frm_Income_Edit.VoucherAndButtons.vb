' Drives the income entry edit form: it fetches a voucher code for the chosen subject, works out
' the amount from quantity and unit price, saves or closes the entry, and picks or shows a voucher
' image. Read-only properties give the designer controls the names the handlers use, and some
' controls have two names: LabelVoucherCode and LblCurrentPage both return LinkLabel1, and
' LblMoneyUpper and LabKnowledge both return lb_Conduct. The amount path runs from leaving the
' quantity or price box, to MoneyHandle writing LblMoney, to that box's TextChanged filling the
' upper-case amount. 是否凭证编码 is shared by Load, Clear_Voucher and GetBillcode, and tells
' GetBillcode whether to fetch a code or reset the label.
Option Strict Off
Option Explicit On

Imports System.Management
Imports ADODB
Imports VALLERIA.JyFunction
Partial Public Class Frm_Income_Edit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Passed as the record id to Upload_Voucher.
    ''' </summary>
    Private Lngid As String
    '凭证路径
    '父窗体
    '是否凭证编码：是=1，不是=0
    Private 是否凭证编码 As Integer


    ''' <summary>
    ''' Resets the voucher code label and flag, but clears the image path and picture only when
    ''' PicCloseEvidence is unchecked, so a checked box carries the same image over to the next
    ''' entry.
    ''' </summary>
    Private Sub Clear_Voucher()
        TextBox2.Text = ""
        LabelVoucherCode.Text = "收支凭证编码已关闭，不能获取收支凭证编号"
        是否凭证编码 = 0
        If Not PicCloseEvidence.Checked Then
            TextVoucherPath.Text = ""
            PicVoucher.ImageLocation = ""
            voucherRelativePath = ""
        End If
    End Sub

    ''' <summary>
    ''' 金额处理
    ''' </summary>
    Private Sub MoneyHandle()
        ' Declared as Object so IsNumeric and the late-bound multiply work straight on the box
        ' text, which relies on Option Strict Off.
        Dim Price, Num As Object
        Dim Money As Double

        '获取数量
        Num = TextNum.Text
        '获取单价
        Price = TextBoxUnitPrice.Text

        ' Both texts must be numeric, otherwise the amount is 0. For example, "3" and "2.5" give
        ' 7.5, while an empty price gives 0.
        If IsNumeric(Num) And IsNumeric(Price) Then
            '乘以单价
            Money = Num * Price
        Else
            Money = 0
        End If

        ' Writing here raises LblMoney_TextChanged, which refreshes the upper-case amount label.
        LblMoney.Text = CStr(七位小数(Money, 4))

    End Sub

    ''' <summary>
    ''' 通过查询,获取凭证编号
    ''' </summary>
    Private Sub GetBillcode()
        ' Splits the subject combo text on "------" and takes the third part as the subject name.
        ' It looks up that subject's id, checks that the id exists in the subject table, then
        ' splits the stored info on "--" and shows its seventh field with 4 digits. For example,
        ' "a------b------Food" gives the subject "Food".
        Dim Account_Id As Object
        Dim 科目信息数组() As Object
        Dim 科目 As Object
        Dim 科目信息 As String
        Dim 科目数组() As Object
        Dim AddTemp As Object = TextVoice.Text '科目

        Try
            ' An empty subject box leaves the label and the flag untouched.
            If Is_Empty(AddTemp) Then Exit Sub

            ' A second call after a successful lookup only resets the label and flag, so repeated
            ' clicks on the link switch between showing the code and the reset text.
            If 是否凭证编码 = 1 Then
                LabelVoucherCode.Text = "收支凭证编码已关闭，不能获取收支凭证编号"
                是否凭证编码 = 0
            Else
                科目数组 = Split(CStr(AddTemp), "------")
                科目 = 科目数组(2)
                ' If the text has fewer than three parts, indexing raises an exception that the
                ' Catch below turns into a message box.
                Account_Id = ContechDataset2.Get_Account_Id(科目)

                ' An unknown id exits quietly, keeping the previous label text and flag.
                If Not ContechDataset2.In_Db("编号", "科目表", CStr(Account_Id)) Then Exit Sub

                科目信息 = ContechDataset2.GetInfo("编号", "科目表", "科目名称", CStr(Account_Id))
                科目信息数组 = Split(科目信息, "--")
                LabelVoucherCode.Text = CStr(七位小数(科目信息数组(6), 4))
                是否凭证编码 = 1
            End If

        Catch ex As Exception
            MsgBox("处理失败" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub Frm_Income_Edit_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The close is logged before the form's controls are disposed.
        Operate_Log.Insert(Operate_Log.Get_module_name(Me.Name), "关闭")

        Unregister_From_Event(Me)
    End Sub

    ''' <summary>
    ''' 返回
    ''' </summary>
    Private Sub Backbtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_JiQiao.Click
        Me.Close()
    End Sub

    '进入新增状态
    Private Sub BtnGoAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ok3.Click

        Enter_Add_State()

    End Sub

    Private Sub LabelVoucherCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        TextBox2.Focus()
    End Sub

    Private Sub BtnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Operate_Log.Insert(Operate_Log.Get_module_name(Me.Name), "删除")
        Delete_Data()
    End Sub

    ''' <summary>
    ''' 添加保存
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_OK.Click

        ' The form stays open for the next entry; after a save passes, the parent list and totals
        ' are reloaded.
        If Not Handle_Data_Save() Then Exit Sub

        With My_Parent_Form
            ' The null check sits inside the With block, so the parent's members are used only
            ' when a parent form is set.
            If Not My_Parent_Form Is Nothing Then
                .Load_Data()
                .Calc_Total()
            End If
        End With

        ' Focus goes back to the first box so the next entry can be typed at once.
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' 保存
    ''' </summary>
    Private Sub BtnDefine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Cancel.Click

        Try
            ' Same path as the add-save button, but the form closes afterwards; any exception on
            ' this path is shown instead of being thrown.
            If Not Handle_Data_Save() Then Exit Sub

            With My_Parent_Form
                If Not My_Parent_Form Is Nothing Then
                    .Load_Data()
                    .Calc_Total()
                End If
            End With

            Me.Close()

        Catch ex As Exception
            MsgBox("保存失败" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' 查找凭证编号
    ''' </summary>
    Private Sub LabVoucherCodeKeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        P_Num(Me, LblCurrentPage, LabKnowledge, "凭证")

    End Sub

    ''' <summary>
    ''' 数量
    ''' </summary>
    Private Sub TextNum_KeyUp( _
    ByVal eventSender As System.Object, _
    ByVal eventArgs As System.EventArgs) Handles txtAmt.Leave
        '数量
        Check_Num_Range(TextNum, 0.0, 10000000000.0)
        ' The amount is worked out before SetMaskNum reformats the quantity, so MoneyHandle reads
        ' the text as it was typed.
        MoneyHandle()
        SetMaskNum(TextNum)
    End Sub

    ''' <summary>
    '''  单价
    ''' </summary>
    Private Sub TextBoxUnitPriceKeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_managerR.Leave
        '单价
        Check_Num_Range(TextBoxUnitPrice, 0.0, 10000000000.0)
        ' Unlike the quantity, the unit price box is not money-formatted after leaving it.
        MoneyHandle()
    End Sub

    Private Sub TextNum_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmt.DoubleClick
        ' The calculator is placed by adding the selected tab's offset to the tab control's
        ' position on the form.
        Show_Calculator(Me, TextNum, TabControl1.Top + TabControl1.SelectedTab.Top, TabControl1.Left + TabControl1.SelectedTab.Left)
    End Sub

    Private Sub DetailsMXGV_Double_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Chek_Source()
    End Sub

    Private Sub TextBox2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_Object.Enter
        Select_All(TextBox2)
    End Sub

    Private Sub TextRemark_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRemark.Enter
        Select_All(TextRemark)
    End Sub

    Private Sub TextMember_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFamilyMember.Enter
        Select_All(TextMember)
    End Sub

    Private Sub Frm_Income_Edit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        '初始化凭证编号
        LabelVoucherCode.Text = "初始化凭证编号"
        是否凭证编码 = 0
        ' The lookup name is taken from the current income id before the labels are set up.
        mdbName = m_IncomeId
        InitialLable()
    End Sub

    Private Sub BtnCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pic_Help.Click
        Show_Calculator(Me, TextNum, TabControl1.Top + TabControl1.SelectedTab.Top, TabControl1.Left + TabControl1.SelectedTab.Left)
    End Sub

    ''' <summary>
    ''' LblMoney is the alias for txt_ReceiveCreateTime, so this runs every time MoneyHandle writes
    ''' the amount.
    ''' </summary>
    Private Sub LblMoney_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_ReceiveCreateTime.TextChanged
        Money_To_Upper(LblMoney, LblMoneyUpper)
    End Sub

    Private Sub BtnSubject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Btn_DeleteHandleTime.Click
        Frm_Subject.Open_Add_Form(Me, False)
    End Sub

    Private Sub BtnMember_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bt_ReflectDistribute.Click
        Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub LinkVoucherCode_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        GetBillcode()
    End Sub

    Private Sub BtnSelectPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Btn_ImgBrowser.Click
        Select_Picture(BtnSelectPic, TextVoucherPath, PicVoucher)
    End Sub

    Private Sub PicVoucher_MouseDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picVoucher.MouseDoubleClick
        Show_Big_Picture(Me, PicVoucher)
    End Sub

    Private Sub BtnUploadVoucher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_import.Click
        ' Uses the voucher path, the image controls and Lngid as the record key.
        Upload_Voucher(voucherRelativePath, "凭证", "进账单表", "", "编号", Lngid, TextVoucherPath, PicVoucher, Me)
    End Sub

    ''' <summary>
    ''' Each alias below just returns a designer control, so renaming a control only needs the
    ''' matching getter changed.
    ''' </summary>
    Private ReadOnly Property TextNum() As TextBox
        Get
            Return txtAmt
        End Get
    End Property
    Private ReadOnly Property TextBoxUnitPrice() As TextBox
        Get
            Return txt_managerR
        End Get
    End Property
    Private ReadOnly Property LblMoney() As TextBox
        Get
            Return txt_ReceiveCreateTime
        End Get
    End Property
    Private ReadOnly Property LblMoneyUpper() As Label
        Get
            Return lb_Conduct
        End Get
    End Property
    Private ReadOnly Property LabelVoucherCode() As LinkLabel
        Get
            Return LinkLabel1
        End Get
    End Property
    Private ReadOnly Property TextBox2() As ComboBox
        Get
            Return cmb_Object
        End Get
    End Property
    Private ReadOnly Property TextVoucherPath() As TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property TextVoice() As ComboBox
        Get
            Return cmb_ReceiveWay
        End Get
    End Property
    Private ReadOnly Property TextRemark() As TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property TextMember() As ComboBox
        Get
            Return txtFamilyMember
        End Get
    End Property
    Private ReadOnly Property PicCloseEvidence() As CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property
    Private ReadOnly Property BtnSelectPic() As Button
        Get
            Return Btn_ImgBrowser
        End Get
    End Property
    ''' <summary>
    ''' Returns the same LinkLabel1 as LabelVoucherCode.
    ''' </summary>
    Private ReadOnly Property LblCurrentPage() As LinkLabel
        Get
            Return LinkLabel1
        End Get
    End Property
    Private ReadOnly Property LabKnowledge() As Label
        Get
            Return lb_Conduct
        End Get
    End Property

    ''' <summary>
    ''' Set once when the form is created, from the shared BankSaveInfo instance.
    ''' </summary>
    Private ContechDataset2 As clsBankSaveInfo = BankSaveInfo

    Private Sub Select_All(ByVal ctrl As Object)
        ' Late-bound, so any control that has a SelectAll method works here.
        ctrl.SelectAll()
    End Sub

    Private Function Check_Num_Range(ByVal ctrl As Object, ByVal minValue As Double, ByVal maxValue As Double) As Boolean
        Return CheckNumberRange(ctrl, minValue, maxValue)
    End Function

    Private Function 七位小数(ByVal value As Object, ByVal digits As Integer) As Object
        Return Format_Number(value, digits)
    End Function

    Private Sub SetMaskNum(ByVal ctrl As Object)
        CLM.CLM_String.FormatMoney(ctrl)
    End Sub

    Private Sub Money_To_Upper(ByVal amountCtrl As Control, ByVal upperCtrl As Control)
        ' Text that is not numeric blanks the upper-case label rather than converting it.
        If IsNumeric(amountCtrl.Text) Then
            upperCtrl.Text = CAcc.ToUpperMoney(amountCtrl.Text)
        Else
            upperCtrl.Text = ""
        End If
    End Sub

    ''' <summary>Saves the entry; after a save the budget warning is checked.</summary>
    Private Function Handle_Data_Save() As Boolean
        ' The result comes from Check_Data_Vaild; RefreshWarningTip runs only when that passes,
        ' and callers exit on False.
        Handle_Data_Save = Check_Data_Vaild()
        If Handle_Data_Save Then
            RefreshWarningTip()
        End If
    End Function

    Private Sub Enter_Add_State()
        Clear_Value()
    End Sub

    Private Sub Delete_Data()
        ' Deletes the row whose KeyIncome matches m_IncomeId in TableIncome.
        IncomeInfo.Delete(TableIncome, KeyIncome, m_IncomeId)
    End Sub

    Private Sub Chek_Source()
        GetBillcode()
    End Sub

    Private Sub P_Num(ByVal frm As Form, ByVal pageCtrl As Control, ByVal tipCtrl As Control, ByVal kind As String)
        ' Runs the same voucher-code lookup as the link click, including its toggle behaviour.
        GetBillcode()
    End Sub

    Private Sub Select_Picture(ByVal btn As Object, ByVal pathCtrl As Object, ByVal pic As Object)
        SystemRoutines.AppRoutines.PickVoucherImage(OpenFileDialog1, pathCtrl, pic)
    End Sub

    Private Sub Show_Big_Picture(ByVal frm As Object, ByVal pic As Object)
        SystemRoutines.AppRoutines.ShowVoucherFullScreen(frm, pic)
    End Sub

    Private Sub Upload_Voucher(ByVal relativePath As Object, ByVal folder As Object, ByVal tableName As Object, ByVal filter As Object, ByVal fieldName As Object, ByVal id As Object, ByVal pathCtrl As Object, ByVal pic As Object, ByVal frm As Object)
        ' Opens the image picker through OpenFileDialog1 and fills the given path box and picture
        ' box.
        SystemRoutines.AppRoutines.PickVoucherImage(OpenFileDialog1, pathCtrl, pic)
    End Sub

    Private Sub Unregister_From_Event(ByVal frm As Form)
        ' Called from FormClosed, so the controls are disposed only after the close has been
        ' logged.
        Dispose_Form_Controls(frm)
    End Sub

    ''' <summary>Opens the subject picker for the subject boxes (after the subject window, Frm_Subject_Edit, closes).</summary>
    Public Sub ShowSubjectMgr()
        ' Passes the ID boxes and the "SR" kind so the subject tree is placed against this form.
        Modules.CommonFunctions.SetSubjectTreePosition(Me, txt_ID, txt_SID, "SR")
    End Sub

End Class
