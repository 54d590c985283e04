Imports VALLERIA
Imports System.IO
Imports System.Xml
Imports SharedValues
Namespace Global.SystemRoutines
Partial Module UpdateModule

    Private dsUpdate As DataSet = New DataSet
    Private wcDownload As System.Net.WebClient = New System.Net.WebClient
    Private TempPath As String = Application.StartupPath & "\temp"
    Private UpdateServerPath As String = ""
    Private objform As Object
    Private obj As Object
    Public AppID As Integer
    Public VerID As Integer
    '****************************************************************
    '启动系统Home帮助
    '传入参数：filename,
    '****************************************************************
    Public Sub OpenFile(ByVal filename As Object)
        ' IsFileExists only forwards to IsEmptyValue, so the file or URL is launched through the
        ' shell only when that check reports False; otherwise the call returns silently.
        Try
            If IsFileExists(filename) = False Then
                System.Diagnostics.Process.Start(filename)
            Else
                Exit Sub
            End If
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message, vbExclamation, "持家系统提示")
        End Try
    End Sub
    '****************************************************************
    '启动系统帮助
    '****************************************************************
    Public Sub ShowHelp()
        ' The help file is looked for under pathAll, which reads
        ' SharedState.GlobalDefinitions.AppPath rather than Application.StartupPath, unlike the
        ' update routines below.
        Dim filename As String = pathAll & "\Help\JALTAZO_Help.chm"
        Try
            ' Existence is checked first so that a missing help file gets its own message telling
            ' the user to reinstall; other launch failures fall through to the catch.
            If System.IO.File.Exists(filename) = False Then
                MsgBox("帮助已不存在，无法打开，请尝试重新安装软件即可解决！", vbExclamation, "持家系统提示")
                Exit Sub
            End If
            System.Diagnostics.Process.Start(filename)
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message & "请到程序目录中手动打开帮助文件即可。" _
          , vbExclamation, "持家系统提示")
        End Try
    End Sub
    '****************************************************************
    '显示更新提示窗口
    '****************************************************************
    Public Sub ShowUpdateMsgBox()
        ' Flag is used as a temporary for each condition, as in the rest of the module.
        Dim Flag As Boolean
        Try
            Dim f As VALLERIA.Frm_UpdateMsgBox
            ' My.Forms returns the project's default instance, so repeated calls reuse the same
            ' form object instead of creating a new one.
            f = My.Forms.Frm_UpdateMsgBox
            ' ShowDialog on a form that is already visible throws InvalidOperationException, so
            ' the modal dialog is opened only when the default instance is hidden.
            Flag = f.Visible = False
            If Flag Then
                f.ShowDialog()
            End If
            f = Nothing
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message & "请到程序目录中手动打开帮助文件即可。" _
          , vbExclamation, "持家系统提示")
        End Try
    End Sub
    '****************************************************************
    '系统升级
    '****************************************************************
    Public Function CheckUpdate() As Boolean
        Dim Msg As String
        Dim k, j As Integer
        Dim strappname As String
        Dim Flag As Boolean
        Dim frmMain As VALLERIA.Frm_Main
        Dim TmpText As String
        Dim strFPath As String
        Try
            ' The function's own name holds the result; it becomes True only when rows survive
            ' filtering, and the catch resets it to False.
            CheckUpdate = False
            TmpText = "检查更新升级..."
            Msg = "发现新版本-持家系统，请点击【立即更新】按钮进行" & Environment.NewLine()
            Msg = Msg & "更新升级！"
            ' Without a network connection the whole download step is skipped, and only the status
            ' text and message are updated.
            Flag = Not My.Computer.Network.IsAvailable
            If Flag Then
                '没有联网，不能进行更新
                Msg = "您电脑目前没有联网，无法检测，请稍后再试！"
            Else
                ' These four calls must run in this order: GetServerPath fills UpdateServerPath
                ' for the download, the download writes temp\UpdateList.xml for LoadUpdateList,
                ' and FilterUpdateList prunes the rows LoadUpdateList read into dsUpdate.
                GetServerPath()
                DownloadUpdateList()
                LoadUpdateList()
                FilterUpdateList()
                ' dsUpdate has no tables when the list file was missing or could not be read,
                ' which is reported the same as being up to date.
                Flag = dsUpdate.Tables.Count = 0
                If Flag Then
                    Msg = "您目前的版本已经是最新版，不需要更新升级！"
                Else
                    ' DataSet.Clear at the end empties rows but keeps tables, so on a later check
                    ' this row count, not the table count, is what detects an empty list.
                    Flag = dsUpdate.Tables("file").Rows.Count = 0
                    If Flag Then
                        Msg = "您目前的版本已经是最新版，不需要更新升级！"
                    Else
                        CheckUpdate = True
                        TmpText = "检查更新(有最新版下载)..."
                        k = dsUpdate.Tables("file").Rows.Count - 1
                        ' Every remaining row keeps the generic message unless its target equals
                        ' the running executable's file name; then the message names that row's
                        ' version, and a later matching row overwrites an earlier one.
                        For j = 0 To k
                            strFPath = dsUpdate.Tables("file").Rows(j).Item("target")
                            strappname = My.Computer.FileSystem.GetName(Application.ExecutablePath)
                            Flag = strFPath = strappname
                            If Flag Then
                                Msg = "发现新版本-持家系统" & dsUpdate.Tables("file").Rows(j).Item("version")
                                Msg = Msg & "，请点击【立即更新】按钮" & Environment.NewLine()
                                Msg = Msg & "进行更新升级！"
                            End If
                        Next
                    End If
                End If
            End If
            ' The temp folder and the loaded rows are discarded right after the check, so each
            ' call downloads and filters the list afresh.
            DeleteTempFolder()
            dsUpdate.Clear()

            frmMain = My.Forms.Frm_Main
            frmMain.tsslCheckUpdate.Text = TmpText
            frmMain.tsslUpdateStatus.Text = TmpText
            ' Blue status text marks that an update is available and black that none is; both
            ' status labels always get the same text and color.
            Flag = CheckUpdate
            If Flag = False Then
                frmMain.tsslCheckUpdate.ForeColor = System.Drawing.Color.Black
                frmMain.tsslUpdateStatus.ForeColor = System.Drawing.Color.Black
            Else
                frmMain.tsslCheckUpdate.ForeColor = System.Drawing.Color.Blue
                frmMain.tsslUpdateStatus.ForeColor = System.Drawing.Color.Blue
            End If
            frmMain = Nothing
            ' The message is handed to the update dialog's default instance, so ShowUpdateMsgBox
            ' displays whatever the last check produced.
            My.Forms.Frm_UpdateMsgBox.strUpdateAppText = Msg
            ' The check result is also stored in PublicStatic.ReEditReport for other parts of the
            ' program.
            PublicStatic.ReEditReport = CheckUpdate
        Catch excp As Exception
            ' A failed download reaches here because DownloadUpdateList rethrows; the function
            ' then returns False and the status labels are left unchanged.
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message, vbExclamation, "持家系统提示")
            CheckUpdate = False
        End Try
    End Function
    '********************************************************************
    '下载文件
    '升级文件列表存在于： UpdateServerPath & "UpdateList.xml"
    '********************************************************************
    Private Sub DownloadUpdateList()
        Dim FtpUpLoadUrl As String
        Try
            ' The temp folder under the startup path is created on demand, since
            ' WebClient.DownloadFile does not create missing directories.
            If System.IO.Directory.Exists(TempPath) = False Then
                System.IO.Directory.CreateDirectory(TempPath)
            End If
            ' UpdateServerPath is used as a plain prefix, so it must already end with a separator
            ' for the file name to be appended correctly.
            FtpUpLoadUrl = UpdateServerPath & "UpdateList.xml"
            Dim ttpath As String = TempPath & "\UpdateList.xml"
            wcDownload.DownloadFile(FtpUpLoadUrl, ttpath)
        Catch excp As Exception
            ' The exception is passed to the caller, so CheckUpdate's catch shows the one error
            ' message and stops the check.
            Throw
        End Try

    End Sub
    '********************************************************************
    '判断更新文件列表
    '********************************************************************
    Private Sub LoadUpdateList()
        Try
            ' A missing list leaves dsUpdate as it was, which CheckUpdate treats as no update.
            If System.IO.File.Exists(TempPath & "\UpdateList.xml") = False Then
                Exit Sub
            Else
                ' ReadXml infers tables from the XML; the code below expects a table named file
                ' whose rows carry target, version and lastmodifydate values.
                dsUpdate.ReadXml(TempPath & "\UpdateList.xml")
            End If
            If dsUpdate.Tables.Count = 0 Then
                Exit Sub
            End If
            If dsUpdate.Tables(0).Rows.Count <= 0 Or dsUpdate Is Nothing Then
                Exit Sub
            End If
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message _
          , vbExclamation, "持家系统提示")
        End Try
    End Sub
    '********************************************************************
    '移除升级列表中不需要更新的文件
    '********************************************************************
    Private Sub FilterUpdateList()
        Dim FileVerA, FileVerB As String
        Dim Flag, Flag2 As Boolean
        Dim ApplicationPath As String
        Dim AppFileVerA, AppFileVerB As Integer
        Dim FileLastTime, appLastTime As Date
        Dim i As Integer

        ' With no tables there is nothing to filter, so the method returns before entering the try
        ' block.
        Flag = dsUpdate.Tables.Count = 0
        If Flag Then Exit Sub
        Try
            For i = 0 To dsUpdate.Tables(0).Rows.Count - 1
                Flag = dsUpdate.Tables("file").Rows.Count > 0
                If Flag Then
                    ' Only rows whose target already exists in the startup folder are compared;
                    ' rows for files not yet installed are kept as updates.
                    Flag2 = System.IO.File.Exists(Application.StartupPath & "\" & dsUpdate.Tables("file").Rows(i).Item("target"))
                    If Flag2 Then
                        FileVerA = dsUpdate.Tables("file").Rows(i).Item("version")      '更新列表中的程序版本
                        ' When the row's version value is not reported empty by IsFileExists,
                        ' versions decide; otherwise the row's lastmodifydate is compared with the
                        ' file's write time.
                        Flag2 = Not IsFileExists(FileVerA)
                        If Flag2 Then
                            FileVerB = GetFileVersion(Application.StartupPath & "\" & dsUpdate.Tables("file").Rows(i).Item("target")) '程序目录中的程序版本
                            '程序目录中的版本大于等于升级列表中的版本时，不需要升级则删除
                            Flag2 = New System.Version(FileVerB) >= New System.Version(FileVerA)
                            If Flag2 Then
                                dsUpdate.Tables("file").Rows(i).Delete()
                                ' After a row is removed, the method calls itself and returns, so
                                ' the scan starts again from the first row of the changed table
                                ' instead of continuing with shifted indexes.
                                FilterUpdateList()
                                Exit Sub
                            End If
                        Else
                            ApplicationPath = Application.StartupPath & "\" & dsUpdate.Tables("file").Rows(i).Item("target")
                            FileLastTime = System.IO.File.GetLastWriteTime(ApplicationPath)   '文件修改时间
                            appLastTime = dsUpdate.Tables("file").Rows(i).Item("lastmodifydate") '升级列表中的文件修改日
                            ' If the local file was written at the same time as, or later than,
                            ' the date listed for it, the row is dropped.
                            Flag2 = FileLastTime >= appLastTime   '列表中的文件日期不大于程序目录中时，不更新
                            If Flag2 Then
                                dsUpdate.Tables("file").Rows(i).Delete()
                                FilterUpdateList()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message _
          , vbExclamation, "持家系统提示")
            Exit Sub
        End Try
    End Sub

    '********************************************************************
    '获取文件版本号
    '********************************************************************
    Private Function GetFileVersion(ByVal file As Object) As String
        Dim Flag As Boolean
        Dim version As String
        Dim strReturnVersion As String
        Try
            ' A missing file yields Nothing rather than an exception.
            Flag = System.IO.File.Exists(file) = False
            If Flag Then
                strReturnVersion = Nothing
            Else
                ' FileVersion is the version string stored in the file's version resource, which
                ' FilterUpdateList parses with System.Version.
                version = System.Diagnostics.FileVersionInfo.GetVersionInfo(file).FileVersion.ToString()
                strReturnVersion = version
            End If
        Catch excp As Exception
            ' Any failure reading the version resource also yields Nothing, so callers receive
            ' Nothing instead of an exception.
            strReturnVersion = Nothing
        End Try
        Return strReturnVersion
    End Function
    '********************************************************************
    '取得服务器地址
    '文件存在于程序目录下的ServerUrl.xml
    '********************************************************************
    Private Sub GetServerPath()
        Dim filename As String
        Dim xmlOpen As VALLERIA.XmlFiles
        Dim xmld As XmlDocument
        Try
            filename = Application.StartupPath & "\ServerUrl.xml"
            xmld = New XmlDocument
            ' The server address is read from the serverurl node of ServerUrl.xml beside the
            ' executable.
            xmlOpen = New VALLERIA.XmlFiles(filename)
            UpdateServerPath = xmlOpen.GetNodeValue("//serverurl")
            ' The stored node value is passed through CryptoHelper.De_Mi before it becomes the
            ' prefix that DownloadUpdateList puts in front of UpdateList.xml.
            UpdateServerPath = CryptoHelper.De_Mi(UpdateServerPath)
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message _
          , vbExclamation, "持家系统提示")
        End Try
    End Sub
    '********************************************************************
    '删除文件夹temp
    '********************************************************************
    Private Sub DeleteTempFolder()
        Dim Flag As Boolean

        Try
            Flag = System.IO.Directory.Exists(TempPath)
            If Flag Then
                ' Files are deleted first because Directory.Delete without the recursive flag
                ' fails on a folder that still contains files.
                DeleteFiles(GetAllFiles(TempPath))
                System.IO.Directory.Delete(TempPath)
            Else
                Exit Sub
            End If
        Catch excp As Exception
            MsgBox("系统无法完成该操作，原因是：" & Chr(13) + Chr(10) & excp.Message _
          , vbExclamation, "持家系统提示")
        End Try
    End Sub
    '********************************************************************
    '程序的执行路径
    '********************************************************************
    Private ReadOnly Property pathAll() As String
        Get
            Return SharedState.GlobalDefinitions.AppPath
        End Get
    End Property
    '********************************************************************
    '检查空值（Nothing、DBNull、空字符串）
    '********************************************************************
    Private Function IsFileExists(ByVal value As Object) As Boolean
        ' Despite its name, this returns IsEmptyValue's result, so True means the value is empty,
        ' not that a file exists.
        Return IsEmptyValue(value)
    End Function
    '********************************************************************
    '获取文件夹中的所有文件
    '********************************************************************
    Private Function GetAllFiles(ByVal strFolder As String) As String()
        ' Only files directly inside the folder are returned; subfolders and their contents are
        ' not listed.
        Return System.IO.Directory.GetFiles(strFolder)
    End Function

End Module
End Namespace
