Partial Public Class Frm_CertificateNo_Query

    ' The names this window uses for the program's objects and helpers.

    '证件号码的检查
    Private Class ModuleFunc
        Public Shared Function IsBlank(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        '号码位数、数字、出生日期、地区代码和校验码的检查 (不合格时提示)
        Public Shared Function IsValidCertificateNo(ByVal CertificateNo As Object) As Boolean
            Return SystemRoutines.AppRoutines.CheckIdCard(CertificateNo)
        End Function

        '18 位号码的校验码
        Public Shared Function VerifyCertificateNo(ByVal CertificateNo As Object) As Object
            Return SystemRoutines.AppRoutines.GetIdCardCheckCode(CertificateNo)
        End Function
    End Class

    '数据库、农历和日志对象。地区代码表 (M_Sys_Area) 在主数据库中。
    Private Class ModulePublic
        ''' <summary>
        ''' Shared fields exist once for the whole class, so every instance of this window reads and
        ''' writes the same rsTmp and strSplitChar.
        ''' </summary>
        Public Shared rsTmp As Object
        Public Shared strSplitChar As String = "|"

        ''' <summary>
        ''' Getting and setting both go straight to clsDatabaseLink.LuJingText, so assigning a new
        ''' name here changes the path for every other user of that property too.
        ''' </summary>
        Public Shared Property DbFileName As String
            Get
                Return clsDatabaseLink.LuJingText
            End Get
            Set(ByVal value As String)
                clsDatabaseLink.LuJingText = value
            End Set
        End Property

        ''' <summary>
        ''' This returns the same MainDbPath as MainDbFileName, so the two names always give one
        ''' file.
        ''' </summary>
        Public Shared ReadOnly Property AreaDbFileName As String
            Get
                Return clsDatabaseLink.MainDbPath
            End Get
        End Property

        Public Shared ReadOnly Property MainDbFileName As String
            Get
                Return clsDatabaseLink.MainDbPath
            End Get
        End Property

        ''' <summary>
        ''' Each read returns whatever DatabaseLink holds at that moment, rather than a value stored
        ''' by this class.
        ''' </summary>
        Public Shared ReadOnly Property DbConn As clsDatabaseLink
            Get
                Return DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property NongCalendar As clsHuangLi
            Get
                Return HuangLi
            End Get
        End Property

        Public Shared ReadOnly Property SysLog As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    Private Class Module_SkinChange
        ''' <summary>
        ''' Despite its name, this only hands the form to ReleaseMemoryOnFormClose.
        ''' </summary>
        Public Shared Sub UnSkin(ByVal frm As Form)
            FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
        End Sub
    End Class

End Class
