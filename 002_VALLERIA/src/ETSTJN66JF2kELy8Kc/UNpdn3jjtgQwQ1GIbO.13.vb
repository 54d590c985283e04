Imports VALLERIA
Imports System.IO

Namespace Global.ETSTJN66JF2kELy8Kc
    Partial Module UNpdn3jjtgQwQ1GIbO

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
                surBackupFilePath = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791828)
                datFileNameDeextend = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791842)
                sBackupTempFilePath = surBackupFilePath & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791854) & datFileNameDeextend
                sBackupFilePath = surBackupFilePath & datFileNameDeextend
                strBaseDirectory = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.cNsxI5eVD04 & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791878)
                datTempFilePath = strBaseDirectory & sBackupTempFilePath
                datFilePath = strBaseDirectory & sBackupFilePath
                ' A pending copy of the data file replaces the current one. This must run before
                ' any upgrade step opens the data file.
                bResult = Not System.IO.File.Exists(datTempFilePath)
                If Not bResult Then
                    bResult = System.IO.File.Exists(datFilePath)
                    If bResult Then
                        ' Rename raises an error when the target already exists, so the old file
                        ' is deleted first.
                        System.IO.File.Delete(datFilePath)
                    End If
                    Rename(datTempFilePath, datFilePath)
                    ' This clears attributes such as read-only that the copy may carry, so later
                    ' writes to the data file can succeed.
                    System.IO.File.SetAttributes(datFilePath, FileAttributes.Normal)
                End If

                ' The upgrade run is timed with TickCount in milliseconds. If it takes more than
                ' 10000 ms (10 seconds), the program closes and skips every later step.
                MilliSecT1 = Environment.TickCount
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.itNxIP9sBoT = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.QvpxIm4wTG7
                IlFxHhZtVFl()
                MiliSecT2 = Environment.TickCount
                MilliSecSpan = MiliSecT2 - MilliSecT1
                bResult = MilliSecSpan > 10000
                If bResult Then
                    gkDxHZ0jk3C()
                    Return
                End If

                ' This value is raised in steps of 10, 30, 50, 65, 95 and 100. It reaches 100 only
                ' when every step finishes. An exception leaves the last value that was reached.
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.vvNx3eAped5 = 10
                objProductRegInfo = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.jr4x3jYmRgu
                objProductRegInfo.Product_No_Generated()
                ' The default data and the saved entry are written only when this call returns
                ' True.
                bResult = objProductRegInfo.Set_Trial_Period_On_First_Login()
                If bResult Then
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Mq3x3g2Ph6P.RecoveryDefaultData()
                    objSystemInfo = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.PWix3B9tteY
                    strInfoKey = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791890)
                    strInfoValue = strInfoKey & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791924)
                    ' The stored value is the key, a separator, "True" and a suffix.
                    strInfoValue = strInfoValue & CStr(True) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791930)
                    '保存数据
                    objSystemInfo.Save_Data(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791938), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791962), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(791986), strInfoValue, strInfoKey, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792048), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792064))
                    objSystemInfo = Nothing
                End If
                objProductRegInfo = Nothing

                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.vvNx3eAped5 = 30
                viRxHStIaKr()
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.vvNx3eAped5 = 50
                strInfoKey = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792080)
                '获得注册信息
                RegistrationCode = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.PWix3B9tteY.GetInfo(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792136), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792160), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792184), strInfoKey)
                ' A non-empty registration code must contain the separator. Otherwise index 1 is
                ' out of range, and the exception skips every remaining step. An empty code uses
                ' the fixed default key instead.
                bResult = Not KntxQzGMOsb(RegistrationCode)
                If bResult Then
                    strEncryptKeys = Split(RegistrationCode, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792246), -1, CompareMethod.Binary)
                    strKEY = strEncryptKeys(1)
                Else
                    strKEY = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792252)
                End If
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.RV4xIzpKZ1e = strKEY

                ze6xHyJqWfg()
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.vvNx3eAped5 = 65
                ' This flag is True only while this year's holidays are loading.
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.L1Dx3fWWUKO = True
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.yCmx3XSlSI6.getThisYearHoliday()
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.L1Dx3fWWUKO = False
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.vvNx3eAped5 = 95
                psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.SpgxIfgcJ1W()
                ' This must run after the registration key is set, because the progress value
                ' reaches 100 only after it.
                CheckScriptImportFlag()
                cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.vvNx3eAped5 = 100
            Catch ex As Exception
                ' Errors are shown with their message and are not rethrown. The caller always
                ' continues.
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792274) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792310))
            End Try
        End Sub


        ''' <summary>
        ''' This adds tables and columns in the order shown. If one step throws, the steps after it
        ''' do not run, and the error is only shown. Its running time counts toward the 10-second
        ''' limit in LPkxgzxs6HF.
        ''' </summary>
        Public Sub IlFxHhZtVFl()
            Try
                Call cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Mq3x3g2Ph6P.saveBankRateOnSysNo()
                Call cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.xTHx3GQvVGT.BuiltNoteAffairTable()
                Call cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.ki0x3TKAU7t.BuiltFilePathMgrTable()
                Call cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.F4rx32bJ0sL.BuiltShouZhiPlanTable()
                '增加列数及类型
                Call cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.Add_Column_In_Table()
            Catch ex As Exception
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792326) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792362))
            End Try
        End Sub

        ''' <summary>
        ''' This checks two stored settings. For each one, the account is added when the setting is
        ''' missing, or when the part after the separator differs from the marker value.
        ''' </summary>
        Public Sub HqcxHdIg7Bg()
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
                strBankSaveATableName = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792378)
                BankStr = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.PWix3B9tteY.GetInfo(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792440), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792464), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792488), strBankSaveATableName)
                bResult = Not KntxQzGMOsb(BankStr)
                If bResult Then
                    strEncryptKeys = Split(BankStr, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792550), -1, CompareMethod.Binary)
                    strBankSave = CStr(strEncryptKeys(1))
                    bResult = strBankSave <> d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792556)
                    If bResult Then
                        blIsCashNeeded = True
                    End If
                Else
                    ' A missing setting counts as needing the cash account.
                    blIsCashNeeded = True
                End If
                bResult = blIsCashNeeded
                If bResult Then
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Xh7x33ytf63.addCashAccountInCardTable()
                End If

                hasBankSave = False
                strBankSaveATableName = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792566)
                BankStr = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.PWix3B9tteY.GetInfo(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792626), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792650), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792674), strBankSaveATableName)
                bResult = Not KntxQzGMOsb(BankStr)
                If bResult Then
                    strEncryptKeys = Split(BankStr, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792736), -1, CompareMethod.Binary)
                    strBankSave = CStr(strEncryptKeys(1))
                    bResult = strBankSave <> d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792742)
                    If bResult Then
                        hasBankSave = True
                    End If
                Else
                    ' A missing setting counts as needing the bank-save account.
                    hasBankSave = True
                End If
                bResult = hasBankSave
                If bResult Then
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Aa7x391wJIF.addBankSaveInCashAccount()
                End If
            Catch ex As Exception
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792752) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792788))
            End Try
        End Sub

        ''' <summary>
        ''' This reads the stored import flag. Its value is the part after the separator, converted
        ''' with CBool. When the setting is missing or empty, the flag defaults to True. A value
        ''' CBool cannot convert throws and leaves the flag unchanged.
        ''' </summary>
        Friend Sub CheckScriptImportFlag()
            Dim strEncryptKeys As Object
            Dim objStringScriptExecute As Object
            Dim bIsDoSaveBackupCode As Boolean
            Dim strScriptLength As Object
            Dim strScriptImportBackup As Object
            Try
                strScriptLength = ""
                strScriptImportBackup = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792804)
                objStringScriptExecute = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.PWix3B9tteY.GetInfo(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792870), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792894), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792918), CStr(strScriptImportBackup))
                bIsDoSaveBackupCode = Not KntxQzGMOsb(objStringScriptExecute)
                If bIsDoSaveBackupCode Then
                    strEncryptKeys = Split(CStr(objStringScriptExecute), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792980), -1, CompareMethod.Binary)
                    strScriptLength = strEncryptKeys(1)
                End If
                bIsDoSaveBackupCode = Not KntxQzGMOsb(strScriptLength)
                If bIsDoSaveBackupCode Then
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gkJx3R0uSaM = CBool(strScriptLength)
                Else
                    cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gkJx3R0uSaM = True
                End If
            Catch ex As Exception
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(792986) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(793022))
            End Try
        End Sub

        ''' <summary>
        ''' This closes the program without asking the user. The login form is hidden first, and the
        ''' quit flag is set before Close so the main form skips its question.
        ''' </summary>
        Public Sub gkDxHZ0jk3C()
            Dim new_Frm_Main As VALLERIA.Frm_Main
            Dim Frm_Login_Visible As Boolean
            Try
                ' My.Forms returns the default instance and creates it if none exists.
                Dim new_Frm_Login As VALLERIA.Frm_Login = My.Forms.Frm_Login
                Frm_Login_Visible = new_Frm_Login.Visible
                If Frm_Login_Visible Then
                    new_Frm_Login.Visible = False
                End If
                new_Frm_Login = Nothing
                new_Frm_Main = My.Forms.Frm_Main
                new_Frm_Main.IsQuitApplicationNoQuestion = True
                new_Frm_Main.Close()
                new_Frm_Main = Nothing
            Catch ex As Exception
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(793038) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(793074))
            End Try
        End Sub

        ''' <summary>
        ''' This resets five global strings to empty.
        ''' </summary>
        Public Sub sh5xHO8PSnI()
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gUIxIwNelRQ = ""
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.MiMxIsa7KpE = ""
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.nugxIACXKgN = ""
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.JfhxIccxar0 = ""
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.IfLxI7s1vMU = ""
        End Sub

    End Module
End Namespace
