Imports VALLERIA
Imports System.IO
Imports System.Net

Namespace Global.ETSTJN66JF2kELy8Kc
Partial Module UNpdn3jjtgQwQ1GIbO
    Dim UpdateConfigDs As New DataSet()
    Dim UpdateDownloader As New WebClient()
    Dim UpdateDestPath As String = Application.StartupPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776686) '下载目录
    Dim UpdateServerUrl As String = "http://update.example/update/cjsxsm_version.xml"
    Dim UpdateTag As Object
    Dim UpdateState As Object
    Public cyendzw As Integer
    Public csqbjhsj As Integer
#Region "打开更新文件所在目录"
    Public Sub OpenUpdateDir(ByVal dirPath As Object)
        Try
            Dim IsEmptyPath As Boolean = KntxQzGMOsb(dirPath)
            If IsEmptyPath Then
                Exit Sub
            End If
            Process.Start(CStr(dirPath))
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776700) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776736))
        End Try
    End Sub

    Public Sub PlayOpenVideo()
        Dim hansdfh As String = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.cNsxI5eVD04 & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776752)
        Try
            If Not File.Exists(hansdfh) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776792), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776848))
                Exit Sub
            End If
            Process.Start(hansdfh)
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776864) & ex.Message & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776900), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776940))
        End Try
    End Sub
#End Region

#Region "软件自动更新模块"
    '软件启动后的更新检测
    Public Sub StartUpdateMsgBox()
        Try
            Dim UpdateMsgBox As VALLERIA.Frm_UpdateMsgBox = My.Forms.Frm_UpdateMsgBox
            If UpdateMsgBox.Visible <> True Then
                UpdateMsgBox.ShowDialog()
            End If
            UpdateMsgBox = Nothing
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776956) & ex.Message & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(776992), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777032))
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
            Dim text As String = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777048)
            strUpdateAppText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777070) & Environment.NewLine
            strUpdateAppText &= d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777122)
            '检测是否断开连接
            error_stop = Not My.Computer.Network.IsAvailable
            If error_stop Then
                strUpdateAppText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777136)
            Else
                BcwxQVPIisf()
                CheckAppUpdateBegin()
                ReadPathUpdateConfig()
                CheckUpdateFiles()
                error_stop = UpdateConfigDs.Tables.Count = 0
                If error_stop Then
                    strUpdateAppText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777182)
                Else
                    error_stop = UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777228)).Rows.Count = 0
                    If error_stop Then
                        strUpdateAppText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777240)
                    Else
                        '软件有新版
                        CheckAppUpdate = True
                        text = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777286)
                        count = UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777320)).Rows.Count - 1
                        For index = 0 To count
                            FileName = UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777332)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777344))
                            ExeName = My.Computer.FileSystem.GetName(Application.ExecutablePath)
                            If FileName = ExeName Then
                                '''描述
                                strUpdateAppText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777360) & UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777384)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777396))
                                strUpdateAppText = strUpdateAppText & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777414) & Environment.NewLine
                                strUpdateAppText &= d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777442)
                            End If
                        Next
                    End If
                End If
            End If
            aKWxQWEkr1i()
            UpdateConfigDs.Clear()
            MainForm = My.Forms.Frm_Main
            MainForm.E43MqViEit4().Text = text
            MainForm.NQZMotSNwml().Text = text
            If CheckAppUpdate Then
                MainForm.E43MqViEit4().ForeColor = Color.Blue
                MainForm.NQZMotSNwml().ForeColor = Color.Blue
            Else
                MainForm.E43MqViEit4().ForeColor = Color.Black
                MainForm.NQZMotSNwml().ForeColor = Color.Black
            End If
            MainForm = Nothing
            My.Forms.Frm_UpdateMsgBox.strUpdateAppText = strUpdateAppText
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777460) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777496))
            CheckAppUpdate = False
        End Try
    End Function

    '创建本地更新目录并下载更新信息文件
    Private Sub CheckAppUpdateBegin()
        Dim SourceUrl As String
        Dim DestFile As String
        Try
            If Not Directory.Exists(UpdateDestPath) Then
                Directory.CreateDirectory(UpdateDestPath)
            End If
            '下载服务器上的更新信息文件
            SourceUrl = UpdateServerUrl & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777512)
            DestFile = UpdateDestPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777544)
            UpdateDownloader.DownloadFile(SourceUrl, DestFile)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReadPathUpdateConfig()
        Try
            '文件是否存在
            Dim IsReadLocalFail As Boolean = Not File.Exists(UpdateDestPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777578))
            If IsReadLocalFail Then
                Exit Sub
            End If
            '存在则读取文件
            UpdateConfigDs.ReadXml(UpdateDestPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777612))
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
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777646) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777682))
        End Try
    End Sub

    Private Sub CheckUpdateFiles()
        Dim RemoteVersion As String
        Dim LocalVersion As String
        Dim FileLastModifiedTime As DateTime
        Dim FilePath As String
        Dim LasttModifiedTime As DateTime
        Dim IsUpToDate As Boolean
        If UpdateConfigDs.Tables.Count = 0 Then
            Exit Sub
        End If
        Try
            Dim count As Integer = UpdateConfigDs.Tables(0).Rows.Count - 1
            For index As Integer = 0 To count
                If UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777698)).Rows.Count > 0 Then
                    '文件是否存在
                    If File.Exists(Application.StartupPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777710) & UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777716)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777728))) Then
                        RemoteVersion = UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777744)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777756))
                        If Not KntxQzGMOsb(RemoteVersion) Then
                            LocalVersion = fOcxQ0GlEOg(Application.StartupPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777774) & UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777780)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777792)))
                            If CompareVersionParts(Split(LocalVersion, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777814)), Split(RemoteVersion, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777808))) >= 0 Then
                                UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777820)).Rows(index).Delete()
                                CheckUpdateFiles()
                                Exit Sub
                            End If
                        Else
                            FilePath = Application.StartupPath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777832) & UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777838)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777850))
                            FileLastModifiedTime = File.GetLastWriteTime(FilePath)
                            LasttModifiedTime = UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777866)).Rows(index).Item(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777878))
                            '比较结果,文件是否已是最新
                            IsUpToDate = FileLastModifiedTime >= LasttModifiedTime
                            If IsUpToDate Then
                                UpdateConfigDs.Tables(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777910)).Rows(index).Delete()
                                CheckUpdateFiles()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777922) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(777958))
        End Try
    End Sub

    Private Function CompareVersionParts(ByVal LocalParts() As String, ByVal RemoteParts() As String) As Integer
        Dim PartCount As Integer = Math.Max(LocalParts.Length, RemoteParts.Length)
        For i As Integer = 0 To PartCount - 1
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
