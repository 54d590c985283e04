''' <summary>
''' Names that the pieces of the income edit window (Frm_Income_Edit) call under their own names;
''' each hands on to the program's shared objects and helpers.
''' </summary>
Friend NotInheritable Class MainFrm
    Public Shared ReadOnly Property IncomePayConfig() As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Public Shared ReadOnly Property AccountInfo() As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    Public Shared ReadOnly Property DbConn() As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Public Shared ReadOnly Property IncomeInfo() As clsIncomeInfo
        Get
            Return SharedState.GlobalDefinitions.IncomeInfo
        End Get
    End Property

    Public Shared Property Rs() As Object
        Get
            Return SharedState.GlobalDefinitions.Rs
        End Get
        Set(ByVal value As Object)
            SharedState.GlobalDefinitions.Rs = value
        End Set
    End Property

    Public Shared ReadOnly Property UserName() As String
        Get
            Return LoginName
        End Get
    End Property
End Class

Friend NotInheritable Class Global_Module
    Friend NotInheritable Class Global_Obj
        Public Shared ReadOnly Property Bank_Save() As clsBankSaveInfo
            Get
                Return BankSaveInfo
            End Get
        End Property

        Public Shared ReadOnly Property Bank_Withdraw() As clsBankWithdrawInfo
            Get
                Return BankWithdrawInfo
            End Get
        End Property

        Public Shared ReadOnly Property Member_Info() As clsFamilyMember
            Get
                Return FamilyMember
            End Get
        End Property

        Public Shared ReadOnly Property Login_User_Id() As String
            Get
                Return LoginName
            End Get
        End Property
    End Class
End Class

''' <summary>Texts of the income edit window that the code looks up by number; none is decoded.</summary>
Friend NotInheritable Class String_Module
    Friend NotInheritable Class String_Table
        Public Shared Function Get_String(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Class
