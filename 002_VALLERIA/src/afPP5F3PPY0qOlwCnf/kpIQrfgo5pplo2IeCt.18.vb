Imports VALLERIA
Namespace Global.afPP5F3PPY0qOlwCnf
Partial Module kpIQrfgo5pplo2IeCt
    ' The routines and values this module calls by these names; each hands on to the routine of
    ' the program that does the job (most are the twins in ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO).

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

    Private Function JjKr5KumVQ8(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Function prdrRTkI5qI(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
        Return FormatDate(Value, FormatText)
    End Function

    Private Function dtJr5Z5XcWA(ByVal strDate As Object) As Object
        Return ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.BCMxgSO6VFQ(strDate)
    End Function

    Private Function O6Ur5zAqovc(ByVal SqlName As Object) As String
        Return GetSqlStr(SqlName)
    End Function

    Private Sub T2cr5Q6NQeA(ByVal arr As Object, ByVal col As Integer)
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.SortArrayByCol(arr, col)
    End Sub

    Private Function WU7r5kbAKyE(ByVal filePath As Object) As String
        Return ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.GetFileVersion(filePath)
    End Function

    ' 身份证的校验码、出生日期、地区代码
    Private Function CDcr5Di3ldG(ByVal IdNo As Object) As Object
        Return GetIdCardCheckCode(IdNo)
    End Function

    Private Function ckmrVOHcE3U(ByVal IdNo As Object) As Object
        Return GeneralModel.GetBirthday(IdNo)
    End Function

    Private Function RfwrVYYmdct(ByVal IdNo As Object) As Object
        Return ETSTJN66JF2kELy8Kc.winApp.Get_One_SfzDqdm(IdNo)
    End Function

    Private Sub pYDrVlTn20b()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.ClearUp()
    End Sub

    ' 启动时超时：退出程序
    Private Sub SeyrVHKnOdo()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.gkDxHZ0jk3C()
    End Sub

    ' 注册状态的文字
    Private Sub FDUrVZ6wwI4()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.viRxHStIaKr()
    End Sub

    Private Sub YburVzEScUU()
        RefreshCurrentDateInfo()
    End Sub

    Private Sub N5trVfatdvV()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.CheckScriptImportFlag()
    End Sub

    Private Function HttpGetText(ByVal URL As String) As String
        Using client As New Net.WebClient
            Return client.DownloadString(URL)
        End Using
    End Function
End Module
End Namespace
