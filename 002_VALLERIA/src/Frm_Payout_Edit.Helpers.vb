''' <summary>
''' Names that the pieces of the payout and income edit windows (Frm_Payout_Edit, Frm_Income_Edit)
''' call under their own names; each hands on to the program's shared objects and helpers.
''' </summary>
Friend NotInheritable Class APPDbManager
    ''' <summary>
    ''' AccountInfo here and BankSave in mapp both return the same shared BankSaveInfo object, so
    ''' either name reaches the same state.
    ''' </summary>
    Public Shared ReadOnly Property AccountInfo() As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    ''' <summary>
    ''' BankWithdraw has the same name and the same target in both this class and mapp.
    ''' </summary>
    Public Shared ReadOnly Property BankWithdraw() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    Public Shared ReadOnly Property DbHelper() As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Public Shared ReadOnly Property SubjectInfo() As clsTree
        Get
            Return TreeHelper
        End Get
    End Property

    Public Shared ReadOnly Property MemberInfo() As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property
End Class

''' <summary>
''' Exposes a few of the shared objects and the login name that APPDbManager and Main_Module also
''' expose, so one shared object can be reached through several class names.
''' </summary>
Friend NotInheritable Class mapp
    Public Shared ReadOnly Property BankSave() As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    Public Shared ReadOnly Property BankWithdraw() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    Public Shared ReadOnly Property Member() As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Public Shared ReadOnly Property UserName() As String
        Get
            Return LoginName
        End Get
    End Property
End Class

''' <summary>
''' STDLL, Common_Module and the nested Common_Fun each forward Get_Value and Is_Empty to the same
''' two helpers, so all three give identical results for the same input.
''' </summary>
Friend NotInheritable Class STDLL
    Public Shared Function Get_Value(ByVal ctrl As Object) As Object
        Return Get_Control_Value(ctrl)
    End Function

    Public Shared Function Is_Empty(ByVal value As Object) As Boolean
        Return IsEmptyValue(value)
    End Function

    Public Shared Function Format_Date(ByVal value As Object, ByVal formatText As String) As String
        Return Format_Date_Text(value, formatText)
    End Function

    Public Shared Function Format_DateTime(ByVal value As Object) As String
        Return FormatTime(value)
    End Function

    Public Shared Function Get_Memo_Info(ByVal memo As String, ByVal id As Object, ByVal day As Object) As String
        Return memo
    End Function

    ''' <summary>
    ''' CStr runs first, so a numeric value is cut as text, for example 12345 with length 3 gives
    ''' "123". A length past the end returns the whole string, and a negative length makes
    ''' Strings.Left throw ArgumentException.
    ''' </summary>
    Public Shared Function Cut_Str(ByVal value As Object, ByVal length As Integer) As String
        Return Strings.Left(CStr(value), length)
    End Function
End Class

Friend NotInheritable Class Common_Module
    Public Shared Function Get_Value(ByVal ctrl As Object) As Object
        Return Get_Control_Value(ctrl)
    End Function

    Public Shared Function Is_Empty(ByVal value As Object) As Boolean
        Return IsEmptyValue(value)
    End Function

    ''' <summary>
    ''' Forwards to the same range check that CLM_String.CheckNumberRange reaches.
    ''' </summary>
    Public Shared Function Check_Range(ByVal ctrl As Object, ByVal minValue As Double, ByVal maxValue As Double) As Boolean
        Return CheckNumberRange(ctrl, minValue, maxValue)
    End Function

    ''' <summary>True when the quantity is over the subject's maximum value.</summary>
    Public Shared Function Check_Qty(ByVal subjectId As Object, ByVal qty As Object) As Boolean
        ' The quantity goes first and the subject id second, which is the reverse of this method's
        ' own parameter order; keep that order if the call is changed.
        Return ItemTable.Is_Over_Max_Value(qty, subjectId)
    End Function

    Public Shared Function Copy_Voucher_File(ByVal sourceFile As String, ByVal id As String, ByVal fileDate As Date) As String
        ' The VALLERIA qualifier is needed because an unqualified Copy_Voucher_File would bind to
        ' this method and call itself without end.
        Return VALLERIA.Copy_Voucher_File(sourceFile, id, fileDate)
    End Function

    Public Shared Function Format_Date_Text(ByVal value As Object, ByVal formatText As String) As String
        ' Qualified for the same reason: an unqualified name here would resolve to this
        ' Format_Date_Text and recurse until the stack overflows.
        Return VALLERIA.Format_Date_Text(value, formatText)
    End Function

    Public Shared Function Get_Time_Stamp(ByVal value As Object) As String
        Return FormatTime(value)
    End Function

    ''' <summary>
    ''' Nested in Common_Module, so unqualified names in its bodies are looked up in Common_Module's
    ''' shared members before module-level helpers.
    ''' </summary>
    Friend NotInheritable Class Common_Fun
        Public Shared Function Get_Value(ByVal ctrl As Object) As Object
            Return Get_Control_Value(ctrl)
        End Function

        Public Shared Function Is_Empty(ByVal value As Object) As Boolean
            Return IsEmptyValue(value)
        End Function

        Public Shared Function Format_Date(ByVal value As Object, ByVal formatText As String) As String
            ' Qualifying skips Common_Module.Format_Date_Text, which an unqualified call from
            ' inside this nested class would reach first.
            Return VALLERIA.Format_Date_Text(value, formatText)
        End Function

        Public Shared Function Format_Number(ByVal value As Object, ByVal digits As Integer) As Object
            ' Qualified because Common_Fun has its own Format_Number, and an unqualified call
            ' would bind to this method.
            Return VALLERIA.Format_Number(value, digits)
        End Function

        Public Shared Function Format_Time(ByVal value As Object) As String
            Return FormatTime(value)
        End Function

        Public Shared Function Build_Bank_Info(ByVal accountText As String, ByVal id As String, ByVal day As Date) As String
            Return accountText
        End Function
    End Class
