Imports VALLERIA
Imports System.IO
Imports System.Net

Namespace Global.AppModules
Partial Module AppFunctions
    ''' <summary>
    ''' Shared by CheckAppUpdate's steps: ReadPathUpdateConfig fills it from the downloaded file,
    ''' CheckUpdateFiles deletes the rows that need no update, and CheckAppUpdate reads what is
    ''' left, then clears it.
    ''' </summary>
    Dim UpdateConfigDs As New DataSet()
    Dim UpdateDownloader As New WebClient()
    ''' <summary>
    ''' Evaluated once when the module is first used, so the download folder is fixed under the
    ''' program's startup folder for the whole run.
    ''' </summary>
    Dim UpdateDestPath As String = Application.StartupPath & StringLookup.HiddenStringTable.GetHiddenText(776686) '下载目录
    Dim UpdateServerUrl As String = "http://update.example/update/cjsxsm_version.xml"
    Dim UpdateTag As Object
    Dim UpdateState As Object
    Public cyendzw As Integer
    Public csqbjhsj As Integer
#Region "打开更新文件所在目录"
    ''' <summary>
    ''' An empty or DBNull path returns without a message; any failure in Process.Start is shown
    ''' with its exception text.
    ''' </summary>
    Public Sub OpenUpdateDir(ByVal dirPath As Object)
        Try
            Dim IsEmptyPath As Boolean = IsEmptyOrDbNull(dirPath)
            If IsEmptyPath Then
                Exit Sub
            End If
            Process.Start(CStr(dirPath))
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(776700) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(776736))
        End Try
    End Sub

    Public Sub PlayOpenVideo()
        Dim videoPath As String = SharedState.GlobalDefinitions.AppPath & StringLookup.HiddenStringTable.GetHiddenText(776752)
        Try
            ' A missing file is checked first, so it gets its own message instead of the exception
            ' text from the Catch.
            If Not File.Exists(videoPath) Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(776792), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(776848))
                Exit Sub
            End If
            Process.Start(videoPath)
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(776864) & ex.Message & StringLookup.HiddenStringTable.GetHiddenText(776900), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(776940))
        End Try
    End Sub
#End Region

#Region "软件自动更新模块"
    '软件启动后的更新检测
    Public Sub StartUpdateMsgBox()
        Try
            Dim UpdateMsgBox As VALLERIA.Frm_UpdateMsgBox = My.Forms.Frm_UpdateMsgBox
            ' ShowDialog throws on a form that is already visible, so the box is only shown
            ' modally when it is not on screen yet.
            If UpdateMsgBox.Visible <> True Then
                UpdateMsgBox.ShowDialog()
            End If
            UpdateMsgBox = Nothing
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(776956) & ex.Message & StringLookup.HiddenStringTable.GetHiddenText(776992), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(777032))
        End Try
    End Sub

    '检测更新
    Public Function CheckAppUpdate() As Boolean
        Dim count As Integer
        Dim strUpdateAppText As String
        Dim ExeName As String
        Dim index As Integer
        Dim FileName As String
        Dim MainForm As VALLERIA.Frm_Main
        Dim error_stop As Boolean
        Try
            CheckAppUpdate = False
            Dim text As String = StringLookup.HiddenStringTable.GetHiddenText(777048)
            strUpdateAppText = StringLookup.HiddenStringTable.GetHiddenText(777070) & Environment.NewLine
            strUpdateAppText &= StringLookup.HiddenStringTable.GetHiddenText(777122)
            '检测是否断开连接
            error_stop = Not My.Computer.Network.IsAvailable
            ' With no network, the download and comparison steps are skipped entirely and only the
            ' offline text is handed to the message box.
            If error_stop Then
                strUpdateAppText = StringLookup.HiddenStringTable.GetHiddenText(777136)
            Else
                ' The order matters: the list is downloaded, then read into UpdateConfigDs, then
                ' pruned of up-to-date files, and only then counted.
                LoadConfig()
                CheckAppUpdateBegin()
                ReadPathUpdateConfig()
                CheckUpdateFiles()
                ' No tables means nothing could be read from the downloaded list; an empty table
                ' means every listed file was found up to date.
                error_stop = UpdateConfigDs.Tables.Count = 0
                If error_stop Then
                    strUpdateAppText = StringLookup.HiddenStringTable.GetHiddenText(777182)
                Else
                    error_stop = UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777228)).Rows.Count = 0
                    If error_stop Then
                        strUpdateAppText = StringLookup.HiddenStringTable.GetHiddenText(777240)
                    Else
                        '软件有新版
                        CheckAppUpdate = True
                        text = StringLookup.HiddenStringTable.GetHiddenText(777286)
                        count = UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777320)).Rows.Count - 1
                        ' Only a row whose file name equals the running executable's own file name
                        ' replaces the message; if several rows match, the last one wins.
                        For index = 0 To count
                            FileName = UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777332)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777344))
                            ExeName = My.Computer.FileSystem.GetName(Application.ExecutablePath)
                            If FileName = ExeName Then
                                '''描述
                                strUpdateAppText = StringLookup.HiddenStringTable.GetHiddenText(777360) & UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777384)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777396))
                                strUpdateAppText = strUpdateAppText & StringLookup.HiddenStringTable.GetHiddenText(777414) & Environment.NewLine
                                strUpdateAppText &= StringLookup.HiddenStringTable.GetHiddenText(777442)
                            End If
                        Next
                    End If
                End If
            End If
            ' Clear empties the shared DataSet's rows so the next call's ReadXml does not add to
            ' this call's rows.
            DeleteTempDirectory()
            UpdateConfigDs.Clear()
            MainForm = My.Forms.Frm_Main
            MainForm.txtStatus.Text = text
            ' Blue status text marks that at least one file still needs an update.
            If CheckAppUpdate Then
                MainForm.txtStatus.ForeColor = Color.Blue
            Else
                MainForm.txtStatus.ForeColor = Color.Black
            End If
            MainForm = Nothing
            My.Forms.Frm_UpdateMsgBox.strUpdateAppText = strUpdateAppText
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(777460) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(777496))
            ' Any exception makes the result False, even if an update was found before the
            ' failure.
            CheckAppUpdate = False
        End Try
    End Function

    '创建本地更新目录并下载更新信息文件
    Private Sub CheckAppUpdateBegin()
        Dim SourceUrl As String
        Dim DestFile As String
        ' Every failure here, including a failed download, is swallowed; the next steps then work
        ' from whatever file is at DestFile, if any.
        Try
            If Not Directory.Exists(UpdateDestPath) Then
                Directory.CreateDirectory(UpdateDestPath)
            End If
            '下载服务器上的更新信息文件
            SourceUrl = UpdateServerUrl & StringLookup.HiddenStringTable.GetHiddenText(777512)
            DestFile = UpdateDestPath & StringLookup.HiddenStringTable.GetHiddenText(777544)
            UpdateDownloader.DownloadFile(SourceUrl, DestFile)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReadPathUpdateConfig()
        Try
            '文件是否存在
            Dim IsReadLocalFail As Boolean = Not File.Exists(UpdateDestPath & StringLookup.HiddenStringTable.GetHiddenText(777578))
            ' Each early exit leaves UpdateConfigDs as it is, and CheckAppUpdate's table and row
            ' counts turn that into its failure text.
            If IsReadLocalFail Then
                Exit Sub
            End If
            '存在则读取文件
            UpdateConfigDs.ReadXml(UpdateDestPath & StringLookup.HiddenStringTable.GetHiddenText(777612))
            IsReadLocalFail = UpdateConfigDs.Tables.Count = 0
            '本地文件中没有取到需要的节点
            If IsReadLocalFail Then
                Exit Sub
            End If
            '本地文件中的节点为空
            IsReadLocalFail = UpdateConfigDs.Tables(0).Rows.Count <= 0 Or UpdateConfigDs Is Nothing
            If IsReadLocalFail Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(777646) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(777682))
        End Try
    End Sub

    Private Sub CheckUpdateFiles()
        Dim RemoteVersion As String
        Dim LocalVersion As String
        Dim FileLastModifiedTime As DateTime
        Dim FilePath As String
        Dim LasttModifiedTime As DateTime
        Dim IsUpToDate As Boolean
        ' With no tables loaded there is nothing to compare, and the rows are left as they are.
        If UpdateConfigDs.Tables.Count = 0 Then
            Exit Sub
        End If
        Try
            ' The loop bound comes from the first table, while the rows are read from a table
            ' chosen by name.
            Dim count As Integer = UpdateConfigDs.Tables(0).Rows.Count - 1
            For index As Integer = 0 To count
                If UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777698)).Rows.Count > 0 Then
                    '文件是否存在
                    If File.Exists(Application.StartupPath & StringLookup.HiddenStringTable.GetHiddenText(777710) & UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777716)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777728))) Then
                        RemoteVersion = UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777744)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777756))
                        ' A row with a version is judged by the file's version number; a row
                        ' without one is judged by its last-modified time instead.
                        If Not IsEmptyOrDbNull(RemoteVersion) Then
                            LocalVersion = GetFileVersion(Application.StartupPath & StringLookup.HiddenStringTable.GetHiddenText(777774) & UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777780)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777792)))
                            ' A local version equal to or newer than the server's marks the file
                            ' as current, so its row is deleted.
                            If CompareVersionParts(Split(LocalVersion, StringLookup.HiddenStringTable.GetHiddenText(777814)), Split(RemoteVersion, StringLookup.HiddenStringTable.GetHiddenText(777808))) >= 0 Then
                                UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777820)).Rows(index).Delete()
                                ' After a deletion the scan restarts from index 0 by calling
                                ' itself, instead of continuing the loop over a table that has
                                ' just changed; each call removes at most one row.
                                CheckUpdateFiles()
                                Exit Sub
                            End If
                        Else
                            FilePath = Application.StartupPath & StringLookup.HiddenStringTable.GetHiddenText(777832) & UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777838)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777850))
                            FileLastModifiedTime = File.GetLastWriteTime(FilePath)
                            LasttModifiedTime = UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777866)).Rows(index).Item(StringLookup.HiddenStringTable.GetHiddenText(777878))
                            '比较结果,文件是否已是最新
                            IsUpToDate = FileLastModifiedTime >= LasttModifiedTime
                            If IsUpToDate Then
                                UpdateConfigDs.Tables(StringLookup.HiddenStringTable.GetHiddenText(777910)).Rows(index).Delete()
                                CheckUpdateFiles()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(777922) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(777958))
        End Try
    End Sub

    Private Function CompareVersionParts(ByVal LocalParts() As String, ByVal RemoteParts() As String) As Integer
        Dim PartCount As Integer = Math.Max(LocalParts.Length, RemoteParts.Length)
        For i As Integer = 0 To PartCount - 1
            ' A part that is not a number makes CInt throw, and the exception reaches
            ' CheckUpdateFiles' Catch.
            Dim LocalPart As Integer = If(i < LocalParts.Length, CInt(LocalParts(i)), 0)
            Dim RemotePart As Integer = If(i < RemoteParts.Length, CInt(RemoteParts(i)), 0)
            If LocalPart <> RemotePart Then
                Return If(LocalPart > RemotePart, 1, -1)
            End If
        Next
        Return 0
    End Function
#End Region
End Module
End Namespace
