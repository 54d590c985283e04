' Backs up, restores and compacts the database file from a two-tab dialog. InitForm takes the
' backup folder from the twelfth comma-separated field of the DatetimeStrFolderBackup entry in
' sys.ini. DoBackup and CompactDatabase both resolve that folder the same way: a leading backslash
' makes it relative to AccessDiskPath, and a trailing backslash is added. A restore file reaches
' txtFilePath from the file dialog or a dropped file, CheckSize shows its size, and DoRecovery
' copies it as a hidden side file. myDbApi.DbApiDisconnect is called on load and again before each
' file copy.
Imports VALLERIA.Common.GlobalModule
Imports VALLERIA.Utility.CommonFunctions
Imports VALLERIA.FormBase.FormBaseModule
''' <summary>
''' Dialog with two tabs: backup copies the database (DB\HKSDB.jaltazo) into the chosen folder, and
''' restore copies a chosen backup back beside it. Each tab's confirm button is the Enter key target while that tab is
''' shown.
''' </summary>
Public Class Frm_Backup

    Private isInitialized As Boolean

#Region "基本事件"


    ''' <summary>
    ''' Records a close entry for this module through mySysConfig before the shared close handling,
    ''' matching the open entry written in Frm_Backup_Load.
    ''' </summary>
    Private Sub Frm_Backup_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        mySysConfig.Insert(mySysConfig.Get_module_name(Me.Name), "关闭")

        Call mybase_Frm_Closed(Me)
    End Sub


    Private Sub CancelRecovery(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelRecovery.Click
        Me.Close()
    End Sub

    Private Sub CancelBackup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelBackup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The open entry is logged first, then the controls are set up, then the database connection
    ''' is dropped, so nothing holds the database file while the dialog is open.
    ''' </summary>
    Private Sub Frm_Backup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mySysConfig.Insert(mySysConfig.Get_module_name(Me.Name), "打开")
        Call InitForm()
        Me.AllowDrop = True
        Call myDbApi.DbApiDisconnect()
    End Sub

    ''' <summary>
    ''' Puts the dialog into its starting state: backup tab selected, folder filled from sys.ini,
    ''' restore path and size label cleared, and the restore button disabled until the checkbox is
    ''' ticked.
    ''' </summary>
    Private Sub InitForm()
        Dim dir_datetime_split() As Object
        Dim folder_backup As Object
        Dim datetime_str_folder_backup As String

        Try
            TabControlBackupRecovery.SelectTab(0)

            Call SetAcceptButton() '设置回车用法

            ' The fallback is "1", which splits into a single field, so index 11 below throws; the
            ' Catch then reports it and the remaining setup lines are skipped.
            datetime_str_folder_backup = myIniFile.GetInfo("sys.ini", "SYS", "DatetimeStrFolderBackup", CStr(1))

            dir_datetime_split = Split(datetime_str_folder_backup, ",")
            folder_backup = dir_datetime_split(11)
            txtFolderPath.Text = CStr(folder_backup)
            txtFilePath.Text = ""

            ' Both pickers open at the configured folder, so browsing starts where backups are
            ' stored.
            fbdBackup.SelectedPath = txtFolderPath.Text
            ofdBackup.InitialDirectory = txtFolderPath.Text
            ofdBackup.FileName = ""
            lbFileSize.Text = ""

            ' Unticking here keeps the restore button disabled each time the form opens.
            cbIamConfirm.Checked = False
            Call SetRecoveryButtonState()
        Catch ex As Exception
            MsgBox("窗体初始化操作出现问题。" + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "失败提醒")
        End Try
    End Sub


    ''' <summary>
    ''' Copies the live database into the backup folder under a timestamped name, then closes the
    ''' dialog and reports the full backup path.
    ''' </summary>
    Private Sub DoBackup(ByVal sender As Object, ByVal e As EventArgs) Handles CmdConfirmBackup.Click
        Dim now_time As Object
        Dim time_str, db_ext, db_name, backup_file_path, backup_file_name, backup_folder, source_db_path, source_db_name, source_db_folder As Object
        Dim last_char As String

        Try
            now_time = Now

            '以当前时间生成备份文件名
            time_str = Year(now_time) & "-"
            time_str &= Month(now_time) & "-"
            time_str &= DateAndTime.Day(now_time) & "_"
            time_str &= Hour(now_time) & "-"
            time_str &= Minute(now_time) & "-"
            time_str &= Second(now_time)

            db_name = DbName
            db_ext = DbExtension
            source_db_name = db_name & db_ext
            source_db_folder = AccessDiskPath & "\DB\"
            source_db_path = source_db_folder & source_db_name
            ' The name keeps the database extension, so OpenFile's filter and the drag-drop check
            ' will accept this backup for a restore.
            backup_file_name = db_name & "_" & time_str & db_ext

            backup_folder = txtFolderPath.Text

            If Not IO.File.Exists(source_db_path) Then
                MsgBox("未找到源数据库文件！", MsgBoxStyle.Exclamation, "失败提醒")
                Exit Sub
            End If

            If IsNullOrEmptyValue(backup_folder) Then
                MsgBox("请先选择备份目录", MsgBoxStyle.Exclamation, "操作提示")
                Exit Sub
            End If

            ' A folder such as "\Backup" is taken as relative and becomes AccessDiskPath &
            ' "\Backup".
            If Mid(backup_folder, 1, 1) = "\" Then
                backup_folder = AccessDiskPath & backup_folder
            End If

            ' Rejects a one-character folder such as "C", which is left after a leading backslash
            ' has been resolved.
            If Len(backup_folder) < 2 Then
                MsgBox("备份目录路径无效", MsgBoxStyle.Exclamation, "操作提示")
                Exit Sub
            End If

            If MsgBox("确定要备份数据吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "备份确认") = MsgBoxResult.No Then
                Exit Sub
            End If

            '补足尾部反斜杠
            last_char = Strings.Right(backup_folder, 1)
            If last_char <> "\" Then
                backup_folder = backup_folder & "\"
            End If

            backup_file_path = backup_folder & backup_file_name

            Call myDbApi.DbApiDisconnect()

            If Not IO.Directory.Exists(backup_folder) Then
                IO.Directory.CreateDirectory(backup_folder)
            End If

            ' Declining the overwrite prompt leaves the earlier backup in place and the dialog
            ' open.
            If IO.File.Exists(backup_file_path) Then
                If MsgBox("备份文件" & backup_file_name & "已经存在，是否覆盖？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "覆盖确认") = MsgBoxResult.No Then
                    Exit Sub
                End If
                IO.File.Delete(backup_file_path)
            End If

            ' Disconnects again right before the copy, after the prompts; the last argument of
            ' Copy allows an existing target to be replaced.
            Call myDbApi.DbApiDisconnect()
            IO.File.Copy(source_db_path, backup_file_path, True)

            ' The dialog is closed before the success message, so the message shows without the
            ' form behind it.
            Me.Close()
            MsgBox("数据已成功备份到：" & backup_file_path, MsgBoxStyle.Exclamation, "备份成功")

        Catch ex As Exception
            MsgBox("在备份过程中出现问题。" + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "失败提醒")
        End Try
    End Sub

#End Region

#Region "恢复确认"

    Private Sub cbIamConfirm_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbIamConfirm.CheckedChanged
        Call SetRecoveryButtonState()
    End Sub

    ''' <summary>
    ''' The restore button is usable only while the confirmation checkbox is ticked; this runs from
    ''' InitForm and whenever the box changes.
    ''' </summary>
    Private Sub SetRecoveryButtonState()
        If cbIamConfirm.Checked Then
            CmdConfirmRecovery.Enabled = True
        Else
            CmdConfirmRecovery.Enabled = False
        End If
    End Sub

#End Region

#Region "数据备份事件"


    ''' <summary>
    ''' 选择数据备份文件夹
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SelectFolderBackupWhenClick(ByVal sender As Object, ByVal e As EventArgs) Handles CmdFolderPathSelected.Click
        ' Lets the user pick the backup folder; cancelling the dialog leaves txtFolderPath
        ' unchanged.
        Dim path_of_selected As String
        Dim last_one_to_check_whether_contain_backlash As String

        Try
            With fbdBackup
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    path_of_selected = .SelectedPath
                    '强制补地址尾部反斜杠
                    last_one_to_check_whether_contain_backlash = Strings.Right(path_of_selected, 1)
                    ' A drive root such as "C:\" already ends in a backslash and is kept as it is.
                    If last_one_to_check_whether_contain_backlash <> "\" Then
                        path_of_selected = path_of_selected + "\"
                    End If

                    txtFolderPath.Text = path_of_selected
                End If
            End With
        Catch ex As Exception
            MsgBox("选择备份目录过程中出现错误：" + ex.Message, MsgBoxStyle.Exclamation, "失败提示")
        End Try
    End Sub

    ''' <summary>
    ''' 打开文件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs) Handles CmdFilePathSelected.Click
        ' Picks a backup file for restore; the filter shows only files with the database
        ' extension.
        Dim file_path As String
        Dim Result As Boolean
        Try

            With ofdBackup
                '过滤器
                .Filter = "数据库文件|*" & DbExtension
                ' Clearing FileName stops the dialog from preselecting the previous choice.
                .FileName = ""

                .Title = "选择数据库备份文件"

                '是否选择文件OK
                Result = .ShowDialog() = Windows.Forms.DialogResult.OK
                If Result Then
                    file_path = .FileName

                    '判断文件名是否为空
                    Result = IsNullOrEmptyValue(file_path)

                    If Not Result Then
                        txtFilePath.Text = file_path
                    Else
                        Exit Sub
                    End If
                End If

            End With
        Catch ex As Exception
            MsgBox("选择文件过程中出现错误：" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "失败提醒")
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' 校验大小
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CheckSize(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilePath.TextChanged

        ' Runs on every txtFilePath change, including the clear in InitForm and paths set by
        ' OpenFile or a drop.
        Dim OBJ_2_String As Object
        Dim file_path_selected As Object = txtFilePath.Text

        Try
            '判断选择了非空文件
            If Not IsNullOrEmptyValue(file_path_selected) Then
                ' Bytes are divided by 1024 twice and rounded to two places: 5,242,880 bytes shows
                ' as "5M". The leading spaces set the label's position. FileLen on a path that
                ' does not exist throws, and the Catch shows the error.
                OBJ_2_String = "            文件大小" + CStr(System.Math.Round(FileLen(CStr(file_path_selected)) / 1024 / 1024, 2)) + "M"
            Else
                OBJ_2_String = ""
            End If

            lbFileSize.Text = OBJ_2_String
        Catch ex As Exception
            MsgBox("检测所选文件大小过程中出现错误：" + ex.Message, MsgBoxStyle.Exclamation, "失败提醒")
        End Try
    End Sub

#End Region

#Region "数据恢复事件"

    ''' <summary>
    ''' Copies the chosen backup into the DB folder under a side name, without touching the live
    ''' database, then offers to close the main form.
    ''' </summary>
    Private Sub DoRecovery(ByVal sender As Object, ByVal e As EventArgs) Handles CmdConfirmRecovery.Click
        Dim file_path_selected, db_name, db_ext, target_file_name, target_folder, target_file_path As Object

        Try
            file_path_selected = txtFilePath.Text

            db_name = DbName
            db_ext = DbExtension
            ' Restore does not overwrite HKSDB.jaltazo. It writes HKSDB_DaiTiHuan.jaltazo into the same
            ' folder, deleting any earlier one first; the next start puts it in place of HKSDB.jaltazo.
            target_file_name = db_name & "_DaiTiHuan" & db_ext
            target_folder = AccessDiskPath & "\DB\"
            target_file_path = target_folder & target_file_name

            If IsNullOrEmptyValue(file_path_selected) Then
                MsgBox("请先选择要恢复的备份文件", MsgBoxStyle.Exclamation, "操作提示")
                Exit Sub
            End If

            ' The path is checked at click time, because a typed or dropped path has not been
            ' checked before this point.
            If Not IO.File.Exists(file_path_selected) Then
                MsgBox("所选的备份文件不存在！", MsgBoxStyle.Exclamation, "操作提示")
                Exit Sub
            End If

            If MsgBox("确定要恢复数据吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "恢复确认") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The DB folder is created if absent, so the copy has a target folder to write into.
            If Not IO.Directory.Exists(target_folder) Then
                IO.Directory.CreateDirectory(target_folder)
            End If

            If IO.File.Exists(target_file_path) Then
                IO.File.Delete(target_file_path)
            End If

            Call myDbApi.DbApiDisconnect()
            IO.File.Copy(file_path_selected, target_file_path, True)
            ' SetAttributes replaces all attributes, so the copied file ends up marked Hidden
            ' only, whatever the source had.
            IO.File.SetAttributes(target_file_path, IO.FileAttributes.Hidden)

            Me.Close()

            ' Answering Yes closes Frm_Main; answering No leaves the restored file waiting for a
            ' later start.
            If MsgBox("数据恢复完成，需要重新启动软件才能生效，是否立即退出软件？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "恢复完成") = MsgBoxResult.Yes Then
                My.Forms.Frm_Main.Close()
            End If
        Catch ex As Exception
            MsgBox("在恢复过程中出现问题。" + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "失败提醒")
        End Try
    End Sub

#End Region

#Region "DragAndDrop"

    '拖拽文件到此窗体
    Private Sub FormDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        Try
            ' Only file drops get an effect; for anything else the effect stays None and the form
            ' refuses the drop.
            Dim FileDop As Boolean = e.Data.GetDataPresent(DataFormats.FileDrop, False)
            If FileDop Then
                e.Effect = DragDropEffects.All
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("拖拽文件进入窗体出现问题：" + ex.Message, MsgBoxStyle.Exclamation, "失败提示")
        End Try
    End Sub

    '拖拽文件放入此窗体
    Private Sub FormDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Accepts a single dropped file with the database extension and routes it to the restore
        ' tab.
        Dim dragee(), file_name_extended, path As String
        Dim get_current_tabPage As TabControl

        Try


            Dim FileDop As Boolean = e.Data.GetDataPresent(DataFormats.FileDrop, False)
            If FileDop Then
                dragee = CType(e.Data.GetData(DataFormats.FileDrop), String())
                '只接受单个文件
                If dragee.Length > 1 Then Exit Sub

                ' With the check above, the array holds exactly one entry here, so this is that
                ' file.
                path = dragee(dragee.Length - 1)
                If IsNullOrEmptyValue(path) Then Exit Sub

                ' The extension check ignores case, so ".JALTAZO" is accepted. Existence is not
                ' checked here; DoRecovery checks it before copying.
                file_name_extended = Strings.Right(path, Len(DbExtension))
                ' The lowered tail is compared with DbExtension as it stands, so the match also
                ' depends on DbExtension's own case.
                file_name_extended = LCase(file_name_extended)
                If file_name_extended <> DbExtension Then Exit Sub

                get_current_tabPage = TabControlBackupRecovery
                ' Switching tabs raises SelectedIndexChanged, which makes the restore button the
                ' Enter key target.
                If get_current_tabPage.SelectedIndex <> 1 Then
                    get_current_tabPage.SelectTab(1)
                End If
                get_current_tabPage = Nothing

                ' Setting the text fires CheckSize, which shows the dropped file's size.
                txtFilePath.Text = path
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("拖拽文件离开窗体出现问题：" + ex.Message, MsgBoxStyle.Exclamation, "失败提示")
        End Try
    End Sub

#End Region

#Region "压缩数据库"
    ''' <summary>
    ''' 压缩
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CompactDatabase(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompactDB.Click
        Dim sPath As String
        Dim last_char As String

        Try
            sPath = txtFolderPath.Text

            If IsNullOrEmptyValue(sPath) Then
                MsgBox("请先选择备份目录", MsgBoxStyle.Exclamation, "操作提示")
                Exit Sub
            End If

            If Mid(sPath, 1, 1) = "\" Then
                sPath = AccessDiskPath & sPath
            End If

            If Len(sPath) < 2 Then
                MsgBox("备份目录路径无效", MsgBoxStyle.Exclamation, "操作提示")
                Exit Sub
            End If

            If MsgBox("确定要压缩数据库吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "压缩确认") = MsgBoxResult.No Then
                Exit Sub
            End If

            '补足尾部反斜杠
            last_char = Strings.Right(sPath, 1)
            If last_char <> "\" Then
                sPath += "\"
            End If

            Call myDbApi.DB_Compact(Me, sPath)
        Catch ex As Exception
            MsgBox("数据压缩过程中出现问题，" + ex.Message, MsgBoxStyle.Exclamation, "失败提醒")
        End Try
    End Sub

#End Region

#Region "回车键配置"
    ''' <summary>
    ''' Keeps the Enter key tied to whichever tab is shown.
    ''' </summary>
    Private Sub Choice(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControlBackupRecovery.SelectedIndexChanged
        Call SetAcceptButton()
    End Sub


    '回车键配置
    Private Sub SetAcceptButton()
        ' Index 0 is the backup tab; any other index, which here is the restore tab, maps to the
        ' restore button.
        With TabControlBackupRecovery
            If .SelectedIndex = 0 Then
                Me.AcceptButton = CmdConfirmBackup
            Else
                Me.AcceptButton = CmdConfirmRecovery
            End If
        End With
    End Sub

#End Region


End Class
