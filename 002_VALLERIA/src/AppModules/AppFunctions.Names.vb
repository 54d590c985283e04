Imports VALLERIA
Namespace Global.AppModules
Partial Module AppFunctions
    ' The routines and values this module and the forms call by these names; each hands on to the
    ' routine of the program that does the job.

    Private Const NoRegCheck As Boolean = False             ' 注册检查总是进行
    Private Const AdminUser As String = AdminAccount
    Private ExcelApp As Object                           ' Excel 程序
    Private ExcelWorkbook As Object                           ' Excel 工作簿
    ''' <summary>
    ''' Holds the encoder that SavePidFile uses, through cls.My_Encode, to encode the source file
    ''' name inside the saved photo's name.
    ''' </summary>
    Private cls As clsEncryptCodeFunc = EncryptCodeFunc
    Friend LogoutFlag As Boolean                             ' 用户已注销 (显示登录窗口)

    Private ReadOnly Property CurrentUser As String
        Get
            Return LoginName
        End Get
    End Property

    ''' <summary>
    ''' SavePidFile, GetPhotoFilePath, DeletePhotoRecord and DeletePhotoFile each build their photo
    ''' folder paths on this per-user local folder.
    ''' </summary>
    Private ReadOnly Property gtLocalAppDataFolder As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        End Get
    End Property

    Private Function GetText(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    Public Sub SetLogoutFlag(ByVal value As Boolean)
        LogoutFlag = value
    End Sub

    Private Sub ShowReminder(ByVal Msg As String)
        MsgBox(Msg, MsgBoxStyle.Information, "")
    End Sub

    ' 按第 col 列从小到大排列二维数组的各行
    Friend Sub SortArrayByCol(ByVal arr As Object, ByVal col As Integer)
        ' keys holds column col of each row, and rows starts as the row indexes 0 to n. After
        ' QuickSortByKey is given both, row i of the result is copied from old row rows(i).
        ' Example: if rows comes back as {1, 2, 0}, new row 0 is old row 1.
        Dim keys(UBound(arr, 1)) As Object, rows(UBound(arr, 1)) As Object
        ' The clone keeps the unsorted rows to read from, because arr is overwritten in place
        ' below. Without it, a source row could already have been overwritten before it is copied.
        Dim copy As Object = arr.Clone()
        For i As Integer = 0 To UBound(arr, 1)
            keys(i) = arr(i, col)
            rows(i) = i
        Next
        SystemRoutines.AppRoutines.QuickSortByKey(keys, 0, UBound(keys), rows)
        For i As Integer = 0 To UBound(arr, 1)
            For j As Integer = 0 To UBound(arr, 2)
                arr(i, j) = copy(rows(i), j)
            Next
        Next
    End Sub

    ' 退出前关闭所有子窗体
    Friend Sub ClearUp()
        FormManagement.FormRoutines.CloseSonForm(True)
    End Sub

    ' 月出勤：本程序没有这项功能
    Private Sub CalcMonthAttendance()
    End Sub

#Region "窗体调用的名字"
    ' 选择凭证图像文件
    Public Sub SelectVoucherImage(ByVal relativePath As Object, ByVal filter As Object, ByVal title As Object, ByVal initialDir As Object, ByVal caption As Object, _
                           ByVal dialog As Object, ByVal txt As Object, ByVal pic As Object, ByVal frm As Object)
        SystemRoutines.AppRoutines.PickVoucherImage(dialog, txt, pic)
    End Sub

    ' 清除所选的凭证图像
    Public Sub ClearVoucherImage(ByVal btn As Object, ByVal txt As Object, ByVal pic As Object)
        CType(txt, Control).Text = ""
        CType(pic, PictureBox).Image = Nothing
        ' Both properties are cleared, so neither the shown image nor its file path stays behind.
        CType(pic, PictureBox).ImageLocation = ""
    End Sub

    ' 命令菜单：本程序没有这项功能
    Public Sub ShowCommandMenu()
    End Sub
#End Region

End Module
End Namespace
