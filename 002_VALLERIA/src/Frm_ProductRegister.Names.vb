''' <summary>
''' The names Frm_ProductRegister.vb uses for the program's objects (licence, coder, settings, log,
''' mailer, address check), the product number, where the register details are kept and its small
''' checks.
''' </summary>
Partial Public Class Frm_ProductRegister

    ' The register details (user name, e-mail, contact, remark) are kept in the one row
    ' ProductReg_ = "文本" of this table, each value as "文本,value,".
    Private Const MySettingName As String = "ProductReg_Setting"
    Private Const MySettingName_Pwd As String = ""
    Private Const SplitOBj As String = ","

    Private ReadOnly Property myProductReg As clsProductRegInfo
        Get
            Return ProductRegInfo
        End Get
    End Property

    Private ReadOnly Property myEncrypt As clsEncryptCodeFunc
        Get
            Return EncryptCodeFunc
        End Get
    End Property

    Private ReadOnly Property mySystemInfo As clsSystemInfo
        Get
            Return SystemInfo
        End Get
    End Property

    Private ReadOnly Property myLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property myDb As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property myMail As clsContactMe
        Get
            Return ContactMe
        End Get
    End Property

    Private ReadOnly Property myValidator As clsSendMail
        Get
            Return SendMail
        End Get
    End Property

    ' The product number (the machine code) clsProductRegInfo makes.
    Private ReadOnly Property Product_Number As String
        Get
            If IsEmptyValue(ProductRegInfo.Product_No) Then ProductRegInfo.Product_No_Generated()
            Return ProductRegInfo.Product_No
        End Get
    End Property

    ' Trims the boxes of the form.
    Private Sub Check_Form_Action(ByVal frm As Form)
        ModFunction.Form_Text_Trim(frm)
    End Sub

    ' True when a box of the form holds more than it may.
    Private Function Is_Form_Action_Canceled(ByVal frm As Form) As Boolean
        Return ModFunction.Check_Form_Input(frm)
    End Function

    ' A user name holds no spaces and none of the separators the details are kept with.
    Private Function Is_Valid_User_Name(ByVal User_Name As Object) As Boolean
        Dim Name_Text As String = User_Name & ""
        Return InStr(Name_Text, " ") = 0 And InStr(Name_Text, SplitOBj) = 0 And InStr(Name_Text, "|") = 0
    End Function

    ' The licence state is read by each gated job (clsProductRegInfo.Product_Is_Registration), so
    ' nothing is held to refresh.
    Private Sub Refresh_System_Status()
    End Sub

    Private Sub Unregister_Form(ByVal frm As Form)
        FormHelper.ReleaseForm(frm)
    End Sub

End Class
