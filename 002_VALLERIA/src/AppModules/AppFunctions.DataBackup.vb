' Two backup routines for the application. One asks the user for a folder and writes a timestamped
' export of four grid values into it. The other reads a stored setting to decide whether a
' periodic copy of the database file is due, and copies that file into the configured folder. Both
' check their inputs in order and return quietly at the first failed condition. Any exception is
' caught and shown to the user in a message box.
Imports VALLERIA
Imports System.IO

Namespace Global.AppModules
    Partial Module AppFunctions

        '生成档案备份
        Public Sub BackupToSelectedFolder(ByVal ags_Dialog As Object, ByVal ags_Value1 As Object, ByVal ags_Value2 As Object, ByVal ags_Value3 As Object, ByVal ags_Value4 As Object)
            Try
                ' The year is left as is, while month, day and hour are padded to two digits, so
                ' the stamp has the fixed shape yyyyMMddHH. For example, month 3 becomes 03.
                Dim ags_Date_Year = Year(Now) '-----获取系统年
                Dim ags_Date_Month '-----获取系统月
                Dim ags_Date_Days '-----获取系统日
                Dim ags_Date_Hour '-----获取系统时
                Dim ags_FilePathName As String = ""
                Dim ags_LastChar As String '路径最后一个字元
                Dim ags_str_temp  '中间变量
                Dim ags_Date_Str_temp    '档案日期中间变量
                Dim fbd_dir As Object

                '生成档案日期
                ags_Date_Month = Month(Now)
                ags_Date_Month = Format(ags_Date_Month, "00")
                ags_Date_Days = DateAndTime.Day(Now)
                ags_Date_Days = Format(ags_Date_Days, "00")
                ags_Date_Hour = Hour(Now)
                ags_Date_Hour = Format(ags_Date_Hour, "00")
                ags_Date_Str_temp = ags_Date_Year & ags_Date_Month & ags_Date_Days & ags_Date_Hour

                '-----选择目标目录
                My.Forms.Frm_Main.Select()
                fbd_dir = ags_Dialog
                ' The dialog is late-bound, so the passed object must expose RootFolder,
                ' ShowDialog and SelectedPath at run time.
                fbd_dir.RootFolder = Environment.SpecialFolder.Desktop
                ' If the user cancels, nothing is written.
                If fbd_dir.ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If

                '生成档案路径名称
                ags_FilePathName = fbd_dir.SelectedPath
                ags_LastChar = Right(ags_FilePathName, 1)
                ' The backslash is added only when missing, so a drive root such as D:\ does not
                ' end up with a doubled separator.
                If ags_LastChar <> "\" Then
                    ags_FilePathName &= "\"
                End If
                ags_FilePathName &= "复制档案  " & ags_Date_Str_temp
                fbd_dir = Nothing

                '-----取得档案名称
                ags_str_temp = StrReverse(ags_FilePathName)
                ' Reversing the path and taking everything before the first backslash, then
                ' reversing it back, leaves only the last path segment, which is the file name
                ' used in the prompt.
                ags_str_temp = Left(ags_str_temp, InStr(ags_str_temp, "\") - 1)
                ags_str_temp = StrReverse(ags_str_temp)

                '-----档案已存在时先询问再删除
                If File.Exists(ags_FilePathName) Then
                    ' Yes keeps the existing file and stops. No deletes it and goes on with the
                    ' copy.
                    If MsgBox("档案备份失败" & ags_str_temp & "，是否中断全部处理？", _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Question, "处理讯息") = MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                    File.Delete(ags_FilePathName)
                End If

                '档案复制--
                SystemRoutines.AppRoutines.ExportGridToExcel(ags_FilePathName, ags_Value1, ags_Value2, ags_Value3, ags_Value4)
            Catch ex As Exception
                ' The exception is shown and not rethrown, so callers cannot tell whether the
                ' backup succeeded.
                MsgBox("发生例外错误：" & ex.Message, MsgBoxStyle.Exclamation, "处理讯息")
            End Try
        End Sub

        '自动备份资料库档案
        Public Sub AutoBackupDataFile()
            Try
                ' The setting is a backslash-separated record. Field 11 is the folder, field 12 is
                ' the interval in months and field 14 is the last backup date. A record with fewer
                ' than 15 fields makes the indexing below throw, which lands in the Catch.
                Dim ags_Setting As String = SharedState.GlobalDefinitions.SystemSetting.GetInfo("COLLECT_1", "Auto_ZIP", "ZIP_SIZE", 1) '自动备份设定

                Dim ags_Arr_Path() '设定值
                Dim ags_Folder_Name '备份档案夹名称
                Dim ags_Interval '备份间隔月数
                Dim ags_Last_Date '上次备份日期
                Dim ags_DAYS '计算经过天数
                Dim ags_MONTHS '计算经过月数
                Dim ags_Now '目前时间
                Dim ags_Date_Str_temp  '档案日期中间变量
                Dim ags_FileName '档案名称
                Dim ags_Ext '副档名
                Dim ags_Source_Name '来源档案名称
                Dim ags_Source_Path '来源档案路径
                Dim ags_Source_File '来源档案路径以及名称
                Dim ags_New_FileName '备份档案名称
                Dim ags_Target_File '备份档案路径以及名称
                Dim ags_LastChar As String '路径最后一个字元

                '------设定不存在就中止过程
                If IsEmptyOrDbNull(ags_Setting) Then
                    Exit Sub
                End If

                '-----读取设定值
                ags_Arr_Path = Split(ags_Setting, "\")
                ags_Interval = ags_Arr_Path(12)
                ags_Last_Date = ags_Arr_Path(14)
                ags_Folder_Name = ags_Arr_Path(11)

                If IsEmptyOrDbNull(ags_Folder_Name) Then
                    Exit Sub
                End If

                '-----如果日期不是日期格式或间隔不是数字就中止
                If Not IsDate(ags_Last_Date) Or Not IsNumeric(ags_Interval) Then
                    Exit Sub
                End If

                '-----经过天数
                ags_DAYS = DateDiff(DateInterval.Day, ags_Last_Date, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                '-----算出经过月数
                ags_MONTHS = ags_DAYS / 30

                '-----未到备份时间就中止
                If ags_MONTHS * 1 < ags_Interval * 1 Then
                    Exit Sub
                End If
                ' A backup runs only on whole multiples of the interval, counted in 30-day months.
                ' With an interval of 3, 90 days gives 3/3 = 1 and the copy goes ahead. 95 days
                ' gives 3.1667/3, which is not whole, so the routine exits.
                If ags_MONTHS / ags_Interval <> Int(ags_MONTHS / ags_Interval) Then
                    Exit Sub
                End If

                '-----生成档案日期
                ags_Now = Now
                ' Month and day are not zero-padded here, unlike the manual backup stamp.
                ags_Date_Str_temp = Year(ags_Now) & StringLookup.HiddenStringTable.GetHiddenText(789220)
                ags_Date_Str_temp &= Month(ags_Now) & StringLookup.HiddenStringTable.GetHiddenText(789226)
                ags_Date_Str_temp &= DateAndTime.Day(ags_Now)

                '-----生成来源与备份档案名称
                ags_FileName = StringLookup.HiddenStringTable.GetHiddenText(789232)
                ags_Ext = StringLookup.HiddenStringTable.GetHiddenText(789246)
                ags_Source_Name = ags_FileName & ags_Ext
                ags_Source_Path = SharedState.GlobalDefinitions.AppPath & StringLookup.HiddenStringTable.GetHiddenText(789258)
                ags_Source_File = ags_Source_Path & ags_Source_Name
                ags_New_FileName = ags_FileName & StringLookup.HiddenStringTable.GetHiddenText(789270) & StringLookup.HiddenStringTable.GetHiddenText(789286) & ags_Date_Str_temp & ags_Ext

                '-----相对路径加上程序目录
                If Mid(ags_Folder_Name, 1, 1) = StringLookup.HiddenStringTable.GetHiddenText(789292) Then
                    ags_Folder_Name = SharedState.GlobalDefinitions.AppPath & ags_Folder_Name
                End If

                ' A missing target folder ends the routine here, so the creation step further down
                ' is reached only when the folder already exists.
                If Not Directory.Exists(ags_Folder_Name) Then
                    Exit Sub
                End If

                ags_LastChar = Right(ags_Folder_Name, 1)
                If ags_LastChar <> "\" Then
                    ags_Folder_Name &= "\"
                End If

                ags_Target_File = ags_Folder_Name & ags_New_FileName

                '-----来源档案不存在或备份档案已存在就中止
                If Not File.Exists(ags_Source_File) Then
                    Exit Sub
                End If
                ' An existing backup for the same day is never overwritten. This makes repeated
                ' calls on the same day harmless.
                If File.Exists(ags_Target_File) Then
                    Exit Sub
                End If

                '-----检查档案夹
                If Not Directory.Exists(ags_Folder_Name) Then
                    Directory.CreateDirectory(ags_Folder_Name)
                End If

                '-----中断资料库连线后复制档案
                SharedState.GlobalDefinitions.DatabaseLink.DbApiDisconnect()
                File.Copy(ags_Source_File, ags_Target_File, True)
            Catch ex As Exception
                MsgBox("发生例外错误：" & ex.Message, MsgBoxStyle.Exclamation, "处理讯息")
            End Try
        End Sub

    End Module
End Namespace
