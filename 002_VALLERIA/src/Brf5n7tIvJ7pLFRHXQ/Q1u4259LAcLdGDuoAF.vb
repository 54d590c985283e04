Imports VALLERIA
Namespace Global.Brf5n7tIvJ7pLFRHXQ

''' <summary>
''' The second set of short names for the shared state (the twin of
''' cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh): each name here reads and writes the same object or
''' value as its twin there, or as GlobalDefinitions.
''' </summary>
Module Q1u4259LAcLdGDuoAF
    ' 共享的对象
    Public JPerS73ZA0G As clsDatabaseLink = DatabaseLink
    Public HhQrSq726Yv As clsSystemInfo = SystemInfo
    Public BCNrSTxLxUI As clsSystemSetting = SystemSetting
    Public mRFrSO0BjxZ As clsHoliday = Holiday
    Public NnErSxusfTa As clsEncryptCodeFunc = EncryptCodeFunc
    Public YnArSarc5ya As clsUserInfo = UserInfo
    Public CkjrSdbpbBh As clsBankSaveInfo = BankSaveInfo
    Public qEMrSh1fhhZ As clsAPIFunction = APIFunction
    Public mo1rS1qLavn As clsNoteAffairInfo = NoteAffairInfo
    Public NPgrSWVkgoP As clsFilePathMgr = FilePathMgr
    Public Y8OrSJ3P4tW As clsShouZhiPlanInfo = ShouZhiPlanInfo
    Public aQarSeMxhTS As clsProductRegInfo = ProductRegInfo
    Public UF8rSugfm7C As clsHuangLi = HuangLi
    Public akorSY1F71L As clsPayoutInfo = PayoutInfo

    ' 共享的记录集
    Public Property gTbrvPJZMJm As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    Public Property dM3rvjjIPPo As String
        Get
            Return LoginName
        End Get
        Set(ByVal value As String)
            LoginName = value
        End Set
    End Property

    Public Property FeMrvGq879C As String
        Get
            Return LoginPassword
        End Get
        Set(ByVal value As String)
            LoginPassword = value
        End Set
    End Property

    Public Property pAyrvcV7fEj As String
        Get
            Return RecentUserPassword
        End Get
        Set(ByVal value As String)
            RecentUserPassword = value
        End Set
    End Property

    Public ReadOnly Property LAirvVw0CGv As String
        Get
            Return AppPath
        End Get
    End Property

    ' 启动进度
    Public Property e83rv2WAO70 As Integer
        Get
            Return IvMVFjmINM6r8NkuBh.vvNx3eAped5
        End Get
        Set(ByVal value As Integer)
            IvMVFjmINM6r8NkuBh.vvNx3eAped5 = value
        End Set
    End Property

    ' 数据库状态
    Public Property JjBrvInstNR As Integer
        Get
            Return IvMVFjmINM6r8NkuBh.itNxIP9sBoT
        End Get
        Set(ByVal value As Integer)
            IvMVFjmINM6r8NkuBh.itNxIP9sBoT = value
        End Set
    End Property
    Public Const FAYrveK8Zu3 As Integer = IvMVFjmINM6r8NkuBh.W3KxIjljZHT       ' 忙
    Public Const Sd9rvSwZsvj As Integer = IvMVFjmINM6r8NkuBh.QvpxIm4wTG7       ' 空闲

    Public Property H5RrvhdZYyk As String
        Get
            Return IvMVFjmINM6r8NkuBh.JfhxIccxar0
        End Get
        Set(ByVal value As String)
            IvMVFjmINM6r8NkuBh.JfhxIccxar0 = value
        End Set
    End Property

    Public Property UIGrvEbgBsi As Boolean
        Get
            Return IvMVFjmINM6r8NkuBh.OC3xIUt99D6
        End Get
        Set(ByVal value As Boolean)
            IvMVFjmINM6r8NkuBh.OC3xIUt99D6 = value
        End Set
    End Property

    Public Property xJcrvKNsa0Q As String
        Get
            Return IvMVFjmINM6r8NkuBh.RV4xIzpKZ1e
        End Get
        Set(ByVal value As String)
            IvMVFjmINM6r8NkuBh.RV4xIzpKZ1e = value
        End Set
    End Property

    Public Property anbrvD31vsL As Boolean
        Get
            Return IvMVFjmINM6r8NkuBh.L1Dx3fWWUKO
        End Get
        Set(ByVal value As Boolean)
            IvMVFjmINM6r8NkuBh.L1Dx3fWWUKO = value
        End Set
    End Property

    Public c4ErvvtrKi1 As String = ""                            ' 试用标记的目录
    Public aVErvR8uU8w As String = ""
    Public HTSrvmtV9ys As Boolean

    ' 日历提示的各段文字
    Public A76rvgali49, CN1rvykfZgc, E7arv0kM0p4, ElcrvkgcBxE, KwarvFwOO5D, NkErvH1mokq As String
    Public VvxrvoIfWja, gsMrv9gShPY, nCOrvLcNJyB, pklrvNIyw96 As String
End Module

End Namespace
