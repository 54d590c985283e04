' Two backup routines: a manual one that exports a grid to a timestamped file in a folder the user
' picks, and an automatic one that copies the database file into a configured folder on a fixed
' schedule. The manual routine gets the folder from the passed dialog, asks the user before
' replacing an existing file, and then passes the path, grid and progress controls to
' ExportGridToExcel. The automatic routine reads the settings row, checks how much time has
' passed, and copies the database file after disconnecting the database link. Both routines catch
' every exception and show its message in a message box.
Imports VALLERIA
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Data.SqlClient
Imports System.IO
Namespace Global.SystemRoutines
Partial Module AppRoutines
    ''' <summary>
    ''' All parameters are typed Object and used late-bound, so folderDialog must expose RootFolder,
    ''' ShowDialog and SelectedPath.
    ''' </summary>
    Public Sub KSBackup(ByVal folderDialog As Object, ByVal grid As Object, ByVal progressBar As Object, ByVal lblInfo As Object, ByVal ctlView As Object)
        Try
            Dim y As Object, pkbak As Object, yt As Object, ti As Object, f_time As Object, kskey As Object, tk As Object
            Dim sk As String, sk_end As String
            Dim fol_ex As Boolean, m_key As Boolean
            ' f_time is the year followed by a two-digit month, day and hour; month 3, day 5 and
            ' hour 14 become "03", "05" and "14".
            y = Year(Now)
            pkbak = Month(Now)
            pkbak = Format(pkbak, "00")
            yt = DateAndTime.Day(Now)
            yt = Format(yt, "00")
            ti = Hour(Now)
            ti = Format(ti, "00")
            f_time = y & pkbak & yt & ti
            Frm_Main.Select()
            kskey = folderDialog
            kskey.RootFolder = Environment.SpecialFolder.Desktop
            ' Any dialog result other than OK, including Cancel, ends the backup before anything
            ' is written.
            fol_ex = kskey.ShowDialog() <> DialogResult.OK
            If fol_ex Then
                Exit Sub
            End If
            sk = kskey.SelectedPath
            sk_end = Right(sk, 1)
            fol_ex = Not sk_end = "\"
            If fol_ex Then
                sk &= "\"
            End If
            ' No extension is added, so the same extensionless path is both checked for existence
            ' and passed to the export.
            sk &= "MyData_" & f_time
            kskey = Nothing
            ' Reversing the path, cutting it at the first backslash and reversing it back leaves
            ' only the last path segment, which is shown in the replace prompt.
            tk = StrReverse(sk)
            tk = Left(tk, InStr(tk, "\") - 1)
            tk = StrReverse(tk)
            fol_ex = File.Exists(sk)
            If fol_ex Then
                m_key = MsgBox("此路径已包含一个名为 " & tk & " 的文件，是否替换？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "持家系统提示") = MsgBoxResult.No
                If m_key Then
                    Exit Sub
                End If
                ' The existing file is deleted only after the user answers Yes, and before the
                ' export starts.
                File.Delete(sk)
            End If
            ExportGridToExcel(sk, grid, progressBar, lblInfo, ctlView)
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub
    Public Sub KSAutoBackup()
        Try
            ' Reads the settings row with Id 1 as one pipe-joined string; the indexes used below
            ' follow this field list, so 11 is the save path, 12 the backup period and 14 the
            ' saved date.
            Dim mstr As String = GlobalDefinitions.SystemSetting.GetInfo("M_Sys_Option", "Id", "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", 1)
            Dim mlist() As Object
            Dim BackupAddress As Object
            Dim LastDate As Object
            Dim backup_period As Object
            Dim NowTime As Object
            Dim ts As Object
            Dim periods As Object
            Dim NewName As Object
            Dim addr As Object
            Dim namestr As Object
            Dim extname As Object
            Dim hksadd As Object
            Dim hksname As Object
            Dim backupadd As Object
            Dim backupfile As Object
            Dim endchar As String
            Dim Allow As Boolean
            Allow = IsEmptyValue(mstr)
            If Allow Then
                Exit Sub
            End If
            mlist = Split(mstr, "|")
            backup_period = mlist(12)
            LastDate = mlist(14)
            backupadd = mlist(11)
            Allow = IsEmptyValue(backupadd)
            If Allow Then
                Exit Sub
            End If
            ' A missing or malformed date or period skips the backup without any message.
            Allow = Not IsDate(LastDate) Or Not IsNumeric(backup_period)
            If Allow Then
                Exit Sub
            End If
            ' periods counts 30-day blocks since the saved date and is fractional unless the
            ' elapsed days are a multiple of 30.
            ts = DateDiff(DateInterval.Day, CDate(LastDate), Today)
            periods = ts / 30
            Allow = periods * 1 < backup_period * 1
            If Allow Then
                Exit Sub
            End If
            ' The backup goes ahead only when periods is a whole multiple of backup_period; with a
            ' period of 2, 60 and 120 days pass, but 61 and 90 (1.5 ratio) do not.
            Allow = periods / backup_period <> Int(periods / backup_period)
            If Allow Then
                Exit Sub
            End If
            NowTime = Now
            ' Date parts are not zero-padded, so the name looks like "HKSDB_自动备份M_yyyy-M-d.jaltazo".
            addr = CStr(Year(CDate(NowTime))) & "-"
            addr &= CStr(Month(CDate(NowTime))) & "-"
            addr &= DateAndTime.Day(CDate(NowTime))
            namestr = "HKSDB"
            extname = ".jaltazo"
            hksname = namestr & extname
            BackupAddress = GlobalDefinitions.AppPath & "\DB\"
            hksadd = BackupAddress & hksname
            NewName = namestr & "_自动备份M" & "_" & addr & extname
            ' A leading backslash marks a path relative to AppPath.
            Allow = Mid(backupadd, 1, 1) = "\"
            If Allow Then
                backupadd = GlobalDefinitions.AppPath & backupadd
            End If
            Allow = Not Directory.Exists(backupadd)
            If Allow Then
                Exit Sub
            End If
            endchar = Right(backupadd, 1)
            Allow = Not endchar = "\"
            If Allow Then
                backupadd = backupadd & "\"
            End If
            backupfile = backupadd & NewName
            ' The source must be HKSDB.jaltazo in the DB folder under AppPath; if it is missing,
            ' nothing is copied.
            Allow = Not File.Exists(hksadd)
            If Allow Then
                Exit Sub
            End If
            ' The target name includes the day, so an existing file means today's backup is
            ' already there, and at most one copy is made per day.
            Allow = File.Exists(backupfile)
            If Allow Then
                Exit Sub
            End If
            Allow = Not Directory.Exists(backupadd)
            If Allow Then
                Directory.CreateDirectory(backupadd)
            End If
            ' The database link is disconnected before the database file is copied, overwriting
            ' the target.
            GlobalDefinitions.DatabaseLink.DbApiDisconnect()
            File.Copy(hksadd, backupfile, True)
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub
End Module
End Namespace
