' Startup, login and shutdown helpers that read and write single settings rows through the shared
' system-info objects and act on global application state. Settings are fetched with GetInfo
' against M_Sys_Info keyed by Field_Name, which returns a pipe-joined row in which index 1 holds
' the value. A missing or empty row is treated either as "not yet done" or as a default. Most
' routines catch any exception and report it in a message box instead of rethrowing, so callers
' keep running after a failure. SaveUserLoginActionToDBSysOption compares two account globals that
' InitialAfterUserManuallySaveData clears, so clearing them changes whether the next save runs.
Option Explicit On
Imports VALLERIA
Imports System.Security.Cryptography
Imports AxWMPLib
Imports System.Windows.Forms.DataVisualization.Charting
Imports SharedValues
Imports FolderTools
Namespace Global.SystemRoutines
Partial Module clsSystemProcess

    ''' <summary>
    ''' 完成系统设置后进行标识
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub IdentifySysOptionComplete()

        Try

            Dim aryTemp() As Object
            Dim blnIsOK As Boolean
            Dim blnIsNeedAddCashAccount As Boolean
            Dim blnIsNeedAddLiveSave As Boolean
            Dim sCompletedList As String
            Dim sFiledName As String
            Dim sFiledValue As String

            sFiledValue = ""

            ' Each flag starts False and is set True when its marker row is missing or its value
            ' is anything other than the exact lowercase "yes", so "Yes" and "no" both trigger the
            ' add.
            blnIsNeedAddCashAccount = False

            '检查一下是否添加了现金账户
            sFiledName = "isAddedCashAccountInCardTable"

            ' The row is looked up by Field_Name and comes back as "Field_Name|value|Remark".
            sCompletedList = G_HJAccountingSys_sSysInfo.GetInfo("M_Sys_Info", _
                      "Field_Name", _
                      "Field_Name|Filed_Value|Remark", sFiledName)

            blnIsOK = Not IsNothingOrEmpty(sCompletedList)

            If blnIsOK Then
                aryTemp = Split(sCompletedList, "|")

                ' Index 1 is the Filed_Value column. A non-empty row without a pipe makes this
                ' index throw, which jumps to the catch and skips every remaining step.
                sFiledValue = aryTemp(1)

                blnIsOK = Not (sFiledValue = "yes")

                If blnIsOK Then
                    blnIsNeedAddCashAccount = True
                End If
            Else
                blnIsNeedAddCashAccount = True
            End If

            If blnIsNeedAddCashAccount Then
                G_CardTableHandler.addCashAccountInCardTable()
            End If

            blnIsNeedAddLiveSave = False

            ' The same check is repeated for a second marker row and does not depend on the result
            ' of the first.
            sFiledName = "isAddedLiveSaveInCashAccount"

            sCompletedList = G_HJAccountingSys_sSysInfo.GetInfo("M_Sys_Info", _
                      "Field_Name", _
                      "Field_Name|Filed_Value|Remark", sFiledName)

            blnIsOK = Not IsNothingOrEmpty(sCompletedList)

            If blnIsOK Then
                aryTemp = Split(sCompletedList, "|")

                sFiledValue = aryTemp(1)

                blnIsOK = Not (sFiledValue = "yes")

                If blnIsOK Then
                    blnIsNeedAddLiveSave = True
                End If
            Else
                blnIsNeedAddLiveSave = True
            End If

            If blnIsNeedAddLiveSave Then
                G_CashAccountHandler.addBankSaveInCashAccount()
            End If

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' 识别是否需要最小化到托盘
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub JudgeIsNotMiniSizeInTheEnd()

        Try

            Dim aryTemp As Object

            Dim v_Temp As Object
            Dim v_Field_Name As Object
            Dim v_CompletedList As Object

            Dim blnIsNotEmpty As Boolean

            ' Defaults to empty so that a missing row falls through to the default below.
            v_Temp = ""

            v_Field_Name = "cbApplicationMinimizeHideNotify"

            v_CompletedList = G_HJAccountingSys_sSysInfo.GetInfo("M_Sys_Info", _
                                                      "Field_Name", _
                                                      "Field_Name|Filed_Value|Remark", _
                                                      v_Field_Name)

            blnIsNotEmpty = Not IsNothingOrEmpty(v_CompletedList)

            If blnIsNotEmpty Then
                aryTemp = Split(v_CompletedList, "|")
                v_Temp = aryTemp(1)
            End If

            blnIsNotEmpty = Not IsNothingOrEmpty(v_Temp)

            If blnIsNotEmpty Then
                ' CBool throws on text that is neither a Boolean nor a number, such as "abc". That
                ' exception lands in the catch and leaves G_IsQuitDirectly unchanged.
                G_IsQuitDirectly = CBool(v_Temp)
            Else
                ' With no stored setting, G_IsQuitDirectly defaults to True.
                G_IsQuitDirectly = True
            End If

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' 强制直接关闭主界面，不询问
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub HandleCloseCurrMain_ForceClose()

        Try

            ' Set before Close so the flag is already in place when the form's closing handlers
            ' run.
            My.Forms.Frm_Main.IsQuitApplicationNoQuestion = True

            My.Forms.Frm_Main.Close()

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' 手动保存数据后初始化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitialAfterUserManuallySaveData()

        ' Clears the session's path, user and table globals. Because both account globals become
        ' empty, a following SaveUserLoginActionToDBSysOption sees them as equal and returns
        ' without saving.
        G_CurrWorkingPath = ""
        G_CurrUserName = ""
        G_MyUserAccount = ""
        G_My_User_Account_On_Last_Login = ""
        G_CurrMainTableName = ""

    End Sub

    ''' <summary>
    ''' 保存用户操作记录到系统参数表
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveUserLoginActionToDBSysOption()

        Dim aryTemp() As Object

        Dim v_Temp As Object
        Dim v_CompletedList As Object
        Dim v_Field_Name As Object
        Dim v_Filed_Value As Object
        Dim v_SaveData As Object
        Dim blnIsNotEmpty As Boolean
        Dim blnIsRemberLastAccount As Boolean
        Dim tmpSystemInfoForSearching As clsSystemInfo

        ' Nothing is written when the current account equals the one recorded at last login,
        ' including when both are empty.
        If G_MyUserAccount = G_My_User_Account_On_Last_Login Then
            Exit Sub
        End If

        Try

            ' The option row is keyed by Id 1, and the lookup returns all listed columns joined by
            ' pipes.
            v_Field_Name = 1

            v_CompletedList = G_HJAccountingSys_sOptionInfo.GetInfo("M_Sys_Option", _
                          "Id", _
                          "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", v_Field_Name)

            ' Despite its name, this flag is True when the row is missing, and the routine then
            ' stops without saving.
            blnIsNotEmpty = IsNothingOrEmpty(v_CompletedList)

            If blnIsNotEmpty Then
                Exit Sub
            End If

            aryTemp = Split(v_CompletedList, "|")

            ' Index 13 is LastUserMemerized in the requested column list, counting Id as 0.
            v_Temp = aryTemp(13)

            blnIsNotEmpty = Not IsNothingOrEmpty(v_Temp)

            If blnIsNotEmpty Then
                ' The stored text is converted to Boolean implicitly. Text that cannot convert
                ' throws and is reported by the catch, so nothing is saved.
                blnIsRemberLastAccount = v_Temp

                If blnIsRemberLastAccount Then
                    v_Filed_Value = G_MyUserAccount
                Else
                    v_Filed_Value = ""
                End If
            Else
                v_Filed_Value = ""
            End If

            tmpSystemInfoForSearching = G_HJAccountingSys_sSysInfo

            v_Field_Name = "My_User_Account_On_Last_Login"

            ' Builds the pipe-joined record "My_User_Account_On_Last_Login|<account>||", with
            ' empty trailing fields after the value. The account is left empty when remembering is
            ' off or unset.
            v_SaveData = v_Field_Name & "|"
            v_SaveData &= v_Filed_Value & "||"

            ' The save is keyed by Field_Name and is passed a success text and a title for its own
            ' messages.
            tmpSystemInfoForSearching.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", v_SaveData, v_Field_Name, "数据保存成功", "持家系统提示")

            tmpSystemInfoForSearching = Nothing

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' 完成系统设置后登录操作
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoginAfterFinishedSystemInitialSet()

        Try

            Dim Frm_Login_Visible As Boolean

            ' Only acts when the login form is not already showing, so repeated calls do not
            ' reopen it.
            Frm_Login_Visible = My.Forms.Frm_Login.Visible

            If Not Frm_Login_Visible Then
                Call CompleteRestoreProcessSystemCurrStep(True)

                My.Forms.Frm_Main.Visible = False

                LoadforminextractiveForm(My.Forms.Frm_Login)
            End If

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' 润色任务
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DoPolishTasks()

        Try

            Dim sSystemDirectory As String
            Dim sCurrentPath As String
            Dim sCurrentWorkingPath As String
            Dim sSystemCurrWorkingPath As String
            Dim blnIsSAme As Boolean

            sSystemDirectory = Environment.SystemDirectory   '得到系统文件的位置
            sCurrentWorkingPath = G_AppInstallPath

            ' Keeps everything up to and including the first colon, so "C:\Windows\system32" gives
            ' "C:". A path with no colon makes InStr return 0, and Mid with length 0 yields an
            ' empty string.
            sCurrentPath = Mid(sSystemDirectory, 1, InStr(sSystemDirectory, ":"))

            sSystemCurrWorkingPath = Mid(sCurrentWorkingPath, 1, InStr(sCurrentWorkingPath, ":"))

            ' The drive comparison ignores case, so "c:" and "C:" match. If neither path has a
            ' colon, both sides are empty and the warning still shows.
            blnIsSAme = LCase(sSystemCurrWorkingPath) = LCase(sCurrentPath)

            If blnIsSAme Then
                MsgBox("为了保证系统稳定和数据安全，避免重装系统丢失数据，强烈建议不要安装在‘系统盘’运行持家账务软件，请退出后转移安装到其他非系统盘哦！", MsgBoxStyle.Exclamation, "持家系统提示")
            End If

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try

    End Sub

End Module
End Namespace
