Partial Public Class Frm_Bank_Card_Edit
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in Frm_Bank_Card_Edit.vb)
    ' and for the program's objects.

#Region "Frm_Bank_Card_Edit.ShowCard.vb"

    ' 编辑的银行卡编号 (空 = 新增)
    Public Property CardId() As String
        Get
            Return m_CardId
        End Get
        Set(ByVal value As String)
            ' Init_Card_Form reads m_CardId on Load and on Reset, so the value set before the form
            ' loads decides edit or add mode. Save_Data also skips its uniqueness and overlap
            ' checks while it is not empty.
            m_CardId = value
        End Set
    End Property

    Public Property MyParentForm() As Object
        Get
            ' The parent is typed Object, so its f_Refresh, DataViewTable and GetDataFromDb are
            ' bound by name at run time, and a parent without them throws when called.
            Return My_Parent_Form
        End Get
        Set(ByVal value As Object)
            My_Parent_Form = value
        End Set
    End Property

    ' 加载卡类型与持卡人下拉框
    Private Sub Load_Combo_Lists()
        With txtCardType
            .BeginUpdate()
            ' Each "|"-separated item becomes one entry, so "A|B" gives two. A new DataSource
            ' replaces the old list, so a repeated Init_Card_Form does not add entries twice.
            .DataSource = Split(CardTypeList, "|")
            .EndUpdate()
        End With
        SystemRoutines.AppRoutines.FillComboFromSql(txtCardPerson, "FamilyMember")
    End Sub

    ' 成员编辑窗口关闭后刷新持卡人下拉框
    Public Sub fun_refresh_all()
        SystemRoutines.AppRoutines.FillComboFromSql(txtCardPerson, "FamilyMember")
    End Sub

    Private Sub Frm_Bank_Card_Edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the combo lists first, then sets up the fields for edit or add mode.
        Init_Card_Form()
    End Sub

    ' 重置：按新增或修改重新显示窗口
    Private Sub CmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        ' Init_Card_Form disables CmdReset in edit mode, so this in effect only blanks a new
        ' entry.
        Init_Card_Form()
    End Sub
#End Region

#Region "Frm_Bank_Card_Edit.SaveCard.vb"
    Private ReadOnly Property dtpTran_Date As System.Windows.Forms.DateTimePicker
        Get
            ' These aliases use other names than the controls they return, so a field must be
            ' traced here. Their order matches the indexes Show_Card_Data reads: for example,
            ' txtBankPhone is field 7 on both the save and the load path.
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property txtCard_No As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property cboBank_Name As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property txtCard_Holder As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property txtBank_Branch As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property txtBank_Code As System.Windows.Forms.TextBox
        Get
            Return txtBankPhone
        End Get
    End Property
    Private ReadOnly Property txtSwift_Code As System.Windows.Forms.TextBox
        Get
            Return txtWebsite
        End Get
    End Property
    Private ReadOnly Property txtCurrency As System.Windows.Forms.TextBox
        Get
            Return txtClientPhone
        End Get
    End Property
    Private ReadOnly Property txtCard_Type As System.Windows.Forms.TextBox
        Get
            Return txtOtherInfo
        End Get
    End Property
    Private ReadOnly Property cboMember As System.Windows.Forms.ComboBox
        Get
            Return txtCardPerson
        End Get
    End Property
    Private ReadOnly Property chkDisabled As System.Windows.Forms.CheckBox
        Get
            ' Save_Data stores the inverse of this box at field 11, and Show_Card_Data inverts it
            ' again. A checked box is saved as False and loaded back as checked.
            Return cbIsEnabled
        End Get
    End Property
    Private ReadOnly Property txtVoucher_File As System.Windows.Forms.TextBox
        Get
            ' This is the same control as Frm_Save_Bank_card_Edit_Voucher_Label. Show_Card_Data
            ' empties it, so an edited card keeps its stored voucherRelativePath unless a new file
            ' is chosen.
            Return txtFilePath
        End Get
    End Property

    Private ReadOnly Property g_bankCardId As String
        Get
            Return m_CardId
        End Get
    End Property

    Private ReadOnly Property g_Original_Member As String
        Get
            ' Show_Card_Data sets this to the loaded member's name. Save_Data runs the
            ' enabled-member check only when the chosen member differs from it.
            Return m_Original_Member
        End Get
    End Property

    Private ReadOnly Property g_Bank_Card As clsBankCard
        Get
            Return BankCard
        End Get
    End Property

    Private ReadOnly Property g_Member As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property g_System_Log As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property g_Login_User As String
        Get
            Return LoginName
        End Get
    End Property

    Private Function Get_Field_Value(ByVal ctrl As Object) As Object
        ' Save_Data tests each result with Is_Empty_Value before it is joined into the record.
        Return Get_Control_Value(ctrl)
    End Function

    Private Sub Save_Record()
        ' Save_Data's Boolean result is dropped here.
        Save_Data()
    End Sub

    ' 保存成功后清空输入，准备录入下一张卡
    Private Sub Reset_Input()
        ' Clear_Card_Input clears only the card number and date, plus the voucher when the
        ' carry-over box is unchecked, so the other fields stay for the next card.
        Clear_Card_Input()
    End Sub

    ' 不是由银行卡管理窗口打开时，刷新打开它的窗口
    Private Sub BackToMainMgr()
        If Not isOpenedFromMainMgr Then
            ' The ButtonHandlers close handler also refreshes the parent under this condition and
            ' then sets isOpenedFromMainMgr to True.
            My_Parent_Form.f_Refresh()
        End If
    End Sub
