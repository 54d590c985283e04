''' <summary>
''' The program's objects and helpers under the names Frm_ShouZhiPlan_Mgr calls them by.
''' </summary>
Partial Public Class Frm_ShouZhiPlan_Mgr

    Private ReadOnly Property gDbInfo() As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property gModuleUse() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property gProduct() As clsProductRegInfo
        Get
            Return ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property gUserRight() As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    ' Get_BankSave_Account_No_Disp is a member of clsBankWithdrawInfo.
    Private ReadOnly Property gBankSave() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    ' The database file is there to be opened.
    ' Subject names, from the subject table (clsTree's lookup reads hidden SQL).
    Private ReadOnly Property gSubject() As SubjectNames
        Get
            Return New SubjectNames()
        End Get
    End Property

    Private NotInheritable Class SubjectNames
        Public Function GetSubjectViewText_S(ByVal Item_Id As Object) As String
            Return ItemTable.Get_Item_Name(CStr(Item_Id & ""))
        End Function
    End Class

    Private Function IsOpenAccessFile() As Boolean
        Return IO.File.Exists(clsDatabaseLink.MainDbPath)
    End Function

    ' Drops the kept connection, so the next query opens the file afresh.
    Private Sub ResetAccessFile()
        DatabaseLink.DbApiDisconnect()
    End Sub

    Private Sub rtbMagnify(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Private Sub rtbNarrow(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Private Sub rtbReformatt(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

    Private Sub ShowFormDialog(ByVal frm As Form)
        ShowForm(frm)
    End Sub

End Class
