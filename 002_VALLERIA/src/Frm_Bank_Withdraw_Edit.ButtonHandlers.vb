' Routes this withdrawal form's button clicks to other forms and shared helpers, passing the form
' itself as owner along with the values from GetEmployeeID, GetFlowName and GetFlowFormName. When
' the form closes, it hands itself to FormTracking.Temporary.
Partial Public Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Voucher number passed to the upload dialog in Btn_files_Click.
    ''' </summary>
    Private m_sVoucherNumb As String
    ''传递过来的文件路径
    Private Sub Frm_Bank_Withdraw_Edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, whatever the close reason.
        FormTracking.Temporary.DestroyingWithdraw(Me)
    End Sub
    Private Sub Btn_Add_Family_Member_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFamilyAdd.Click
        ' The same False flag goes to the bank-save add form below.
        Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub
    Private Sub Btn_Add_Security_Msg_Provider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBankSaveAdd.Click
        Frm_Bank_Save_Mgr.Open_Add_Form(Me, False)
    End Sub
    Private Sub Btn_Shop_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Common.cExpID.Frm_Flow_See_Detail(GetFlowFormName(), GetEmployeeID(), GetFlowName())
    End Sub
    Private Sub Btn_Start_Flow_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Common.cExpID.FlowAccess(Me, GetFlowName())
    End Sub
    Private Sub Btn_files_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFilePathSelected.Click
        ' Captions are looked up from the shared text table by numeric ID, and an empty string
        ' fills the fourth argument.
        Common.cExpID.ShowUploadBaseFrm(voucherRelativePath, TextResources.TextTable.GetText(355552), TextResources.TextTable.GetText(355596), "", TextResources.TextTable.GetText(355646), m_sVoucherNumb, GetEmployeeID(), GetFlowName(), Me)
    End Sub
End Class