End Class

Friend NotInheritable Class Main_Module
    Public Shared ReadOnly Property Member_Info() As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Public Shared ReadOnly Property Payout_Info() As clsPayoutInfo
        Get
            Return PayoutInfo
        End Get
    End Property

    Public Shared ReadOnly Property User_Name() As String
        Get
            Return LoginName
        End Get
    End Property
End Class

Friend NotInheritable Class CLM
    Friend NotInheritable Class CLM_String
        Public Shared Function IsNullOrEmpty(ByVal value As Object) As Boolean
            Return IsEmptyValue(value)
        End Function

        Public Shared Function FormatDecimal(ByVal value As Object, ByVal digits As Integer) As Object
            ' CLM_String has no member named Format_Number, so this unqualified call reaches the
            ' program-level helper.
            Return Format_Number(value, digits)
        End Function

        Public Shared Function CheckNumberRange(ByVal ctrl As Object, ByVal minValue As Double, ByVal maxValue As Double) As Boolean
            ' The VALLERIA qualifier keeps this call from binding to CLM_String.CheckNumberRange
            ' itself.
            Return VALLERIA.CheckNumberRange(ctrl, minValue, maxValue)
        End Function

        Public Shared Sub FormatMoney(ByVal ctrl As Object)
            ' The control's own text is replaced with its formatted form at 4 digits. A ctrl that
            ' is not a Control makes CType throw InvalidCastException.
            CType(ctrl, Control).Text = CStr(Format_Number(CType(ctrl, Control).Text, 4))
        End Sub

        ''' <summary>Opens the subject picker; it fills the name box and the id box.</summary>
        Public Shared Sub OpenSelectForm(ByVal frm As Object, ByVal nameCtrl As Object, ByVal idCtrl As Object, ByVal itemType As String)
            ' The id control is passed before the name control, which is the reverse of this
            ' method's parameter order.
            Modules.CommonFunctions.SetSubjectTreePosition(frm, idCtrl, nameCtrl, itemType)
        End Sub

        Public Shared Sub ShowCalculator(ByVal frm As Object, ByVal ctrl As Object, ByVal yOffset As Integer, ByVal xOffset As Integer)
            Show_Calculator(frm, ctrl, yOffset, xOffset)
        End Sub

        Public Shared Sub SelectAllText(ByVal ctrl As Object)
            ' ctrl is typed Object, so SelectAll is bound late at run time. An object without that
            ' method throws MissingMemberException.
            ctrl.SelectAll()
        End Sub

        Public Shared Sub ClearVoucher(ByVal tipCtrl As Object, ByVal pathCtrl As Object, ByVal pic As Object)
            AppFunctions.ClearVoucherImage(tipCtrl, pathCtrl, pic)
        End Sub

        Public Shared Sub ShowVoucher(ByVal frm As Object, ByVal pic As Object)
            SystemRoutines.AppRoutines.ShowVoucherFullScreen(frm, pic)
        End Sub

        Public Shared Sub UploadVoucher(ByVal relativePath As Object, ByVal folder As Object, ByVal tableName As Object, ByVal filter As Object, ByVal fieldName As Object, ByVal id As Object, ByVal pathCtrl As Object, ByVal pic As Object, ByVal frm As Object)
            ' The arguments are reordered for SelectVoucherImage, with filter before folder, and
            ' id is not passed on. frm must be a Frm_Payout_Edit, or DirectCast throws
            ' InvalidCastException before any dialog opens.
            AppFunctions.SelectVoucherImage(relativePath, filter, folder, tableName, fieldName, DirectCast(frm, Frm_Payout_Edit).OpenFileDialog1, pathCtrl, pic, frm)
        End Sub
    End Class
End Class

Namespace KSMessage
    Friend NotInheritable Class messageShow
        ''' <summary>
        ''' These are ReadOnly fields rather than Const, so they are set when the class is first
        ''' used and cannot be assigned afterwards.
        ''' </summary>
        Public Shared ReadOnly ShowBalance As String = "余额"
        Public Shared ReadOnly SystemError As String = "系统错误: "
        Public Shared ReadOnly MessageTitle As String = "系统信息"
        Public Shared ReadOnly CardNumberError As String = "账号不正确!"
    End Class
End Namespace

Namespace KSFrameWork.Common.CommonData
    Friend NotInheritable Class LogBiz
        Public Shared Sub Insert(ByVal moduleName As Object, ByVal text As Object)
            SystemLogRecord.Insert(moduleName, text)
        End Sub

        Public Shared Function Get_module_name(ByVal formName As Object) As Object
            Return SystemLogRecord.Get_module_name(formName)
        End Function
    End Class

    ''' <summary>The bank account (card) records the payout is paid from.</summary>
    Friend NotInheritable Class DataBiz
        Public Shared Function Get_Account_Id(ByVal accountNo As Object) As Object
            ' Each DataBiz member forwards to the shared BankSaveInfo object, the same one
            ' APPDbManager.AccountInfo returns.
            Return BankSaveInfo.Get_Account_Id(accountNo)
        End Function

        Public Shared Function In_Db(ByVal tableName As String, ByVal idField As String, ByVal id As String) As Boolean
            Return BankSaveInfo.In_Db(tableName, idField, id)
        End Function

        Public Shared Function GetInfo(ByVal tableName As String, ByVal idField As String, ByVal fields As String, ByVal id As String) As String
            Return BankSaveInfo.GetInfo(tableName, idField, fields, id)
        End Function

        Public Shared Function isValidCreditCard(ByVal cardNo As Object) As Boolean
            ' The only test is IsNumeric, so any text that parses as a number passes, for example
            ' "12.5", while a number with spaces or dashes inside fails.
            Return IsNumeric(cardNo)
        End Function
    End Class

    Friend NotInheritable Class Constant
        ''' <summary>
        ''' SaleOrder and CustomerInfo name the same table, and CustomerDetailId and CustomerCode
        ''' name the same field, so the aliases give the same value.
        ''' </summary>
        Public Const SaleOrder As String = "M_Bank_Save_Info"
        Public Const CustomerDetailId As String = "Account_Id"
        Public Const CustomerInfo As String = "M_Bank_Save_Info"
        Public Const CustomerCode As String = "Account_Id"
        ''' <summary>
        ''' FieldsBankSave must itself be a constant expression, since it is assigned to a Const.
        ''' </summary>
        Public Const CustomerId As String = FieldsBankSave
        ' The payout subjects are the ones under the type "ZC" (支出).
        Public Const Payout_Type As String = "ZC"
        Public Const Voucher_Folder As String = "Vouchers"
        Public Const Voucher_Table As String = "M_Payout"
        Public Const Voucher_Field As String = "txtVouchersRelativePath"
        Public Const Log_Open As String = "打开"
        Public Const Log_Close As String = "关闭"
    End Class
End Namespace

Namespace KSFrameWork.Common.FormData
    Friend NotInheritable Class AllForms
        Public Shared ReadOnly Property Frm_Main_SuspensionWindow() As Frm_Main_SuspensionWindow
            Get
                ' Each property returns the My.Forms default instance of the form. If that
                ' instance was disposed, My.Forms builds a new one on the next read.
                Return My.Forms.Frm_Main_SuspensionWindow
            End Get
        End Property

        Public Shared ReadOnly Property Frm_Subject() As Frm_Subject
            Get
                Return My.Forms.Frm_Subject
            End Get
        End Property

        Public Shared ReadOnly Property Frm_Family_Member_Mgr() As Frm_Family_Member_Mgr
            Get
                Return My.Forms.Frm_Family_Member_Mgr
            End Get
        End Property
    End Class
End Namespace

Namespace KSFrameWork.UIFramework
    Friend NotInheritable Class CommonForm
        Public Shared Sub SaveFormHistory()
        End Sub

        Public Shared Sub RemoveOpenForm(ByVal frm As Form)
            ' Passes the form to Dispose_Form_Controls and does nothing else with it.
            Dispose_Form_Controls(frm)
        End Sub

        Public Shared Sub BindComboTip(ByVal combo As ComboBox, ByVal tipLabel As Control)
            ' The label gets the combo's text only at the moment of this call and does not follow
            ' later changes unless the method runs again.
            tipLabel.Text = combo.Text
        End Sub
    End Class
End Namespace
