Imports VALLERIA
Namespace Global.AppModules
Partial Module ModPublic
    ' The values and routines the forms reach as ModPublic.X; each hands on to the shared object
    ' or routine that does the job.

    Public GblBlnRunCkRgt As Boolean                          ' 正在检查权限时不打开起始页
    Public gblnReturnToMain As Boolean
    Public AutoReleaseMemory As Boolean                       ' 关闭窗体时释放内存
    ''' <summary>
    ''' SysLog and gclsLog both start from SystemLogRecord. Each field here is assigned once, when
    ''' the module initializes, so later reassigning the source name does not update it.
    ''' </summary>
    Public SysLog As clsSystemLogRecord = SystemLogRecord
    Public gclsLog As clsSystemLogRecord = SystemLogRecord
    Public DgvSetting As clsDataGridViewSetting = DataGridViewSetting
    Public gclsDisplay As clsDataGridViewSetting = DataGridViewSetting
    Public gclsDb As clsDatabaseLink = DatabaseLink
    Public gclsIncome As clsIncomeInfo = IncomeInfo
    Public gclsMember As clsFamilyMember = FamilyMember
    Public gclsUser As clsUserInfo = UserInfo
    Public objCalendar As clsHuangLi = HuangLi

    ' 软件的版本
    Public Class gSystem
        ''' <summary>
        ''' Read once from VersionInfo when gSystem is first used.
        ''' </summary>
        Public Shared strWorkVer As String = VersionInfo
    End Class

    ''' <summary>
    ''' Private, so only this module's files can call it; ShowStartForm uses it to reject an empty
    ''' saved start page.
    ''' </summary>
    Private Function IsEmptyInfo(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Is_Empty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function IsEmptyText(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Public Function Round_Num(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Double
        Return RoundValue(Value, Digits)
    End Function

    ''' <summary>
    ''' Forwards n as the whole-number flag and o as the include-bounds flag. Leaving both bounds at
    ''' -1 skips the range check entirely.
    ''' </summary>
    Public Function Check_Range(ByVal ctrl As Object, Optional ByVal MinValue As Double = -1, Optional ByVal MaxValue As Double = -1, Optional ByVal Text As String = "", Optional ByVal n As Boolean = False, Optional ByVal o As Boolean = False) As Boolean
        Return AppFunctions.ValidateNumberRange(ctrl, MinValue, MaxValue, Text, n, o)
    End Function

    Public Function Db_Connected() As Boolean
        Return Db_Is_Ready()
    End Function

    ''' <summary>
    ''' Only disconnects; the next query is left to open the link again.
    ''' </summary>
    Public Sub Reset_Connect()
        DatabaseLink.DbDisconnect()
    End Sub

    ' 恢复默认设置后重新读取系统设置
    Public Sub LoadSystemSetting()
        ' Only the bank rate settings are reloaded here.
        SystemRoutines.AppRoutines.LoadBankRateSettings()
    End Sub

    ' 用 SQL 的第一列填充下拉框
    Public Sub Fill_Control(ByVal ctrl As Object, ByVal Sql As String, Optional ByVal h As Boolean = False, Optional ByVal m As Boolean = False, Optional ByVal n As String = "", Optional ByVal o As Boolean = True)
        Dim items As New List(Of Object)
        Try
            ' n is appended straight to Sql, so it must begin with its own space.
            Rs = DatabaseLink.QueryExt(Sql & n)
            Do While Not Rs.EOF
                items.Add(Rs.Fields(0).Value)
                Rs.MoveNext()
            Loop
            Rs.Close()
            Rs = Nothing
            DatabaseLink.DbDisconnect()
            ' With o at its default True, rows A and B give the list "", A, B.
            If o Then items.Insert(0, "")
            CType(ctrl, ComboBox).DataSource = items
        Catch ex As Exception
            ' 同 AppRoutines.FillComboFromSql (按名称填充下拉框)
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ' 记下主窗体的背景
    Private Sub SaveBackgroundSetting(ByVal aFrm As Object, ByVal sKey As String, ByVal FormName As String)
        ' An empty key becomes the control's name plus "_Background", so Frm_Main gives
        ' "Frm_Main_Background".
        If IsEmptyValue(sKey) Then sKey = CType(aFrm, Control).Name & "_Background"
        ' The stored text is the key and the image name, each followed by "|".
        SystemInfo.Save_Data_No_Msg(TableSysInfo, KeySysInfo, FieldsSysInfo, sKey & "|" & FormName & "|", sKey)
    End Sub

    ' 下面几项是其他产品的功能，本程序没有
    Public Function Code_Locked(ByVal Code As Object) As Boolean
        ' Always returns False, so callers treat every code as unlocked.
        Return False
    End Function

    ''' <summary>
    ''' These routines do nothing when called.
    ''' </summary>
    Public Sub UpdateStatistics()
    End Sub

    Public Sub DisplayMonthText(ByVal rtb As Object)
    End Sub

    Public Sub DisplayYearText(ByVal rtb As Object)
    End Sub

    Public Sub DisplayBeforeYearText(ByVal rtb As Object)
    End Sub
End Module
End Namespace
