''' <summary>
''' The names Frm_User_Right_Setting.vb reaches the program's objects, helpers and state by.
''' </summary>
Partial Public Class Frm_User_Right_Setting

    Private Class Module_Public
        ''' <summary>
        ''' Both values are copied from PublicVar at compile time, which requires gDbBusy and
        ''' gDbIdle to be constants themselves; Run_State is compared against them.
        ''' </summary>
        Public Const State_Busy As Integer = PublicVar.gDbBusy
        Public Const State_Idle As Integer = PublicVar.gDbIdle

        ''' <summary>
        ''' Each property here reads the shared value again on every access and keeps no copy, so
        ''' changes made elsewhere show through immediately.
        ''' </summary>
        Public Shared ReadOnly Property UserInfo As clsUserInfo
            Get
                Return SharedState.GlobalDefinitions.UserInfo
            End Get
        End Property

        Public Shared ReadOnly Property DbConn As clsDatabaseLink
            Get
                Return DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property OperateLog As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property

        Public Shared ReadOnly Property Login_User As String
            Get
                Return LoginName
            End Get
        End Property

        ''' <summary>
        ''' The setter writes the one recordset slot in GlobalDefinitions, so assigning here
        ''' replaces the recordset that every other reader of Rs sees.
        ''' </summary>
        Public Shared Property rs As Object
            Get
                Return SharedState.GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                SharedState.GlobalDefinitions.Rs = value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes the program-wide PublicVar.gDbState, so marking this window busy also
        ''' marks the database busy for all other code.
        ''' </summary>
        Public Shared Property Run_State As Integer
            Get
                Return PublicVar.gDbState
            End Get
            Set(ByVal value As Integer)
                PublicVar.gDbState = value
            End Set
        End Property
    End Class

    Private Class Module_Func
        Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
            Return Public_Main.IsEmptyValue(Value)
        End Function

        ''' <summary>
        ''' Passes every argument, including the optional defaults, unchanged to BindComboItems.
        ''' </summary>
        Public Shared Sub FillCombo(ByVal ctrl As Object, ByVal SqlName As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
            BindComboItems(ctrl, SqlName, h, m, n, o)
        End Sub

        Public Shared Function FormatDateText(ByVal Value As Object) As String
            Return Format_Date_Time(Value)
        End Function
    End Class

    Private Class Module_Form
        Public Shared Sub RemoveForm(ByVal frm As Object)
            FormHelper.ReleaseForm(frm)
        End Sub
    End Class

End Class