#End Region

#Region "Frm_Bank_Card_Edit.ButtonHandlers.vb"
    Private ReadOnly Property Frm_Save_Bank_card_Edit_Number_Textbox As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property Frm_Save_Bank_card_Edit_Type_Textbox As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property Frm_Save_Bank_card_Edit_Voucher_OpenFileDialog As System.Windows.Forms.OpenFileDialog
        Get
            Return ofdVoucher
        End Get
    End Property
    Private ReadOnly Property Frm_Save_Bank_card_Edit_Voucher_Label As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property Frm_Save_Bank_card_Edit_Voucher_Textbox As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
    End Property

    Private ReadOnly Property Db_Conn As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property Log_Helper As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ' 保存 (校验后写入)
    Private Function ValidInput() As Boolean
        ' Saves as well as checking, so the two save buttons refocus or close only after a
        ' completed save.
        Return Save_Data()
    End Function

    Private Sub DeleteVoucher(ByVal tableName As String, ByVal keyField As String, ByVal voucherField As String, ByVal id As Object, ByVal moduleNo As Integer)
        ' moduleNo is not passed on; 0 is always sent as the last argument.
        SystemRoutines.AppRoutines.DeleteVoucherListFile(tableName, keyField, voucherField, id, 0)
    End Sub

    Private Sub SelectVoucherFile(ByVal dialog As Object, ByVal txt As Object, ByVal pic As Object)
        SystemRoutines.AppRoutines.PickVoucherImage(dialog, txt, pic)
    End Sub

    Private Sub OpenVoucherFile(ByVal frm As Object, ByVal pic As Object)
        SystemRoutines.AppRoutines.ShowVoucherFullScreen(frm, pic)
    End Sub

    Private Sub OpenImageViewer(ByVal relativePath As Object, ByVal tableName As Object, ByVal fieldNames As Object, ByVal fieldValues As Object, _
                                ByVal keyField As Object, ByVal id As Object, ByVal txt As Object, ByVal pic As Object, ByVal frm As Object)
        ' All nine arguments go unchanged to DeleteVoucherImage.
        SystemRoutines.AppRoutines.DeleteVoucherImage(relativePath, tableName, fieldNames, fieldValues, keyField, id, txt, pic, frm)
    End Sub

    Private Class Public_Form
        Public Shared Sub Save_Form_State(ByVal frm As Form)
            ' The FormClosed handler calls Public_Form.Save_Form_State, and that call resolves to
            ' this nested class.
            FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
        End Sub
    End Class
#End Region

End Class
