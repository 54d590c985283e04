Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Threading

''' <summary>
''' Runs a self-update for the program in its startup folder. When the form is shown, a worker
''' thread running downLoadFiles checks connectivity and asks the user, decodes the server base
''' address from ServerUrl.xml, downloads UpdateList.xml into a temp folder and loads it into the
''' shared UPdateDataSet, where isChkUpdateMethod drops each file that is already current. The
''' remaining files are fetched one at a time with WebClient.DownloadFileAsync: the worker spins on
''' a flag that the completion handler sets, while the progress handler updates labels and bars from
''' the shared byte counters. isUpdateFiles then kills matching processes and copies the files over
''' their targets, after which the program can be launched. Each orderly exit goes through
''' exitThisApp, which deletes the temp folder and is the only code that lets FormClosing allow the
''' window to close.
''' </summary>
Public Class Frm_AutoUpdate

    ''' <summary>
    ''' Set only by exitThisApp. FormClosing cancels every close attempt while it is False, so the
    ''' window closes only through that method.
    ''' </summary>
    Private isCloseThisForm As Boolean = False
    ''' <summary>
    ''' Decoded server base address filled by isGetServerURL. File names are appended to it by plain
    ''' concatenation, so it must already end with the separator the server expects.
    ''' </summary>
    Private strUrlAddress As String = ""
    ''' <summary>
    ''' Holds the downloaded update list. Its File table has one row per file, and the methods below
    ''' read its target, fileName, version, lastModifyDate, fileLength and startupApp columns.
    ''' isChkUpdateMethod deletes rows that need no update, so the later steps see only files still
    ''' to fetch.
    ''' </summary>
    Private UPdateDataSet As New System.Data.DataSet

    ''' <summary>
    ''' Accumulated with += in chkAllowDownloadByte and not reset anywhere in this class, so it is
    ''' computed once per run. It is the overall bar maximum and the clamp for the overall progress
    ''' figure.
    ''' </summary>
    Private allowDownloadTotalByte As Long ''''记录总共要下载多大的字节
    Private currRunThread As Thread  ''''启动下载线程
    ''' <summary>
    ''' Cleared by the worker before each DownloadFileAsync and set by
    ''' webClient_DownloadFileCompleted. The worker spins on it, which turns the asynchronous
    ''' downloads into a one-at-a-time sequence.
    ''' </summary>
    Private isContinueDownNextFile As Boolean ''''当前文件已下载完则下载下一个文件
    ''' <summary>
    ''' Advanced only in the completion handler, by the size of the file just finished. The progress
    ''' handler adds the current file's received bytes to it to get the overall figure.
    ''' </summary>
    Private totalDownCompleteByte As Integer ''''总共已下载了多大字节数
    Private currDownCompleteByteTemp As Long '''记录当前文件已下载多大字节数
    ''' <summary>
    ''' Set by Cancel and by exitThisApp, and read by the worker between steps and by the progress
    ''' handler. Shown resets it before starting the worker.
    ''' </summary>
    Private isExitThread As Boolean = False ''''记录下载线程是否终止

    ''' <summary>
    ''' Taken from the first remaining File row. startupExeApplication falls back to a built-in exe
    ''' name when it is empty.
    ''' </summary>
    Private strStartupAppName As String ''''记录为程序更新升级后应启动的exe程序文件名

    ''' <summary>
    ''' Staging folder for the list and the downloaded files. isConnectServer creates it and
    ''' exitThisApp deletes it with all its contents.
    ''' </summary>
    Private strTempFolder As String = Application.StartupPath & "\temp"
    Private strXmlFileName As String = "UpdateList.xml"

    Private Const strMsgboxTitlePromptText As String = "系统提示"
    Private Const strExceptMsgboxPromptText As String = "系统无法完成该操作，原因是："


    Private ReadOnly Property dirChildFiles(ByVal str_path As String) As Array  ''''获取子文件夹
        Get
            Return Directory.GetFiles(str_path)
        End Get
    End Property

    ''' <summary>
    ''' Reads the serverUrl node of ServerUrl.xml next to the executable and stores its
    ''' demiCode-decoded value in strUrlAddress. A missing file, an empty node or an empty decoded
    ''' result gives False. Exceptions are shown in a message box and also give False.
    ''' </summary>
    Private Function isGetServerURL() As Boolean ''''获取服务器网址配置文件信息
        isGetServerURL = False

        Try
            Dim strFileName As String = Application.StartupPath & "\ServerUrl.xml"

            If File.Exists(strFileName) = False Then Exit Function

            Dim currXmlFile As New XmlFiles(strFileName)
            Dim tmpServerURL As String = currXmlFile.GetNodeValue("//serverUrl")
            If IsStringNull(tmpServerURL) = True Then Exit Function

            strUrlAddress = demiCode(tmpServerURL) ''''把获得的加密串解码

            If IsStringNull(strUrlAddress) = True Then Exit Function

            currXmlFile = Nothing

            isGetServerURL = True

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)

        End Try
    End Function

    ''' <summary>
    ''' Fetches one file synchronously from strUrlTmp &amp; strFileName into strFolder, creating the
    ''' folder first so DownloadFile has somewhere to write. Any download error, such as a bad
    ''' address, an HTTP error or no write access, is caught, shown in the status area and reported
    ''' as False.
    ''' </summary>
    Private Function isConnectServer(ByVal strFolder As String, ByVal strFileName As String, ByVal strUrlTmp As String) As Boolean
        isConnectServer = False

        Try
            If Directory.Exists(strFolder) = False Then Directory.CreateDirectory(strFolder) '''创建文件夹


            If IsStringNull(strUrlTmp) = True Then Exit Function

            Dim currWebclient As New System.Net.WebClient
            ' Plain concatenation: a base ending in upd/ with UpdateList.xml requests
            ' upd/UpdateList.xml, while a base without the trailing slash would run the two names
            ' together.
            Dim strServerFileAddress As String = strUrlTmp & strFileName '''远程服务器中Xml文件所在的位置
            Dim strDownloadFilesPath As String = strFolder & "\" & strFileName ''''下载文件夹路径


            If currWebclient.IsBusy = True Then currWebclient.CancelAsync()

            currWebclient.DownloadFile(strServerFileAddress, strDownloadFilesPath)

            If IsNothing(currWebclient) = False Then currWebclient.CancelAsync() : currWebclient.Dispose()

            isConnectServer = True

        Catch ex As Exception
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "检查可更新版本失败..."
        End Try
    End Function


    ''' <summary>
    ''' Loads the downloaded list into the shared UPdateDataSet and accepts it only if the first
    ''' table has at least one row. A missing file, an empty dataset or XML that ReadXml rejects all
    ''' end in False, with the error icon and status text set.
    ''' </summary>
    Private Function isGetNewVersion(ByVal strFolder As String, ByVal strFileName As String) As Boolean ''''获取服务器要更新的新版本列表
        isGetNewVersion = False

        Try

            Dim strXmlFileFullPath As String
            strXmlFileFullPath = strFolder & "\" & strFileName

            If File.Exists(strXmlFileFullPath) = False Then
                picFlag.Image = My.Resources.Resources._error
                LblStatus.Text = "检查可更新版本失败，请检查服务器更新配置文件..." : Exit Function
            End If

            ' ReadXml adds to whatever the DataSet already holds. The worker calls this once per
            ' run.
            UPdateDataSet.ReadXml(strXmlFileFullPath)

            If UPdateDataSet.Tables.Count <= 0 Or UPdateDataSet Is Nothing Then
                picFlag.Image = My.Resources.Resources._error
                LblStatus.Text = "检查可更新版本失败..." : Exit Function
            End If

            If UPdateDataSet.Tables(0).Rows.Count <= 0 Then
                picFlag.Image = My.Resources.Resources._error
                LblStatus.Text = "检查可更新版本失败..."
                Exit Function
            End If

            isGetNewVersion = True

        Catch ex As Exception
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "检查可更新版本失败..."
        End Try

    End Function

    ''' <summary>
    ''' Returns the file's FileVersion resource string, or an empty string when the file does not
    ''' exist or has no version resource. In that case FileVersion is Nothing, so ToString throws
    ''' and the Catch returns empty. Callers treat an empty result as unknown.
    ''' </summary>
    Private Function getCurrVersion(ByVal filepath As String) As String ''''读取当前启动程序文件版本号
        Try
            If File.Exists(filepath) = False Then Return ""

            Dim tmpCurrVersion As String = FileVersionInfo.GetVersionInfo(filepath).FileVersion.ToString

            Return tmpCurrVersion
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Filters the list with isChkUpdateMethod, then shows the local and server versions of the
    ''' first remaining row and totals the download size. False means nothing is left to update or a
    ''' step failed; downLoadFiles reports False as already up to date.
    ''' </summary>
    Private Function isChkUpdate() As Boolean
        isChkUpdate = False
        Try
            If isChkUpdateMethod() = False Then Exit Function

            If UPdateDataSet.Tables.Count <= 0 Or UPdateDataSet Is Nothing Then
                picFlag.Image = My.Resources.Resources._error
                LblStatus.Text = "检查可更新版本失败..." : Exit Function
            End If

            If UPdateDataSet.Tables("File").Rows.Count <= 0 Then Exit Function
            Dim currAppFileName As String = "" ''''获取当前程序路径
            ' Row 0 is the first file still needing an update after filtering, which need not be
            ' the main program.
            currAppFileName = Application.StartupPath & "\" & UPdateDataSet.Tables("File").Rows(0).Item("target")

            lblCurrVer.Text = "当前版本：" & getCurrVersion(currAppFileName)
            lblServerVer.Text = "服务器版本：" & UPdateDataSet.Tables("File").Rows(0).Item("version")

            chkAllowDownloadByte()

            isChkUpdate = True
        Catch ex As Exception
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "检查可更新版本失败..." : Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Removes from the File table each row whose local target is already current, and returns True
    ''' while at least one row remains. A row whose target file is missing locally is never removed,
    ''' so that file is downloaded.
    ''' </summary>
    Private Function isChkUpdateMethod() As Boolean
        isChkUpdateMethod = False

        If UPdateDataSet.Tables.Count <= 0 Or UPdateDataSet Is Nothing Then
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "检查可更新版本失败..." : Exit Function
        End If

        Try
            '''如果版本相同则不更新升级
            Dim intUpdFileCount As Integer = UPdateDataSet.Tables("File").Rows.Count

            Dim i As Integer

            For i = 0 To intUpdFileCount - 1
                Dim strTargetNameTemp As String = UPdateDataSet.Tables("File").Rows(i).Item("target")

                ' One target name from the list is compared against a different local file name.
                ' The row itself keeps its original target for downloading and copying.
                If strTargetNameTemp = "AutoUpdateJALTAZO_DTH.exe" Then
                    strTargetNameTemp = "AutoUpdateJALTAZO.exe"
                End If

                Dim currAppFileName As String = "" ''''当前程序完整路径
                currAppFileName = Application.StartupPath & "\" & strTargetNameTemp

                If File.Exists(currAppFileName) Then ''''检查所需更新的程序是否存在
                    Dim strUpdVersion As String = UPdateDataSet.Tables("File").Rows(i).Item("version") ''''更新版本号
                    If IsStringNull(strUpdVersion) = False Then ''''如果有配置版本号则跟正在更新的目标文件的版本号作比则
                        Dim currVersionTemp As String = getCurrVersion(currAppFileName) ''''当前文件版本号

                        ' The comparison uses System.Version, so each field compares as a number:
                        ' local 1.2.10 against server 1.2.9 counts as newer, which a string
                        ' compare would not give. A local file without version info keeps its row.
                        ' A version string that Version cannot parse throws and ends in the Catch
                        ' below.
                        If IsStringNull(currVersionTemp) = False AndAlso New Version(currVersionTemp) >= New Version(strUpdVersion) Then
                            ' After one deletion the loop stops and the method calls itself to
                            ' scan the table again from the start. Each call drops at most one
                            ' row, so the chain ends with a scan that deletes nothing. The inner
                            ' call's return value is not used; the row count below decides the
                            ' result.
                            UPdateDataSet.Tables("File").Rows(i).Delete()  '''不需要更新
                            isChkUpdateMethod()
                            Exit For
                        End If

                    Else ''''如果没有定义版本号则根据文件的最后修改日期作对比
                        ' With no version in the row, freshness is judged by time. The row is
                        ' dropped when DateDiff in minutes, from the local last write time to the
                        ' server lastModifyDate, is zero or negative.
                        Dim currFileLastModifyDate As Date = File.GetLastWriteTime(currAppFileName)  '''获取当前文件的最后修改时间
                        Dim updLastModifyDate As Date = UPdateDataSet.Tables("File").Rows(i).Item("lastModifyDate") ''''更新的文件的最后修改时间
                        Dim resultDiffTime As Long

                        resultDiffTime = DateDiff(DateInterval.Minute, currFileLastModifyDate, updLastModifyDate)

                        If resultDiffTime <= 0 Then
                            UPdateDataSet.Tables("File").Rows(i).Delete() '''不需要更新
                            isChkUpdateMethod()
                            Exit For
                        End If
                    End If
                End If
            Next

            ''''更新后再判断是否还需要更新
            Dim intUpdFileCount2 As Integer = UPdateDataSet.Tables("File").Rows.Count

            ' True only when the table still has rows after the filtering above.
            If intUpdFileCount2 > 0 Then isChkUpdateMethod = True

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "升级失败，无法分析更新版本..." : Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Reads startupApp from the first remaining row and adds each row's fileLength to
    ''' allowDownloadTotalByte. The sum comes from the list, not from the server; for example, rows
    ''' of 300000 and 700000 give an overall bar maximum of 1000000. A non-numeric fileLength throws
    ''' and is shown in a message box.
    ''' </summary>
    Private Sub chkAllowDownloadByte()
        If UPdateDataSet.Tables.Count <= 0 Or UPdateDataSet Is Nothing Then
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "检查可更新版本失败..." : Exit Sub
        End If

        Try
            strStartupAppName = UPdateDataSet.Tables("File").Rows(0).Item("startupApp")

            Dim i As Integer
            Dim totalCount As Integer = UPdateDataSet.Tables("File").Rows.Count

            For i = 0 To totalCount - 1
                allowDownloadTotalByte += UPdateDataSet.Tables("File").Rows(i).Item("fileLength")
            Next

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    ''' <summary>
    ''' Body of the worker thread started in Shown, running every step from the connection check to
    ''' launching the program. Each early stop jumps to ExitDownload, so the temp folder is removed
    ''' and the application quits. An exception instead lands in the Catch, which only updates the
    ''' status, and the form stays open until Cancel is pressed.
    ''' </summary>
    Private Sub downLoadFiles()
        Try
            If IsComputerInternetConnected() = False Then
                MsgBox("您电脑目前没有联网，无法更新升级，请稍后再试！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            If MsgBox("确定要现在进行应用程序更新升级吗？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, strMsgboxTitlePromptText) = MsgBoxResult.No Then GoTo ExitDownload


            If isGetServerURL() = False Then
                MsgBox("服务器网址错误，无法更新升级，可重安软件再试！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            picFlag.Image = My.Resources.Resources.Link
            LblStatus.Text = "正在检查可用更新..."

            ''''连接服务器读取配置文件，获取新版本配置信息

            Dim strServerUrl As String
            strServerUrl = strUrlAddress  ''''获取到服务器url
            ' One WebClient serves all the file downloads and is disposed after the loop.
            Dim webFileServer As New System.Net.WebClient

            If IsStringNull(strServerUrl) = True Then
                MsgBox("服务器网址错误，无法更新升级，可重安软件再试！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            If isConnectServer(strTempFolder, strXmlFileName, strServerUrl) = False Then
                MsgBox("服务器没有可更新文件或连接错误，无法更新升级！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            picFlag.Image = My.Resources.Resources.Link
            LblStatus.Text = "正在检查可用更新..."

            If isGetNewVersion(strTempFolder, strXmlFileName) = False Then  ''''获取到准备更新的新版本文件
                MsgBox("检查可更新版本失败，请检查配置文件！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            If isChkUpdate() = False Then
                MsgBox("您目前的版本已经是最新版，不需要更新升级！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            picFlag.Image = My.Resources.Resources.Link
            LblStatus.Text = "正在下载更新文件..."

            ' Cancel may have been pressed while the list was being checked.
            If isExitThread = True Then GoTo ExitDownload

            totalDownCompleteByte = 0

            lblPercent_Curr.Text = ""
            lblPercent_Total.Text = ""

            ' The overall bar spans the summed fileLength values from chkAllowDownloadByte.
            With Me.Progressdownload
                .Minimum = 0
                .Maximum = allowDownloadTotalByte
                .Value = 0
            End With

            If UPdateDataSet.Tables.Count <= 0 Or UPdateDataSet Is Nothing Then
                picFlag.Image = My.Resources.Resources._error
                LblStatus.Text = "检查可更新版本失败..."
                MsgBox("没有可更新文件，检查可更新版本失败...", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : GoTo ExitDownload
            End If

            ' Before downloading, a running instance of the main program, matched by process name
            ' without extension, is killed once the user agrees. Declining ends the update.
            Dim proArr As Process() = Process.GetProcesses ''''检查JYHKS.exe是否在运行，是的话则关闭它
            For Each currPro As Process In proArr
                If currPro.ProcessName = "VALLERIA" Then ''''账务管理系统主程序进程名（不包括后缀）
                    If MsgBox("检测到 账务管理系统 已经运行了，是否要退出程序进行更新升级？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, strMsgboxTitlePromptText) = MsgBoxResult.No Then
                        GoTo ExitDownload
                    Else
                        currPro.Kill()
                        Exit For
                    End If
                End If
            Next

            Dim strServerUrlFullAddress As String = "" '（服务器上的更新文件完整路径-包括文件名）
            Dim intUpdFileCount As Integer = UPdateDataSet.Tables("File").Rows.Count
            Dim i As Integer
            For i = 0 To intUpdFileCount - 1
                If isExitThread = True Then GoTo ExitDownload ''''如果没有线程运行则跳出

                Dim currAppFileName As String = "" ''''当前程序完整路径
                currAppFileName = Application.StartupPath & "\" & UPdateDataSet.Tables("File").Rows(i).Item("target")

                lblCurrVer.Text = "当前版本：" & getCurrVersion(currAppFileName)
                lblServerVer.Text = "服务器版本：" & UPdateDataSet.Tables("File").Rows(i).Item("version")

                ' The server file is addressed by its target name, while the local copy is saved
                ' under fileName in the temp folder. isUpdateFiles later copies that fileName onto
                ' the target.
                strServerUrlFullAddress = strServerUrl & UPdateDataSet.Tables("File").Rows(i).Item("target").ToString '''拼成完整路径

                If webFileServer.IsBusy Then webFileServer.CancelAsync()

                ' Progress events update both bars and labels, and the completion event releases
                ' the wait loop below.
                AddHandler webFileServer.DownloadProgressChanged, AddressOf webClient_DownloadProgressChanged
                AddHandler webFileServer.DownloadFileCompleted, AddressOf webClient_DownloadFileCompleted '''添加监视下载文件被打完时发生的事件

                lblCurrDownFile.Text = "当前下载文件：" & UPdateDataSet.Tables("File").Rows(i).Item("fileName")

                ' Shows the position in the list, for example 2/5 for the second of five files.
                lblPorportionText.Text = CStr(i + 1) & "/" & CStr(intUpdFileCount)

                With ProgressCdownload
                    .Minimum = 0
                    ' The per-file bar uses the listed fileLength. The progress handler moves it
                    ' only while the received bytes stay within this maximum.
                    .Maximum = UPdateDataSet.Tables("File").Rows(i).Item("fileLength")
                    .Value = 0
                End With

                Dim currStrFilePath As String = strTempFolder & "\" & UPdateDataSet.Tables("File").Rows(i).Item("fileName") '''制定下载文件的路径

                ' fileName comes from the server list. A value such as ..\x.dll resolves outside
                ' the temp folder and is rejected here, which throws into the Catch and stops the
                ' update.
                If isPathInFolder(strTempFolder, currStrFilePath) = False Then
                    Throw New IOException("更新文件路径无效：" & UPdateDataSet.Tables("File").Rows(i).Item("fileName").ToString)
                End If

                Dim url As New System.Uri(strServerUrlFullAddress)

                ' Cleared before the download starts, so a completion that fires quickly still
                ' finds the flag in a state it can set.
                isContinueDownNextFile = False  '''决定是否继续下一个文件的下载处理

                currDownCompleteByteTemp = 0

                webFileServer.DownloadFileAsync(url, currStrFilePath)

                ' Waits on this thread until webClient_DownloadFileCompleted sets the flag, which
                ' is what makes the files download one after another.
                Do
                Loop While (isContinueDownNextFile = False)

            Next

            ' The bars are forced to full because the listed lengths may differ from the bytes
            ' actually received.
            lblPercent_Curr.Text = "100%"
            lblPercent_Total.Text = "100%"

            With ProgressCdownload
                If .Value < .Maximum Then .Value = .Maximum
            End With

            With Progressdownload
                If .Value < .Maximum Then .Value = .Maximum
            End With

            If IsNothing(webFileServer) = False Then webFileServer.CancelAsync() : webFileServer.Dispose()

            ' Skips copying if Cancel was pressed during the downloads.
            If isExitThread = True Then GoTo ExitDownload

            picFlag.Image = My.Resources.Resources.Ready
            LblStatus.Text = "正在更新文件..."

            If isUpdateFiles() = True Then ''''开始复制文件
                LblStatus.Text = "更新升级完成..."
                picFlag.Image = My.Resources.Resources.Ready

                If MsgBox("更新升级完成，现在是否要启动应用程序？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, strMsgboxTitlePromptText) = MsgBoxResult.Yes Then
                    LblStatus.Text = "正在启动应用程序..."
                    startupExeApplication()
                End If

            End If

ExitDownload:
            exitThisApp()

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "下载更新文件失败..."
        End Try
    End Sub

    ''' <summary>
    ''' Copies each downloaded file from temp\fileName over startup\target, first killing one
    ''' running process whose name equals the target without its extension. The process list is
    ''' taken once, before the loop. Any failure stops the loop and returns False, so files earlier
    ''' in the list may already be replaced while later ones are not.
    ''' </summary>
    Private Function isUpdateFiles() As Boolean ''''把下载的文件复制过去旧的文件上
        isUpdateFiles = False

        Dim intUpdFileCount As Integer
        Dim i As Integer
        Dim sourceFile As String
        Dim targetFile As System.String
        Dim strTempPath As String
        Dim targetFileName As String

        If UPdateDataSet.Tables.Count <= 0 Or UPdateDataSet Is Nothing Then
            picFlag.Image = My.Resources.Resources._error
            LblStatus.Text = "检查可更新版本失败..." : Exit Function
        End If

        Try

            intUpdFileCount = UPdateDataSet.Tables("File").Rows.Count

            Dim proArr As Process() = Process.GetProcesses ''''检查更新文件是否正在运行，是的话则关闭它
            For i = 0 To intUpdFileCount - 1

                Dim currStrFilePath As String = UPdateDataSet.Tables("File").Rows(i).Item("fileName")
                targetFileName = UPdateDataSet.Tables("File").Rows(i).Item("target")

                Dim arrTemp() As String = Split(targetFileName, ".")
                ' Drops the last extension. For Tool.Main.exe, Split gives three parts, the last
                ' one is exe (3 characters), and Mid keeps the first 13 - 3 - 1 = 9 characters,
                ' Tool.Main, which is how ProcessName reports that process.
                Dim targetFileNameNoSuffix As String = Mid(targetFileName, 1, Len(targetFileName) - Len(arrTemp(arrTemp.Length - 1)) - 1)

                For Each currPro As Process In proArr
                    If currPro.ProcessName = targetFileNameNoSuffix Then ''''要更新文件的进程名（不包括后缀）
                        currPro.Kill()
                        Exit For
                    End If
                Next


                sourceFile = strTempFolder & "\" & currStrFilePath
                targetFile = Application.StartupPath & "\" & targetFileName

                ' Both ends are checked: the source must stay inside temp and the target inside
                ' the startup folder, so a target such as ..\other.exe throws.
                If isPathInFolder(strTempFolder, sourceFile) = False Or isPathInFolder(Application.StartupPath, targetFile) = False Then
                    Throw New IOException("更新文件路径无效：" & targetFileName)
                End If

                ' Deleting first and then copying with overwrite both need the target not to be
                ' locked, which is why the matching process was killed above.
                If File.Exists(targetFile) Then File.Delete(targetFile)
                File.Copy(sourceFile, targetFile, True)
            Next

            isUpdateFiles = True

        Catch ex As Exception
            MsgBox("升级到新版本失败，可能应用程序未关闭或没下载成功...", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Function

    ''' <summary>
    ''' Deletes the files, recurses into subfolders, then removes the folder itself. All errors are
    ''' swallowed, so a locked file does not keep exitThisApp from quitting.
    ''' </summary>
    Private Sub deleteAllFoldersAndFilesPath(ByVal strFolderPath As String) ''''删除所有文件夹路径以及所包含的文件
        Try
            If Directory.Exists(strFolderPath) Then
                Dim strFile As String
                For Each strFile In Directory.GetFileSystemEntries(strFolderPath)
                    If File.Exists(strFile) Then
                        File.Delete(strFile)
                    Else
                        deleteAllFoldersAndFilesPath(strFile)
                    End If
                Next
                Directory.Delete(strFolderPath, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Launches startupApp from the list, or the built-in default when the list gives none. It
    ''' starts the program only if the name resolves inside the startup folder and the file exists;
    ''' otherwise the user gets a message asking for a manual start.
    ''' </summary>
    Private Sub startupExeApplication() ''''启动更新的应用程序
        Try
            Dim strExeName As String = "VALLERIA.exe"
            If IsStringNull(strStartupAppName) = False Then strExeName = strStartupAppName

            Dim strExeFullAddress As String = Path.Combine(Application.StartupPath, strExeName)
            If isPathInFolder(Application.StartupPath, strExeFullAddress) = False Then
                Throw New IOException("应用程序路径无效：" & strExeName)
            End If
            If File.Exists(strExeFullAddress) = False Then
                MsgBox("更新升级成功，但应用程序不存在了，未能启动应用程序，请手动启动...", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText) : Exit Sub
            End If

            Process.Start(strExeFullAddress)

        Catch ex As Exception
            MsgBox("更新升级成功，但未能启动应用程序，请手动启动...", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    ''' <summary>
    ''' The single orderly way out: it removes the temp folder, releases the DataSet, signals the
    ''' worker to stop, lifts the close guard and exits. It is called both from the worker at
    ''' ExitDownload and from Cancel on the UI thread.
    ''' </summary>
    Private Sub exitThisApp() ''''退出应用
        Try
            deleteAllFoldersAndFilesPath(strTempFolder) ''''删除下载的文件

            If IsNothing(UPdateDataSet) = False Then
                UPdateDataSet.Clear()
                UPdateDataSet.Dispose()
            End If

            isExitThread = True ''''结束线程
            isCloseThisForm = True ''''能关闭窗体
            Application.Exit()
        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

#Region "实用函数---Start"

    ''' <summary>
    ''' Normalises both paths and checks the prefix case-insensitively, after adding a trailing
    ''' separator to the folder. For example, folder C:\App\temp becomes C:\App\temp\, so
    ''' C:\App\temp\a.dll passes, C:\App\temp2\a.dll fails, and C:\App\temp\..\a.dll resolves to
    ''' C:\App\a.dll and fails.
    ''' </summary>
    Private Function isPathInFolder(ByVal strFolder As String, ByVal strPath As String) As Boolean ''''检查路径是否位于指定文件夹内
        Dim strBase As String = Path.GetFullPath(strFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim strFull As String = Path.GetFullPath(strPath)
        Return strFull.StartsWith(strBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Splits the input in two, with the left half taking the extra character when the length is
    ''' odd, puts the right half first and reverses the result. For example, abcde splits into abc
    ''' and de, joins as deabc and reverses to cbaed. Empty or DBNull input returns an empty string.
    ''' </summary>
    Private Function demiCode(ByVal ems As String)  ''''加密解码字符串
        demiCode = ""

        If IsStringNull(ems) = True Then
            Exit Function
        End If

        Dim strInput As String = ems
        Dim strTempL, strTempR, strTempREnd As String
        Dim lngNum As Integer
        lngNum = Len(strInput)

        If lngNum Mod 2 = 0 Then
            strTempL = Strings.Left(strInput, Int(lngNum / 2))
        Else
            strTempL = Strings.Left(strInput, Int(lngNum / 2) + 1)
        End If

        strTempR = Strings.Right(strInput, lngNum - Len(strTempL))

        strTempREnd = strTempR & strTempL

        demiCode = StrReverse(strTempREnd)

    End Function

    '''通用函数，检查传回来的值是否为空
    Public Function IsStringNull(ByVal tmpStr As Object) As Boolean

        ' True for DBNull and for anything whose Len is zero. Len of Nothing is 0, so Nothing also
        ' counts as empty.
        If IsDBNull(tmpStr) = True Then Return True

        If Len(tmpStr) = 0 Then Return True

        Return False

    End Function

    '''打开网址
    Public Sub OpenURLAddress(ByVal strUrlTmp As String)

        Try

            ' Empty input is ignored, and a failure to start is shown in a message box.
            If IsStringNull(strUrlTmp) = True Then Exit Sub

            Process.Start(strUrlTmp)

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try

    End Sub

    '''//检查本机的联机状态
    <Flags()> _
    Private Enum InternetConnectionState As Integer
        ''' <summary>
        ''' Bit flags filled in by InternetGetConnectedState. Only the function's Boolean return is
        ''' read, not these bits.
        ''' </summary>
        INTERNET_CONNECTION_MODEM = &H1
        INTERNET_CONNECTION_LAN = &H2
        INTERNET_CONNECTION_PROXY = &H4
        INTERNET_RAS_INSTALLED = &H10
        INTERNET_CONNECTION_OFFLINE = &H20
        INTERNET_CONNECTION_CONFIGURED = &H40
    End Enum

    Private Declare Auto Function InternetGetConnectedState Lib "WININET" (ByRef lpdwFlags As InternetConnectionState, ByVal dwReserved As Integer) As Boolean

    ''' <summary>
    ''' Requires both the managed network-available check and WinINet to report a connection. Where
    ''' WININET cannot be loaded, the managed check alone decides; any other exception leaves the
    ''' result False.
    ''' </summary>
    Public Function IsComputerInternetConnected() As Boolean ''''检查本机的联机状态
        IsComputerInternetConnected = False
        Try
            If My.Computer.Network.IsAvailable = False Then Exit Function

            Dim Flags As InternetConnectionState = 0
            If InternetGetConnectedState(Flags, 0) = True Then
                IsComputerInternetConnected = True
            Else
                IsComputerInternetConnected = False
            End If
        Catch ex As DllNotFoundException ''''没有WININET（非Windows系统）时以 My.Computer.Network.IsAvailable 的检查为准
            IsComputerInternetConnected = True
        Catch ex As Exception
        End Try

    End Function

#End Region

    ''''下载进度条和文字显示
    Private Sub webClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)

        Try

            Dim currWebclient As New System.Net.WebClient

            If isExitThread = True Then ''''检查线程是否还存在
                currWebclient.CancelAsync()
                Exit Sub
            End If

            ' Runs for each progress event of the current file. The overall figure is the bytes of
            ' the finished files plus this file's received bytes, clamped to the listed total.
            Dim finishSize As Long = e.BytesReceived ''''已接收的字节数
            Dim sumSize As Long = e.TotalBytesToReceive ''''总大小

            Dim intTotalProgress As Integer '''记录总进度（大小）

            intTotalProgress = totalDownCompleteByte + finishSize

            If intTotalProgress > allowDownloadTotalByte Then intTotalProgress = allowDownloadTotalByte

            ' Unit choice for the current file. Above 1 MiB both sides show in M with two
            ' decimals, so 1572864 of 3145728 bytes shows 1.5M/3M. A total under 1 KiB shows
            ' bytes. Otherwise both show whole K by integer division, so 5000 of 20000 shows
            ' 4K/19K.
            If finishSize > 1048576 Then
                lblFileSizeProportion.Text = Math.Round(finishSize / (1024 * 1024), 2) & "M/" & Math.Round(sumSize / (1024 * 1024), 2) & "M"
            ElseIf sumSize < 1024 Then
                lblFileSizeProportion.Text = finishSize & "B/" & sumSize & "B"
            Else
                lblFileSizeProportion.Text = finishSize \ (1024) & "K/" & sumSize \ (1024) & "K"
            End If

            ' Same scheme for the overall label, except that the byte case depends on the progress
            ' value rather than on the total.
            If intTotalProgress > 1048576 Then
                lblTotalFileSizeProportion.Text = Math.Round(intTotalProgress / (1024 * 1024), 2) & "M/" & Math.Round(allowDownloadTotalByte / (1024 * 1024), 2) & "M"
            ElseIf intTotalProgress < 1024 Then
                lblTotalFileSizeProportion.Text = intTotalProgress & "B/" & allowDownloadTotalByte & "B"
            Else
                lblTotalFileSizeProportion.Text = CStr(intTotalProgress \ (1024)) & "K/" & CStr(allowDownloadTotalByte \ (1024)) & "K"
            End If


            With ProgressCdownload
                ' Each bar and percentage moves only while the value is within the bar maximum,
                ' because setting Value above Maximum would throw. For example, 250 against a
                ' 1000-byte maximum shows 25%.
                If finishSize <= .Maximum Then .Value = finishSize : lblPercent_Curr.Text = Math.Round((finishSize / .Maximum) * 100).ToString & "%"
            End With

            With Progressdownload
                If intTotalProgress <= .Maximum Then .Value = intTotalProgress : lblPercent_Total.Text = Math.Round((intTotalProgress / .Maximum) * 100).ToString & "%"
            End With

            ' Remembers the server-reported size of the current file. The completion handler adds
            ' it to totalDownCompleteByte, so the next file's overall progress starts after it.
            currDownCompleteByteTemp = sumSize

            If IsNothing(currWebclient) = False Then currWebclient.CancelAsync() : currWebclient.Dispose()

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try

    End Sub

    Private Sub webClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) ''''下载完一个文件后继续下一个文件的下载
        ' Runs when each file completes and does not look at e.Error or e.Cancelled, so the wait
        ' loop in downLoadFiles moves on in every case.
        Try
            totalDownCompleteByte += currDownCompleteByteTemp

            currDownCompleteByteTemp = 0

            With ProgressCdownload
                If .Value < .Maximum Then .Value = .Maximum
            End With

            isContinueDownNextFile = True

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    Private Sub Frm_AutoUpdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Cancels every close request, including the window's close button, until exitThisApp
            ' sets isCloseThisForm.
            If isCloseThisForm = False Then
                e.Cancel = True '''阻止关闭程序
            End If

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            If MsgBox("您确定要取消更新升级吗？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, strMsgboxTitlePromptText) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Sets the stop flag, then Join blocks the UI thread until the worker returns. The
            ' worker checks the flag between steps and before each file, and on its way out it
            ' also runs exitThisApp.
            isExitThread = True

            currRunThread.Join()  ''''对线程进行同步

            exitThisApp()

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    Private Sub Frm_AutoUpdate_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Me.Activate()  ''''使窗体获得焦点
            isCloseThisForm = False
            isExitThread = False

            Dim strAppName As String = Diagnostics.Process.GetCurrentProcess.ProcessName
            Dim app As Process() = Process.GetProcessesByName(strAppName)

            ' A second check for another process of the same name. Disposing the form here ends
            ' this instance without starting the worker.
            If app.Length > 1 Then
                Me.Dispose()
                Exit Sub
            End If

            ' Lets downLoadFiles and the WebClient callbacks set control properties directly from
            ' non-UI threads. Every label and bar update in this class relies on it.
            Control.CheckForIllegalCrossThreadCalls = False ''''解决 无法从不是创建控件的线程访问它 的方法

            ' The whole update runs on this thread, so the form keeps responding while the worker
            ' waits on downloads.
            currRunThread = New Thread(AddressOf downLoadFiles)
            currRunThread.Start()

            btnCancel.Focus()

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    Private Sub Frm_AutoUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load   ''''窗体加载事件
        Try
            Dim currProcess As Process = Process.GetCurrentProcess
            ' Refuses to run when another process with the same name exists: the user is told, and
            ' exitThisApp ends this instance.
            If Process.GetProcessesByName(currProcess.ProcessName).Length > 1 Then
                MsgBox("自动更新升级程序 已经运行了，请先退出或在任务管理器结束它再试！", MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
                exitThisApp()
                Exit Sub
            End If

            Dim allProArr As Process() = Process.GetProcessesByName(currProcess.ProcessName)

            For Each currPro As Process In allProArr  '''除掉其他本程序还没关的进程
                If currPro.Id <> currProcess.Id And currPro.MainModule.FileName = currProcess.MainModule.FileName Then
                    currPro.Kill()
                End If
            Next

        Catch ex As Exception
            MsgBox(strExceptMsgboxPromptText & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, strMsgboxTitlePromptText)
        End Try
    End Sub

    Private Sub linkWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkWeb.LinkClicked
        Call OpenURLAddress("http://www.softvendor.example")
    End Sub
End Class
