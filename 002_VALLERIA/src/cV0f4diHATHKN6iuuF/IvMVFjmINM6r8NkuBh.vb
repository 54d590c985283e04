Imports VALLERIA
Namespace Global.cV0f4diHATHKN6iuuF

''' <summary>
''' The short names under which the code reaches the shared state of GlobalDefinitions. Each
''' helper object here is the one instance GlobalDefinitions creates; the values that
''' GlobalDefinitions already holds are read and written through it.
''' </summary>
Module IvMVFjmINM6r8NkuBh
    ' 共享的对象
    Public Qfwx3NuOw8n As clsDatabaseLink = DatabaseLink
    Public Rs9x3Hb4pnC As clsDatabaseLink = DatabaseLink
    Public Aa7x391wJIF As clsBankSaveInfo = BankSaveInfo
    Public F4rx32bJ0sL As clsShouZhiPlanInfo = ShouZhiPlanInfo
    Public Mq3x3g2Ph6P As clsSystemSetting = SystemSetting
    Public NpJx341KBQP As clsFixedCategory = FixedCategory
    Public OuAx3c8yWG2 As clsAPIFunction = APIFunction
    Public PWix3B9tteY As clsSystemInfo = SystemInfo
    Public Xh7x33ytf63 As clsBankCard = BankCard
    Public hTSx3wmMRIk As clsHuangLi = HuangLi
    Public hc8x3vcglgo As clsEncryptCodeFunc = EncryptCodeFunc
    Public jr4x3jYmRgu As clsProductRegInfo = ProductRegInfo
    Public ki0x3TKAU7t As clsFilePathMgr = FilePathMgr
    Public moix3PpjLHF As clsSystemLogRecord = SystemLogRecord
    Public my6x3tdTfqv As clsPayoutInfo = PayoutInfo
    Public qgwx3CxZAot As clsFixedAssetsInfo = FixedAssetsInfo
    Public qjdx3MOZVbl As clsUserInfo = UserInfo
    Public rnox3IosEMD As clsFamilyMember = FamilyMember
    Public tEQx3F91VEn As clsIncomeInfo = IncomeInfo
    Public uTpx31m1Rt6 As clsDataGridViewSetting = DataGridViewSetting
    Public xTHx3GQvVGT As clsNoteAffairInfo = NoteAffairInfo
    Public yCmx3XSlSI6 As clsHoliday = Holiday

    ' 共享的记录集
    Public Property s8uxIuTcCe2 As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ' 登录用户名、密码
    Public Property nugxIACXKgN As String
        Get
            Return LoginName
        End Get
        Set(ByVal value As String)
            LoginName = value
        End Set
    End Property

    Public Property IfLxI7s1vMU As String
        Get
            Return LoginPassword
        End Get
        Set(ByVal value As String)
            LoginPassword = value
        End Set
    End Property

    Public Property MiMxIsa7KpE As String
        Get
            Return RecentUserPassword
        End Get
        Set(ByVal value As String)
            RecentUserPassword = value
        End Set
    End Property

    ' 记录的创建人、修改人
    Public Property gUIxIwNelRQ As String
        Get
            Return LoginName
        End Get
        Set(ByVal value As String)
            LoginName = value
        End Set
    End Property

    Public ReadOnly Property cNsxI5eVD04 As String
        Get
            Return AppPath
        End Get
    End Property

    Public NPYx36mBp3W As String = AppPath & "\Sound\"           ' 声音文件夹

    ' 数据库状态
    Public itNxIP9sBoT As Integer
    Public Const W3KxIjljZHT As Integer = 1                      ' 忙
    Public Const QvpxIm4wTG7 As Integer = 0                      ' 空闲

    Public vvNx3eAped5 As Integer                                ' 启动进度
    Public JfhxIccxar0 As String = ""
    Public OC3xIUt99D6 As Boolean
    Public IHPxIT2Qjp1 As String = ""                            ' 注册状态信息
    Public VykxI2m3ijp As String = ""
    Public L1Dx3fWWUKO As Boolean                                ' 正在读取今年的节日
    Public gkJx3R0uSaM As Boolean
    Public RV4xIzpKZ1e As String = ""                            ' 干支计算方式
    Public ayrxIWWYhkn As Boolean
    Public xEux3xmAhjp As Boolean = True
    Public pf5xIYPBatH As Object = 0.003
    Public wYJxIp79XRg As Object = 0.0
    Public MDyx3qHkL2d As Object = 5
    Public hqix3hfAv3m(,) As Object

    ' 日历提示的各段文字
    Public JNmxI03VYuh, PClxILN2ljO, Ohdx3ny9y0n, aLoxIEsgqoA, hT1x3ZAJavZ, kKVxI88CZGP As Object
    Public oVLxIJ8t764, pxkxIo05aUt, wcMxIlbkSEZ, yIPxI6LrBoO, kwix3DtCe8j As Object
End Module

End Namespace
