' Startup and session helpers: saving a room user record, switching back to the login form,
' warning when the program runs from the system drive, and reminding unregistered or trial users.
' CheckRegistration decides, from the calendar and the trial state, whether to call
' CheckDailyReminder. CheckDailyReminder keeps an encrypted, hidden counter file under AppPath so
' that the reminder appears at most once per day. Except for CheckRegistration, each routine
' catches its own exceptions and reports them in a message box, so callers never see them.
Imports VALLERIA
Imports SharedState.RuntimeState
Imports StringLookup.HiddenStringTable
Imports FormManagement.FormRoutines

Namespace Global.AppModules
Partial Module AppFunctions
    Sub SaveRoomInfo()
        ' The admin account never writes a room record; every other user falls through to the
        ' read-modify-save below.
        If CurrentUser = AdminUser Then Exit Sub

        Try
            Dim AdmList() As Object
            Dim DecryptAdm_Room, EncryptAdm_Room As Object
            Dim AdmFlag, RoomUser As Object
            Dim ErrCounts As Object = 1

            ' If nothing is stored, the routine stops quietly and saves nothing.
            DecryptAdm_Room = RegStore.GetInfo(GetText(&HC1A02), GetText(&HC1A1E), GetText(&HC1A26), ErrCounts)

            If IsEmptyValue(DecryptAdm_Room) Then Exit Sub

            AdmList = Split(DecryptAdm_Room, GetText(&HC1C66))
            ' Field 13 is the flag. A record with fewer than 14 fields throws IndexOutOfRange
            ' here, and the catch block reports it as an authentication failure.
            AdmFlag = AdmList(13)

            If Not IsEmptyValue(AdmFlag) Then
                ' AdmFlag is an Object holding text, so it is converted to Boolean here. A value
                ' that cannot convert throws and ends in the catch block.
                If AdmFlag Then
                    RoomUser = CurrentUser
                Else
                    RoomUser = ""
                End If
            Else
                RoomUser = ""
            End If

            With SysInfo
                ' ErrCounts is reused here as a text prefix and is then passed on to Save_Data.
                ErrCounts = GetText(&HC1C6C)
                EncryptAdm_Room = ErrCounts & GetText(&HC1CAA)
                EncryptAdm_Room &= RoomUser & GetText(&HC1CB0)
                .Save_Data("Command", GetText(&HC1CD0), GetText(&HC1CE8), EncryptAdm_Room, ErrCounts, "VALLERIA", "ProjectLanguage")
            End With
        Catch ex As Exception
            MsgBox("认证失败!" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Sub ShowLoginForm()
        Try
            ' Returning when the login form is already visible stops a second logout from
            ' resetting the flag or hiding the main form again.
            If Frm_Login.Visible Then
                Exit Sub
            End If

            SetLogoutFlag(True)

            Frm_Main.Visible = False

            ShowForm(Frm_Login)

        Catch ex As Exception
            MsgBox("用户退出时出现错误:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub

    Sub CheckInstallDrive()
        Try
            Dim OldDir As String = System.Environment.SystemDirectory
            Dim prd As String

            Dim CurDir As String

            CurDir = AppPath

            ' InStr returns the start of ":\", so for a system directory on C this keeps "C:".
            OldDir = Mid(OldDir, 1, InStr(OldDir, Chr(&H3A) + Chr(&H5C)))

            ' This cuts AppPath through its first colon, for example "C:". A path with no colon
            ' gives an empty string, which never matches, so no warning is shown.
            prd = Mid(CurDir, 1, InStr(CurDir, Chr(&H3A)))

            If LCase(prd) <> LCase(OldDir) Then Exit Sub

            MsgBox(GetText(&HC1DBA), MsgBoxStyle.Exclamation, GetText(&HC1E40))

        Catch ex As Exception
            MsgBox("难以预料的错误信息: " & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Sub CheckDailyReminder()
        Try
            Dim DayStep, HourStep As Integer
            Dim OpenTime As Date
            Dim SlotHours, TodayNum, MsgCounts As Integer
            Dim temp As Object
            Dim LagTime As Integer
            Dim LineSplitChar As String
            Dim tempHour As Integer
            Dim memoryText As IO.StreamReader
            Dim LagDay As Integer
            Dim OldMsg As String
            Dim LastTime As Date
            Dim arrMemory() As String
            Dim NewCounts As Integer
            Dim MsgFile As String
            Dim SplitCharAt As Integer
            Dim NewMsg As String

            NewMsg = GetText(&HC1E84)
            DayStep = 1
            HourStep = 1
            OpenTime = DateSerial(2013, 9, 9)
            LagTime = DateDiff(DateInterval.Day, OpenTime, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            TodayNum = DateAndTime.Day(Today)

            ' A negative gap means today is earlier than the fixed start date, and no reminder is
            ' shown.
            If LagTime < 0 Then Exit Sub

            ' With DayStep = 1, TodayNum Mod 1 is always 0, so this test never exits.
            If TodayNum > 1 And Not (TodayNum Mod DayStep = 0) Then Exit Sub

            MsgFile = AppPath & GetText(&HC1ECC)
            MsgCounts = 0
            OldMsg = ""
            LineSplitChar = GetText(&HC1EFE)

Open_DoCMdFile:
            If Not IO.File.Exists(MsgFile) Then
                '文件不存在则创建
                OldMsg = Format(Now, GetText(&HC1F04)) & LineSplitChar & CStr(MsgCounts)
                OldMsg = Crypto.En_Mi(OldMsg)
                IO.File.WriteAllText(MsgFile, OldMsg)

                '先将文件设为隐藏的
                IO.File.SetAttributes(MsgFile, IO.FileAttributes.Hidden Or IO.FileAttributes.System)
            End If

            '读取文件内容
            memoryText = IO.File.OpenText(MsgFile)
            OldMsg = memoryText.ReadToEnd()
            memoryText.Close()

            temp = Crypto.De_Mi(OldMsg)
            arrMemory = Split(temp, LineSplitChar)

            '文件内容分析
            If arrMemory.Length <> 2 Then
                IO.File.Delete(MsgFile)
                ' Invalid content is discarded, and control jumps back to recreate the file with
                ' count 0.
                GoTo Open_DoCMdFile
            End If

            If Not IsDate(arrMemory(0)) Then
                IO.File.Delete(MsgFile)
                GoTo Open_DoCMdFile
            End If

            If Not IsNumeric(arrMemory(1)) Then
                IO.File.Delete(MsgFile)
                GoTo Open_DoCMdFile
            End If

            '下面获取第一行保存的日期相差时间
            LastTime = DateSerial(Year(CDate(arrMemory(0))), Month(CDate(arrMemory(0))), DateAndTime.Day(CDate(arrMemory(0))))
            LagDay = DateDiff(DateInterval.Day, LastTime, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            ' A record from any earlier day is replaced with a fresh one, which restarts the daily
            ' count at 0.
            If LagDay <> 0 Then
                IO.File.Delete(MsgFile)
                GoTo Open_DoCMdFile
            End If

            tempHour = Hour(Now)
            ' With HourStep = 1, SlotHours is 24. For hour 5, Ceiling(5/24) = 1. For hour 0, the
            ' result is 0, and the Mod test below raises it to 1. So SplitCharAt is 1 all day.
            SlotHours = CInt(Math.Ceiling(24 / HourStep))
            SplitCharAt = CInt(Math.Ceiling(tempHour / SlotHours))

            If tempHour Mod SlotHours = 0 Then SplitCharAt = SplitCharAt + 1

            ' A fresh file holds 0, so the reminder shows. The file is then rewritten with 2, and
            ' later checks that day exit here because 2 > 1.
            If arrMemory(1) * 1 > SplitCharAt Then Exit Sub

            ShowReminder(NewMsg)

            If IO.File.Exists(MsgFile) Then IO.File.Delete(MsgFile)

            NewCounts = SplitCharAt + 1
            OldMsg = Format(Now, GetText(&HC1F2A)) & LineSplitChar & CStr(NewCounts)
            OldMsg = Crypto.En_Mi(OldMsg)

            IO.File.WriteAllText(MsgFile, OldMsg)
            IO.File.SetAttributes(MsgFile, IO.FileAttributes.Hidden Or IO.FileAttributes.System)

        Catch ex As Exception
            MsgBox("检查时间时发生错误!" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub

    Sub CheckRegistration()
        If NoRegCheck Then Exit Sub

        With ProductReg
            If Not .Product_Is_Registration Then
                ' Day Mod 18 = 0 is true only on day 18, so this fires on the 18th of even months.
                If Month(Today) Mod 2 = 0 And DateAndTime.Day(Today) Mod 18 = 0 Then
                    CheckDailyReminder()

                    With Frm_Main
                        ' The main form is activated again so it regains focus after the reminder.
                        If .Visible Then .Activate()
                    End With
                End If

                ' These tests match days 14 and 28, at hours 0 and 20.
                If DateAndTime.Day(Today) Mod 14 = 0 Then
                    If Hour(Now) Mod 20 = 0 Then
                        ShowForm(Frm_ProductRegister)
                    End If
                End If
            ElseIf .Is_Product_Trial_Flag Then
                If .Product_Trial_SurplusNum_Day = 2 Then
                    CheckDailyReminder()

                    With Frm_Main
                        If .Visible Then .Activate()
                    End With
                End If
            End If
        End With
    End Sub

End Module
End Namespace
