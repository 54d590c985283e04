' Backs up the application's database file when the program exits and checks the configured backup
' folder. AutoBackupOnExit reads the exit-backup flag and the default save path from two settings
' records. It then prunes old automatic backups in that folder, disconnects the database and
' copies the file under a timestamped name, showing progress in the main window title.
' CheckBackupDefaultPath reads the same path and warns the user when it is empty or missing.
' ClearUpAndDisconnect runs cleanup before closing the database link.
Imports VALLERIA
Imports System.IO
Namespace Global.SystemRoutines
Partial Module AppRoutines

    '系统数据自动备份函数
    Public Sub AutoBackupOnExit()
        Dim myStr As String
        Dim oldMain As String
        Dim newMain As String
        Dim ldatestr
        Dim stkey As String
        newMain = "—请稍后，系统退出自动备份中......"
        ' The original title is kept so each progress suffix replaces the previous one instead of
        ' piling up.
        oldMain = My.Forms.Frm_Main.Text
        myStr = ""
        stkey = "cbAutoBackupOnExitSystem"
        Try
            ' The record comes back as a |-joined string of the requested fields, so index 1 after
            ' splitting is Filed_Value.
            Dim mystr2 As String = GlobalDefinitions.SystemInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", stkey)
            Dim users() As Object
            Dim groupList(,) As Object
            Dim infoList As Object
            Dim tmpstr As String
            Dim tmpArray() As String
            Dim fileInfo() As String
            Dim BackupPath As Object
            Dim DbBackName As Object
            Dim DbExtName As Object
            Dim DbFileName As Object
            Dim DbPath As Object
            Dim DbSourcePath As Object
            Dim DbBackLastName As Object
            Dim DbBackPath As Object
            Dim mydate As Date
            Dim i As Integer
            Dim ii As Integer
            Dim k As Integer
            Dim RightChar As String

            '读取“退出时自动备份”选项
            If Not IsEmptyValue(mystr2) Then
                users = Split(mystr2, "|", -1)
                myStr = users(1)
            End If
            ' An empty flag counts as enabled; only a value CBool reads as False cancels the
            ' backup, and a non-Boolean string throws into the Catch.
            If Not IsEmptyValue(myStr) Then
                If Not CBool(myStr) Then
                    Exit Sub
                End If
            End If

            mystr2 = GlobalDefinitions.SystemSetting.GetInfo("M_Sys_Option", "Id", "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", 1)
            If IsEmptyValue(mystr2) Then
                Exit Sub
            End If
            users = Split(mystr2, "|", -1)
            ' Index 11 of the requested field list is Default_Save_Path.
            BackupPath = users(11)
            If IsEmptyValue(BackupPath) Then
                Exit Sub
            End If

            My.Forms.Frm_Main.Text = oldMain & newMain

            mydate = Now
            ' Parts are not zero-padded, so hour 9 minute 5 ends the stamp in -9-5, and two exits
            ' in the same minute build the same name.
            ldatestr = Year(mydate) & "-"
            ldatestr &= Month(mydate) & "-"
            ldatestr &= DateAndTime.Day(mydate) & "-"
            ldatestr &= Hour(mydate) & "-"
            ldatestr &= Minute(mydate)

            DbBackName = "HKSDB"
            DbExtName = ".jaltazo"
            DbFileName = DbBackName & DbExtName
            DbPath = GlobalDefinitions.AppPath & "\DB\"
            DbSourcePath = DbPath & DbFileName
            ' The _自动备份E marker is what the pruning step matches to recognise automatic backups.
            DbBackLastName = DbBackName & "_自动备份E" & "_" & ldatestr & DbExtName

            '以\开头的路径为相对路径，加上系统路径
            If Mid(BackupPath, 1, 1) = "\" Then
                BackupPath = GlobalDefinitions.AppPath & BackupPath
            End If

            '判断要保存的路径是否存在
            If Not System.IO.Directory.Exists(BackupPath) Then
                ' A missing folder skips pruning and the copy but still reaches the label that
                ' shows the completion text.
                GoTo BackupFinished
            End If

            RightChar = Right(BackupPath, 1)
            If RightChar <> "\" Then
                BackupPath = BackupPath & "\"
            End If
            DbBackPath = BackupPath & DbBackLastName

            '得到所有在该备份路径下的历史备份文件
            infoList = GlobalDefinitions.FilePathMgr.getStrFileList(BackupPath)
            If IsArray(infoList) Then
                If UBound(infoList, 1) > 10 Then
                    tmpstr = ""
                    ' The loop starts at 1, so entry 0 of the list is never examined. Element 2 is
                    ' matched against the marker, element 5 is read as a date and element 8 is the
                    ' path deleted below.
                    For i = 1 To UBound(infoList, 1)
                        If InStr(infoList(i)(2), "_自动备份E") > 0 Then
                            tmpstr &= infoList(i)(2) & "?"
                            tmpstr &= infoList(i)(5) & "?"
                            tmpstr &= infoList(i)(8) & "|"
                        End If
                    Next
                    If Not IsEmptyValue(tmpstr) Then
                        tmpstr = Mid(tmpstr, 1, Len(tmpstr) - 1)
                        tmpArray = Split(tmpstr, "|", -1)
                        ' Pruning runs only when at least 12 matching backups exist, since the
                        ' upper bound must exceed 10.
                        If UBound(tmpArray, 1) > 10 Then
                            ReDim groupList(UBound(tmpArray, 1), 2)
                            For ii = 0 To UBound(tmpArray, 1)
                                fileInfo = Split(tmpArray(ii), "?", -1)
                                groupList(ii, 0) = fileInfo(0)
                                If IsDate(fileInfo(1)) Then
                                    ' Entries whose element 5 is not a date leave column 1 empty
                                    ' for the sort.
                                    groupList(ii, 1) = CDate(fileInfo(1))
                                End If
                                groupList(ii, 2) = fileInfo(2)
                            Next
                            AppModules.AppFunctions.SortArrayByCol(groupList, 1)
                            '自动备份超出的部分全部删掉
                            For k = 0 To UBound(groupList, 1) - 9
                                If System.IO.File.Exists(groupList(k, 2)) Then
                                    System.IO.File.Delete(groupList(k, 2))
                                End If
                            Next
                        End If
                    End If
                End If
            End If

            If Not System.IO.File.Exists(DbSourcePath) Then
                GoTo BackupFinished
            End If
            ' A backup already carrying this minute's name is left as it is and no copy is made.
            If System.IO.File.Exists(DbBackPath) Then
                GoTo BackupFinished
            End If
            If Not System.IO.Directory.Exists(BackupPath) Then
                '创建备份路径
                System.IO.Directory.CreateDirectory(BackupPath)
            End If
            ' The database connection is closed before the copy and is not reopened here.
            GlobalDefinitions.DatabaseLink.DbApiDisconnect()
            System.IO.File.Copy(DbSourcePath, DbBackPath, True)

