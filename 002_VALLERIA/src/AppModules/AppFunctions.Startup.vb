' Runs the application's startup sequence and its helpers. The sequence first moves a pending
' temporary data file over the live one, then upgrades database tables under a ten-second time
' limit. After that it loads registration, calendar, holiday and script-import state, raising
' StartupPercent in shared runtime state as it goes. Several helpers read a stored setting through
' SystemInfo.GetInfo, split it and use its second field, with a default when nothing is stored.
' Every routine except ClearLoginInfo catches its own exceptions and shows a message box, so a
' failure stops only the remaining steps of that routine.
Imports VALLERIA
Imports System.IO

Namespace Global.AppModules
    Partial Module AppFunctions

        ''' <summary>
        ''' Runs the startup steps in a fixed order, setting StartupPercent to 10, 30, 50, 65, 95
        ''' and finally 100. Any exception skips all later steps, and the percentage stays at the
        ''' last value reached.
        ''' </summary>
        Public Sub LPkxgzxs6HF()
            Dim MilliSecT1 As Integer
            Dim datFileNameDeextend As String
            Dim MilliSecSpan As Integer
            Dim datTempFilePath, datFilePath, sBackupTempFilePath, sBackupFilePath, strBaseDirectory, strInfoKey As String
            Dim MiliSecT2 As Integer
            Dim RegistrationCode, strKEY, strInfoValue As String
            Dim strEncryptKeys() As String
            Dim objProductRegInfo As VALLERIA.clsProductRegInfo
            Dim objSystemInfo As VALLERIA.clsSystemInfo
            Dim bResult As Boolean
            Dim surBackupFilePath As String
            Try
                surBackupFilePath = StringLookup.HiddenStringTable.GetHiddenText(791828)
                datFileNameDeextend = StringLookup.HiddenStringTable.GetHiddenText(791842)
                sBackupTempFilePath = surBackupFilePath & StringLookup.HiddenStringTable.GetHiddenText(791854) & datFileNameDeextend
                sBackupFilePath = surBackupFilePath & datFileNameDeextend
                strBaseDirectory = SharedState.GlobalDefinitions.AppPath & StringLookup.HiddenStringTable.GetHiddenText(791878)
                datTempFilePath = strBaseDirectory & sBackupTempFilePath
                datFilePath = strBaseDirectory & sBackupFilePath
                ' The swap only happens when the temporary file exists; otherwise the live file is
                ' left as it is.
                bResult = Not System.IO.File.Exists(datTempFilePath)
                If Not bResult Then
                    bResult = System.IO.File.Exists(datFilePath)
                    If bResult Then
                        ' The existing target is deleted first because Rename throws when the
                        ' destination already exists.
                        System.IO.File.Delete(datFilePath)
                    End If
                    Rename(datTempFilePath, datFilePath)
                    ' Setting the attributes to Normal clears flags such as read-only that the
                    ' renamed file may carry.
                    System.IO.File.SetAttributes(datFilePath, FileAttributes.Normal)
                End If

                ' Environment.TickCount is in milliseconds, so this times UpgradeDbTables. For
                ' example, T1 = 5000 and T2 = 16001 give a span of 11001, which is over 10000. The
                ' application then closes without asking and returns before any later step runs.
                MilliSecT1 = Environment.TickCount
                SharedState.RuntimeState.DatabaseState = SharedState.RuntimeState.DatabaseStateIdle
                UpgradeDbTables()
                MiliSecT2 = Environment.TickCount
                MilliSecSpan = MiliSecT2 - MilliSecT1
                bResult = MilliSecSpan > 10000
                If bResult Then
                    QuitApplicationNoQuestion()
                    Return
                End If

                SharedState.RuntimeState.StartupPercent = 10
                ' Product_No_Generated is called before Set_Trial_Period_On_First_Login. Only a
                ' True result from the latter restores the default system settings and saves the
                ' extra info record built below.
                objProductRegInfo = SharedState.RuntimeState.jr4x3jYmRgu
                objProductRegInfo.Product_No_Generated()
                bResult = objProductRegInfo.Set_Trial_Period_On_First_Login()
                If bResult Then
                    SharedState.GlobalDefinitions.SystemSetting.RecoveryDefaultData()
                    objSystemInfo = SharedState.GlobalDefinitions.SystemInfo
                    strInfoKey = StringLookup.HiddenStringTable.GetHiddenText(791890)
                    ' The saved value has the form key, separator, CStr(True), suffix, so its
                    ' second field reads as True when split the same way as the reads below.
                    strInfoValue = strInfoKey & StringLookup.HiddenStringTable.GetHiddenText(791924)
                    strInfoValue = strInfoValue & CStr(True) & StringLookup.HiddenStringTable.GetHiddenText(791930)
                    '保存数据
                    objSystemInfo.Save_Data(StringLookup.HiddenStringTable.GetHiddenText(791938), StringLookup.HiddenStringTable.GetHiddenText(791962), StringLookup.HiddenStringTable.GetHiddenText(791986), strInfoValue, strInfoKey, StringLookup.HiddenStringTable.GetHiddenText(792048), StringLookup.HiddenStringTable.GetHiddenText(792064))
                    objSystemInfo = Nothing
                End If
                objProductRegInfo = Nothing

                SharedState.RuntimeState.StartupPercent = 30
                viRxHStIaKr()
                SharedState.RuntimeState.StartupPercent = 50
                strInfoKey = StringLookup.HiddenStringTable.GetHiddenText(792080)
                '获得注册信息
                RegistrationCode = SharedState.GlobalDefinitions.SystemInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(792136), StringLookup.HiddenStringTable.GetHiddenText(792160), StringLookup.HiddenStringTable.GetHiddenText(792184), strInfoKey)
                ' A stored code is split and its second field is used. If the delimiter is
                ' missing, index 1 throws, and the outer Catch ends startup at 50 percent. With no
                ' stored code, a fixed default is used instead.
                bResult = Not IsEmptyOrDbNull(RegistrationCode)
                If bResult Then
                    strEncryptKeys = Split(RegistrationCode, StringLookup.HiddenStringTable.GetHiddenText(792246), -1, CompareMethod.Binary)
                    strKEY = strEncryptKeys(1)
                Else
                    strKEY = StringLookup.HiddenStringTable.GetHiddenText(792252)
                End If
                ' Whichever key was chosen is stored in GanZhiCalcMethod before
                ' InitTodayCalendarInfo runs next.
                SharedState.RuntimeState.GanZhiCalcMethod = strKEY

                InitTodayCalendarInfo()
                SharedState.RuntimeState.StartupPercent = 65
                ' IsLoadingHolidays is True only while getThisYearHoliday runs on the normal path.
                SharedState.RuntimeState.IsLoadingHolidays = True
                SharedState.GlobalDefinitions.Holiday.getThisYearHoliday()
                SharedState.RuntimeState.IsLoadingHolidays = False
                SharedState.RuntimeState.StartupPercent = 95
                FormManagement.FormRoutines.BuildCalendarTip()
                ' CheckScriptImportFlag runs last, so ScriptImportFlag is set before startup
                ' reports 100 percent.
                CheckScriptImportFlag()
                SharedState.RuntimeState.StartupPercent = 100
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(792274) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(792310))
            End Try
        End Sub


        ''' <summary>
        ''' Builds or updates several tables, then adds any new columns as the last step. An
        ''' exception skips every step after the failing one, and control then returns normally.
        ''' Startup counts the time spent here toward its ten-second limit.
        ''' </summary>
        Public Sub UpgradeDbTables()
            Try
                Call SharedState.GlobalDefinitions.SystemSetting.saveBankRateOnSysNo()
                Call SharedState.GlobalDefinitions.NoteAffairInfo.BuiltNoteAffairTable()
                Call SharedState.GlobalDefinitions.FilePathMgr.BuiltFilePathMgrTable()
                Call SharedState.GlobalDefinitions.ShouZhiPlanInfo.BuiltShouZhiPlanTable()
                '增加列数及类型
                Call SharedState.GlobalDefinitions.DatabaseLink.Add_Column_In_Table()
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(792326) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(792362))
            End Try
        End Sub

        ''' <summary>
        ''' Checks two stored settings and, for each one, may add a default account.
        ''' </summary>
        Public Sub AddDefaultAccounts()
            Dim strEncryptKeys() As Object
            Dim hasBankSave As Boolean
            Dim strBankSaveATableName As String
            Dim BankStr As String
            Dim bResult As Boolean
            Dim blIsCashNeeded As Boolean
            Dim strBankSave As String
            Try
                strBankSave = ""
                blIsCashNeeded = False
                strBankSaveATableName = StringLookup.HiddenStringTable.GetHiddenText(792378)
                BankStr = SharedState.GlobalDefinitions.SystemInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(792440), StringLookup.HiddenStringTable.GetHiddenText(792464), StringLookup.HiddenStringTable.GetHiddenText(792488), strBankSaveATableName)
                ' The cash account is added when the setting is missing or empty, or when its
                ' second field differs from the stored constant. It is skipped only when the field
                ' matches exactly, because the comparison is Binary and so case-sensitive. For
                ' example, a missing setting sets blIsCashNeeded to True and calls
                ' addCashAccountInCardTable.
                bResult = Not IsEmptyOrDbNull(BankStr)
                If bResult Then
                    strEncryptKeys = Split(BankStr, StringLookup.HiddenStringTable.GetHiddenText(792550), -1, CompareMethod.Binary)
                    strBankSave = CStr(strEncryptKeys(1))
                    bResult = strBankSave <> StringLookup.HiddenStringTable.GetHiddenText(792556)
                    If bResult Then
                        blIsCashNeeded = True
                    End If
                Else
                    blIsCashNeeded = True
                End If
                bResult = blIsCashNeeded
                If bResult Then
                    SharedState.GlobalDefinitions.BankCard.addCashAccountInCardTable()
                End If

                hasBankSave = False
                strBankSaveATableName = StringLookup.HiddenStringTable.GetHiddenText(792566)
                BankStr = SharedState.GlobalDefinitions.SystemInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(792626), StringLookup.HiddenStringTable.GetHiddenText(792650), StringLookup.HiddenStringTable.GetHiddenText(792674), strBankSaveATableName)
                ' Same rule as above for the second setting. A missing value or a non-matching
                ' second field sets hasBankSave, which calls addBankSaveInCashAccount.
                bResult = Not IsEmptyOrDbNull(BankStr)
                If bResult Then
                    strEncryptKeys = Split(BankStr, StringLookup.HiddenStringTable.GetHiddenText(792736), -1, CompareMethod.Binary)
                    strBankSave = CStr(strEncryptKeys(1))
                    bResult = strBankSave <> StringLookup.HiddenStringTable.GetHiddenText(792742)
                    If bResult Then
                        hasBankSave = True
                    End If
                Else
                    hasBankSave = True
                End If
                bResult = hasBankSave
                If bResult Then
                    SharedState.GlobalDefinitions.BankSaveInfo.addBankSaveInCashAccount()
                End If
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(792752) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(792788))
            End Try
        End Sub

        ''' <summary>
        ''' Sets ScriptImportFlag from a stored setting, defaulting to True.
        ''' </summary>
        Friend Sub CheckScriptImportFlag()
            Dim strEncryptKeys As Object
            Dim objStringScriptExecute As Object
            Dim bIsDoSaveBackupCode As Boolean
            Dim strScriptLength As Object
            Dim strScriptImportBackup As Object
            Try
                strScriptLength = ""
                strScriptImportBackup = StringLookup.HiddenStringTable.GetHiddenText(792804)
                objStringScriptExecute = SharedState.GlobalDefinitions.SystemInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(792870), StringLookup.HiddenStringTable.GetHiddenText(792894), StringLookup.HiddenStringTable.GetHiddenText(792918), CStr(strScriptImportBackup))
                bIsDoSaveBackupCode = Not IsEmptyOrDbNull(objStringScriptExecute)
                If bIsDoSaveBackupCode Then
                    strEncryptKeys = Split(CStr(objStringScriptExecute), StringLookup.HiddenStringTable.GetHiddenText(792980), -1, CompareMethod.Binary)
                    strScriptLength = strEncryptKeys(1)
                End If
                ' strScriptLength starts as an empty string, so it stays empty when no setting is
                ' stored. That empty value takes the True branch below.
                bIsDoSaveBackupCode = Not IsEmptyOrDbNull(strScriptLength)
                If bIsDoSaveBackupCode Then
                    ' CBool accepts "True"/"False" or numeric text, and any non-zero number gives
                    ' True. Other text throws InvalidCastException, which is caught, and the flag
                    ' keeps its previous value.
                    SharedState.RuntimeState.ScriptImportFlag = CBool(strScriptLength)
                Else
                    SharedState.RuntimeState.ScriptImportFlag = True
                End If
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(792986) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(793022))
            End Try
        End Sub

        ''' <summary>
        ''' Closes the application without a confirmation prompt. My.Forms returns the default
        ''' instance of each form and creates it if it does not exist yet.
        ''' </summary>
        Public Sub QuitApplicationNoQuestion()
            Dim new_Frm_Main As VALLERIA.Frm_Main
            Dim Frm_Login_Visible As Boolean
            Try
                Dim new_Frm_Login As VALLERIA.Frm_Login = My.Forms.Frm_Login
                Frm_Login_Visible = new_Frm_Login.Visible
                If Frm_Login_Visible Then
                    ' The login form is hidden rather than closed, so only the main form's Close
                    ' ends the session.
                    new_Frm_Login.Visible = False
                End If
                new_Frm_Login = Nothing
                new_Frm_Main = My.Forms.Frm_Main
                ' The flag must be set before Close so that the main form's closing code can see
                ' it during that call.
                new_Frm_Main.IsQuitApplicationNoQuestion = True
                new_Frm_Main.Close()
                new_Frm_Main = Nothing
            Catch ex As Exception
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(793038) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(793074))
            End Try
        End Sub

        ''' <summary>
        ''' Blanks the stored login name and both passwords, and clears one runtime state field. It
        ''' has no exception handling, so any error raised by these setters reaches the caller.
        ''' </summary>
        Public Sub ClearLoginInfo()
            SharedState.GlobalDefinitions.LoginName = ""
            SharedState.GlobalDefinitions.RecentUserPassword = ""
            SharedState.GlobalDefinitions.LoginName = ""
            SharedState.RuntimeState.JfhxIccxar0 = ""
            SharedState.GlobalDefinitions.LoginPassword = ""
        End Sub

    End Module
End Namespace
