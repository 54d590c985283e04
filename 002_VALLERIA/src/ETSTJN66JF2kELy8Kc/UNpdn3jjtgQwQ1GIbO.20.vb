Imports VALLERIA
Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO
    ' The routines and values this module and the forms call by these names; each hands on to the
    ' routine of the program that does the job.

    Private Const NoRegCheck As Boolean = False             ' 注册检查总是进行
    Private Const AdminUser As String = AdminAccount
    Private eQfxHCawBIA As Object                           ' Excel 程序
    Private sm3xHmBUdBv As Object                           ' Excel 工作簿
    Private cls As clsEncryptCodeFunc = EncryptCodeFunc
    Friend LogoutFlag As Boolean                             ' 用户已注销 (显示登录窗口)

    Private ReadOnly Property CurrentUser As String
        Get
            Return LoginName
        End Get
    End Property

    Private ReadOnly Property gtLocalAppDataFolder As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        End Get
    End Property

    Private Function GetText(ByVal id As Integer) As String
        Return d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(id)
    End Function

    Public Sub SetLogoutFlag(ByVal value As Boolean)
        LogoutFlag = value
    End Sub

    Private Sub ShowReminder(ByVal Msg As String)
        MsgBox(Msg, MsgBoxStyle.Information, "")
    End Sub

    ' 按第 col 列从小到大排列二维数组的各行
    Friend Sub SortArrayByCol(ByVal arr As Object, ByVal col As Integer)
        Dim keys(UBound(arr, 1)) As Object, rows(UBound(arr, 1)) As Object
        Dim copy As Object = arr.Clone()
        For i As Integer = 0 To UBound(arr, 1)
            keys(i) = arr(i, col)
            rows(i) = i
        Next
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.QuickSortByKey(keys, 0, UBound(keys), rows)
        For i As Integer = 0 To UBound(arr, 1)
            For j As Integer = 0 To UBound(arr, 2)
                arr(i, j) = copy(rows(i), j)
            Next
        Next
    End Sub

    ' 退出前关闭所有子窗体
    Friend Sub ClearUp()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.CloseSonForm(True)
    End Sub

    Private Sub BcwxQVPIisf()
        LoadConfig()
    End Sub

    Private Sub aKWxQWEkr1i()
        DeleteTempDirectory()
    End Sub

    Private Function fOcxQ0GlEOg(ByVal filePath As Object) As String
        Return GetFileVersion(filePath)
    End Function

    Private Sub BqPxgvOooSs()
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.U6RrVx4Ak2w()
    End Sub

    ' 月出勤：本程序没有这项功能
    Private Sub BXNxgbFGDsG()
    End Sub

    Private Sub a9MxgpbVmji(ByVal filePath As Object, ByVal grid As Object, ByVal progress As Object, ByVal statusLabel As Object, ByVal container As Object)
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.trGrV4TpAL6(filePath, grid, progress, statusLabel, container)
    End Sub

#Region "窗体调用的名字"
    ' 按名字取 M_Sql_Table 中的 SQL
    Public Function oPixgya91Y8(ByVal SqlName As Object) As String
        Return GetSqlStr(SqlName)
    End Function

    ' 未登录时显示登录窗口
    Public Sub NO1xHnRY19v()
        ShowLoginForm()
    End Sub

    Public Sub O9PxgmtUYuG(ByVal frm As Object, ByVal txt As Object, Optional ByVal yOffset As Integer = 0, Optional ByVal xOffset As Integer = 0)
        ShowNumberKeyboard(frm, txt, yOffset, xOffset)
    End Sub

    ' 显示凭证的大图
    Public Sub f2HxH4Weyuo(ByVal frm As Object, ByVal pic As Object)
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.MdArRblbbUs(frm, pic)
    End Sub

    ' 选择凭证图像文件
    Public Sub jmixHarDxOM(ByVal relativePath As Object, ByVal filter As Object, ByVal title As Object, ByVal initialDir As Object, ByVal caption As Object, _
                           ByVal dialog As Object, ByVal txt As Object, ByVal pic As Object, ByVal frm As Object)
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.X05rRU1N4gL(dialog, txt, pic)
    End Sub

    ' 清除所选的凭证图像
    Public Sub v9oxH3cY0g7(ByVal btn As Object, ByVal txt As Object, ByVal pic As Object)
        CType(txt, Control).Text = ""
        CType(pic, PictureBox).Image = Nothing
        CType(pic, PictureBox).ImageLocation = ""
    End Sub

    Public Sub MYexgg416mu(ByVal ctrl As Object, ByVal SqlName As Object, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.is3rVTjcfc2(ctrl, SqlName, h, m, n, o)
    End Sub

    ' 复制凭证文件，返回其相对路径
    Public Function DjixHISbufP(ByVal SourceFile As Object, ByVal Id As Object, ByVal FileDate As Date) As String
        Return afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.FpRrRMpDsfH(SourceFile, Id, FileDate)
    End Function

    ' 凭证的完整路径
    Public Function qR9xHMZQWao(ByVal RelativePath As Object) As Object
        Return afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.vaGrRa4Gu1Y(RelativePath)
    End Function

    Public Sub Y5kxQoFr3dw(ByVal Link As String)
        Open_Link(Link)
    End Sub

    ' 命令菜单：本程序没有这项功能
    Public Sub MPZxQL5ogFc()
    End Sub
#End Region

End Module
End Namespace