BackupFinished:
            newMain = "—系统自动备份完成！"
            My.Forms.Frm_Main.Text = oldMain & newMain
        Catch oError As Exception
            ' On failure the label is skipped, so the title keeps the in-progress suffix.
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & oError.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    '检查系统备份默认路径
    Public Sub CheckBackupDefaultPath()
        Dim BackupPath As String
        Dim users() As Object
        Try
            Dim mystr2 As String = GlobalDefinitions.SystemSetting.GetInfo("M_Sys_Option", "Id", "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", 1)
            ' A missing settings record returns without any warning.
            If IsEmptyValue(mystr2) Then
                Exit Sub
            End If
            users = Split(mystr2, "|", -1)

            BackupPath = users(11)

            If IsEmptyValue(BackupPath) Then
                MsgBox("数据库系统备份默认路径为空，自动备份功能将无法完成，请在‘系统设置’-->‘系统选项’里重新设置备份默认路径即可！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End If

            '判断后第一位的\是否为绝对路径，如果是，则加上系统路径
            If Mid(BackupPath, 1, 1) = "\" Then
                ' This uses the same relative-path rule as AutoBackupOnExit, so both methods check
                ' the same folder.
                BackupPath = GlobalDefinitions.AppPath & BackupPath
            End If

            '判断要保存的路径是否存在
            If Not System.IO.Directory.Exists(BackupPath) Then
                MsgBox("数据库系统备份默认路径已不存在，自动备份功能将无法完成，请在‘系统设置’-->‘系统选项’里重新设置备份默认路径即可！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End If
        Catch oError As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & oError.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    Public Sub ClearUpAndDisconnect()
        ' Cleanup runs before the database link is closed.
        AppModules.AppFunctions.ClearUp()
        GlobalDefinitions.DatabaseLink.DbApiDisconnect()
    End Sub

End Module
End Namespace
