Imports VALLERIA
Namespace Global.SystemRoutines
Partial Module AppRoutines
    ' The routines and values this module calls by these names; each hands on to the routine of
    ' the program that does the job (most are the twins in AppModules.AppFunctions).

    Private Const gblnStopRegisterCheck As Boolean = False    ' 注册检查总是进行
    Public currentBankSavingRate As Double = 0.0035           ' 活期存款利率
    Public currentBankTaxRate As Double                       ' 利息税率
    Public nudAllowedComputerLeisureTimes As Integer          ' 允许电脑空闲的时间
    Public m_HolidayInfoArr As Object                         ' 节日信息
    Private gstrProductCodeString As String = ""              ' 产品编号
    Public gobjRegInfoText As String = ""                     ' 注册状态的文字

    Private ReadOnly Property FullPath As String
        Get
            Return AppPath
        End Get
    End Property

    Private Function prdrRTkI5qI(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    ' 注册状态的文字
    Private Sub FDUrVZ6wwI4()
        AppModules.AppFunctions.viRxHStIaKr()
    End Sub

    Private Function HttpGetText(ByVal URL As String) As String
        Using client As New Net.WebClient
            Return client.DownloadString(URL)
        End Using
    End Function
End Module
End Namespace
