' Startup preparation for the application, run as two public entry points. ijarVEd9Xce sets up
' hidden trial and registration folders and files from a counter file under the app's Sys folder.
' DoStartupWork replaces the auto-updater and the database with their staged copies, then builds
' system tables, checks whether this is the first login, and loads date, calculation-type and
' holiday data. While it runs, DoStartupWork writes rising progress values to
' RuntimeState.StartupPercent. Each routine catches its own exceptions and shows a message box
' instead of rethrowing, so a failure ends that routine early without stopping the caller.
Imports VALLERIA
Imports SharedValues
Imports FolderTools

Namespace Global.SystemRoutines
    Partial Module AppRoutines
        '不能删除该方法中的代码
        Public Sub ijarVEd9Xce()
            Dim File_Dir As String = "", File_Dir_Str As String = "", Sec_Dir As String = "", Parent_Dir As String = ""
            Dim File_From_Str As String = "", File_To_Str As String = "", CountName As String = ""
            Dim TrialName As String = "", Trial_File As String = "", DataBaseName As String = "", User_File As String = ""
            Dim UnitCode As Object
            Dim Sec_DirInfo As IO.DirectoryInfo, Parent_DirInfo As IO.DirectoryInfo
            Try
                ' This prepends the special path to the shared global itself, so a second call
                ' would prepend it again; Parent_Dir and User_File below depend on the combined
                ' value.
                SharedGlobals.c4ErvvtrKi1 = SharedGlobals.qEMrSh1fhhZ.GetSpecialPath() & SharedGlobals.c4ErvvtrKi1

                File_Dir = GlobalDefinitions.AppPath
                File_Dir_Str = File_Dir & "\Sys"
                Sec_Dir = SharedGlobals.aVErvR8uU8w
                Parent_Dir = SharedGlobals.c4ErvvtrKi1
                File_From_Str = File_Dir & "\jaltazoSafe.dll"
                CountName = File_Dir_Str & "\valleriaVInd.txt"
                File_To_Str = Sec_Dir & "\ValleriaSec.hsc"
                TrialName = "\valleriaVTrialInd.txt"
                Trial_File = Sec_Dir & TrialName
                DataBaseName = "\valleriaVerTrialIndCurrUser.txt"
                User_File = Parent_Dir & DataBaseName

                ' Without the Sys folder, nothing is created or written at all.
                If Not IO.Directory.Exists(File_Dir_Str) Then
                    Exit Sub
                End If

                '确认试用码目录存在，不存在就创建并隐藏
                If Not IO.Directory.Exists(Sec_Dir) Then
                    IO.Directory.CreateDirectory(Sec_Dir)
                End If
                FolderRoutines.QU1rvaFIgTL(Sec_Dir)

                ' The hidden and system attributes go on Sec_Dir only when Parent_Dir already
                ' exists at this point. Create() on an existing directory does nothing.
                If IO.Directory.Exists(Parent_Dir) Then
                    Sec_DirInfo = New IO.DirectoryInfo(Sec_Dir)
                    Sec_DirInfo.Attributes = IO.FileAttributes.Hidden Or IO.FileAttributes.System
                    Sec_DirInfo.Create()
                    Sec_DirInfo = Nothing
                End If

                If Not IO.Directory.Exists(Parent_Dir) Then
                    IO.Directory.CreateDirectory(Parent_Dir)
                End If
                FolderRoutines.QU1rvaFIgTL(Parent_Dir)

                If IO.Directory.Exists(Parent_Dir) Then
                    Parent_DirInfo = New IO.DirectoryInfo(Parent_Dir)
                    Parent_DirInfo.Attributes = IO.FileAttributes.Hidden Or IO.FileAttributes.System
                    Parent_DirInfo.Create()
                    Parent_DirInfo = Nothing
                End If

                '确认注册码文件存在
                If Not IO.File.Exists(File_To_Str) Then
                    ' The registration file is copied only once; if the source dll is absent, this
                    ' step is skipped silently.
                    If IO.File.Exists(File_From_Str) Then
                        IO.File.Copy(File_From_Str, File_To_Str, True)
                        IO.File.SetAttributes(File_To_Str, IO.FileAttributes.Hidden Or IO.FileAttributes.System)
                    End If
                End If

                ' Only when both marker files already exist does the method stop here; if either
                ' is missing, it goes on to regenerate the code.
                If IO.File.Exists(Trial_File) And IO.File.Exists(User_File) Then
                    Exit Sub
                End If

                If Not IO.File.Exists(CountName) Then
                    Exit Sub
                End If

                ' The counter file is replaced with today's date passed through prdrRTkI5qI and
                ' Product_Reg_Encode. The same text is then the source for both copies below.
                IO.File.Delete(CountName)
                UnitCode = SharedGlobals.NnErSxusfTa.Product_Reg_Encode(prdrRTkI5qI(Today, "yyyy-MM-dd"))
                IO.File.WriteAllText(CountName, CStr(UnitCode))

                ' Each marker file is written only if it is missing, so an existing one keeps its
                ' older code. For example, with Trial_File present and User_File absent, only
                ' User_File gets today's code.
                If Not IO.File.Exists(Trial_File) Then
                    IO.File.Copy(CountName, Trial_File, True)
                    IO.File.SetAttributes(Trial_File, IO.FileAttributes.Hidden Or IO.FileAttributes.System)
                End If

                If Not IO.File.Exists(User_File) Then
                    IO.File.Copy(CountName, User_File, True)
                    IO.File.SetAttributes(User_File, IO.FileAttributes.Hidden Or IO.FileAttributes.System)
                End If
            Catch ex As Exception
                ' Errors are shown but not rethrown, so any step after the failing one is skipped.
                MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            End Try
        End Sub

        Public Sub DoStartupWork()
            Dim ROWValue, DBExt, DBName, Temp_DB_File, New_DB_File, Temp_DB_Name, New_DB_Name, DB_Dir, QueryKey, PlayValue As Object
            Dim StartTime As Integer, HKSDTH_DateDiff As Integer
            Dim File_From_Ver As String
            Dim EndTime As Integer
            Dim strValue As String
            Dim CalcTypeValue As Object
            Dim File_From_Time As DateTime
            Dim File_To_Ver As String
            Dim File_To_Time As DateTime
            Dim File_To_Ver_Str As String
            Dim strValueArr() As String
            Dim RegInfo As VALLERIA.clsProductRegInfo
            Dim SysInfo As VALLERIA.clsSystemInfo
            Dim autoUpdate_File_To As String
            Try
                autoUpdate_File_To = Application.StartupPath & "\AutoUpdateJALTAZO.exe"
                Dim autoUpdate_File_From As String = Application.StartupPath & "\AutoUpdateJALTAZO_DTH.exe"

                ' The staged updater is hidden, and it replaces the live one only if the live file
                ' already exists. If there is no live updater, nothing is copied.
                If IO.File.Exists(autoUpdate_File_From) Then
                    IO.File.SetAttributes(autoUpdate_File_From, IO.FileAttributes.Hidden)
                    If IO.File.Exists(autoUpdate_File_To) Then
                        File_To_Ver_Str = AppModules.AppFunctions.GetFileVersion(autoUpdate_File_To)
                        File_From_Ver = AppModules.AppFunctions.GetFileVersion(autoUpdate_File_From)
                        File_To_Time = IO.File.GetLastWriteTime(autoUpdate_File_To)
                        File_From_Time = IO.File.GetLastWriteTime(autoUpdate_File_From)
                        ' A higher version (compared part by part; an empty version counts as 0) or a
                        ' newer write time alone is enough to replace the updater.
                        If CompareVersionParts(File_From_Ver, File_To_Ver_Str) > 0 Or DateTime.Compare(File_From_Time, File_To_Time) > 0 Then
                            ' The old file is deleted first because File.Copy without the
                            ' overwrite flag throws when the target exists.
                            IO.File.Delete(autoUpdate_File_To)
                            IO.File.Copy(autoUpdate_File_From, autoUpdate_File_To)
                            IO.File.SetAttributes(autoUpdate_File_To, IO.FileAttributes.Normal)
                        End If
                    End If
                End If

                DBName = "HKSDB"
                DBExt = ".jaltazo"
                Temp_DB_Name = DBName & "_DaiTiHuan" & DBExt
                New_DB_Name = DBName & DBExt
                DB_Dir = GlobalDefinitions.AppPath & "\DB\"
                Temp_DB_File = DB_Dir & Temp_DB_Name
                New_DB_File = DB_Dir & New_DB_Name

                ' A staged database file, when present, takes the place of the main database file
                ' before any table work starts.
                If IO.File.Exists(CStr(Temp_DB_File)) Then
                    If IO.File.Exists(CStr(New_DB_File)) Then
                        IO.File.Delete(CStr(New_DB_File))
                    End If
                    ' VB's Rename fails if the target exists, which is why the main file is
                    ' deleted just above.
                    Rename(CStr(Temp_DB_File), CStr(New_DB_File))
                    IO.File.SetAttributes(CStr(New_DB_File), IO.FileAttributes.Normal)
                End If

                StartTime = Environment.TickCount
                ' The database state is reset to idle before the schema work that follows.
                RuntimeState.DatabaseState = RuntimeState.DatabaseStateIdle
                BuildSystemTables()
                EndTime = Environment.TickCount
                ' The time is measured even if the table build failed, because BuildSystemTables shows
                ' its own errors without rethrowing.
                HKSDTH_DateDiff = EndTime - StartTime

                ' A build taking over 10000 ms (10 s) calls QuitApplicationNoQuestion and skips all later
                ' startup steps.
                If HKSDTH_DateDiff > 10000 Then
                    AppModules.AppFunctions.QuitApplicationNoQuestion()
                    Exit Sub
                End If

                RuntimeState.StartupPercent = 10
                RegInfo = SharedGlobals.aQarSeMxhTS
                RegInfo.Product_No_Generated()
                ' On the first-login path, defaults are restored and a row is saved as the text
                ' "Play_BS_Startup|True||", because the Boolean True is concatenated as "True".
                If RegInfo.Set_Trial_Period_On_First_Login() Then
                    GlobalDefinitions.SystemSetting.RecoveryDefaultData()
                    SysInfo = GlobalDefinitions.SystemInfo
                    QueryKey = "Play_BS_Startup"
                    PlayValue = True
                    ROWValue = QueryKey & "|"
                    ROWValue &= PlayValue & "||"
                    SysInfo.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", CStr(ROWValue), CStr(QueryKey), "数据保存成功", "持家系统提示")
                    SysInfo = Nothing
                End If
                RegInfo = Nothing

                RuntimeState.StartupPercent = 30
                FDUrVZ6wwI4()
                RuntimeState.StartupPercent = 50

                ' The stored row is split on "|", and element 1 is the value. For example,
                ' "txtGanZiCalcType_Selection|X|" gives X. A non-empty row with no "|" raises an
                ' index error, which the catch below reports.
                QueryKey = "txtGanZiCalcType_Selection"
                strValue = GlobalDefinitions.SystemInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", CStr(QueryKey))
                If Not IsEmptyValue(strValue) Then
                    strValueArr = Split(strValue, "|")
                    CalcTypeValue = strValueArr(1)
                Else
                    CalcTypeValue = "节气交接日(八字)"
                End If
                RuntimeState.GanZhiCalcMethod = CStr(CalcTypeValue)

                RefreshCurrentDateInfo()
                RuntimeState.StartupPercent = 65
                ' If getThisYearHoliday throws, this flag stays True, because the catch does not
                ' reset it.
                RuntimeState.IsLoadingHolidays = True
                GlobalDefinitions.Holiday.getThisYearHoliday()
                RuntimeState.IsLoadingHolidays = False
                RuntimeState.StartupPercent = 95
                FormManagement.FormRoutines.BuildCalendarTip()
                AppModules.AppFunctions.CheckScriptImportFlag()
                RuntimeState.StartupPercent = 100
            Catch ex As Exception
                ' On failure, StartupPercent stays at the last value reached.
                MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
                Return
            End Try
        End Sub

        ''' <summary>
        ''' Schema steps run in order, and a failure in one skips the rest. Because the error is
        ''' shown here and not rethrown, DoStartupWork carries on and still times the call.
        ''' </summary>
        Public Sub BuildSystemTables()
            Try
                GlobalDefinitions.SystemSetting.saveBankRateOnSysNo()
                GlobalDefinitions.NoteAffairInfo.BuiltNoteAffairTable()
                GlobalDefinitions.FilePathMgr.BuiltFilePathMgrTable()
                GlobalDefinitions.ShouZhiPlanInfo.BuiltShouZhiPlanTable()
                GlobalDefinitions.DatabaseLink.Add_Column_In_Table()
            Catch ex As Exception
                MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
                Return
            End Try
        End Sub

        ''' <summary>
        ''' Versions are compared numerically part by part, with missing parts counted as 0. It
        ''' returns 1, -1 or 0. For example, "1.2" vs "1.10" gives -1 because 2 &lt; 10, and "1.2"
        ''' vs "1.2.0" gives 0.
        ''' </summary>
        Private Function CompareVersionParts(ByVal a As String, ByVal b As String) As Integer
            Dim pa() As String = If(String.IsNullOrEmpty(a), New String() {}, a.Split("."c))
            Dim pb() As String = If(String.IsNullOrEmpty(b), New String() {}, b.Split("."c))
            For i As Integer = 0 To Math.Max(pa.Length, pb.Length) - 1
                ' CLng throws on a non-numeric part such as "1.a". That exception reaches
                ' DoStartupWork's catch and ends startup there.
                Dim x As Long = If(i < pa.Length, CLng(pa(i)), 0L)
                Dim y As Long = If(i < pb.Length, CLng(pb(i)), 0L)
                If x <> y Then Return If(x > y, 1, -1)
            Next
            Return 0
        End Function
    End Module
End Namespace
