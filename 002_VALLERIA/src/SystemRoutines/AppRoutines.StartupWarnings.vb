' Startup routines that read settings from the M_Sys_Info table and decide which windows or
' reminders to open. Each lookup through GlobalDefinitions.SystemInfo.GetInfo returns a
' pipe-delimited row, and the stored value is taken from element 1. An empty result means no
' setting. The payout, holiday and bank-save reminders are suppressed when the stored dismissal
' date is today, and the holiday and bank-save routines first close any open copy of their form.
' One routine instead walks the shared GlobalDefinitions.Rs recordset, deletes expired remind-flag
' rows, then disconnects the shared database link.
Imports VALLERIA
Imports SharedValues
Imports FolderTools

Namespace Global.SystemRoutines
Partial Module AppRoutines
    ''' <summary>
    ''' Deletes each remind-flag row whose trailing date is before today. The last eight characters
    ''' of the field name are read as a four-digit year, a two-digit month and a two-digit day. A
    ''' flag dated yesterday gives a day difference of 1 and is deleted; one dated today gives 0 and
    ''' is kept.
    ''' </summary>
    Public Sub DeleteOldAffairsRemindFlags()
        Try
            Dim flag_Prefix As Object = "MyAffairsRemindFlag" & ChrW(12298)  'ChrW(12298)=《

            ' The trailing % in LIKE matches any field name that begins with the prefix, whatever
            ' date follows it.
            Dim sql_Str As Object = "select * from M_Sys_Info where Field_Name like '" & flag_Prefix & "%'"

            ' The results go into the shared GlobalDefinitions.Rs, which is closed and cleared
            ' once the loop ends.
            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(sql_Str)

            Dim Filed_Name_Str, Today_Str As Object

            While GlobalDefinitions.Rs.EOF = False
                ' Fields(1) is the second column of the row, and it is read here as the field name
                ' carrying the date suffix.
                Filed_Name_Str = GlobalDefinitions.Rs.Fields(1).Value

                Today_Str = Right(Filed_Name_Str, 17)

                Today_Str = Right(Today_Str, 8)

                Today_Str = DateSerial(Left(Today_Str, 4), Mid(Today_Str, 5, 2), Right(Today_Str, 2))


                Dim Days_Between_Today As Object

                Days_Between_Today = DateDiff(DateInterval.Day, CDate(Today_Str), Today())

                ' Only flags dated strictly before today are removed; today's and future-dated
                ' flags give 0 or a negative difference and stay.
                If Days_Between_Today * 1 > 0 Then
                    With GlobalDefinitions.Rs
                        .Delete()
                    End With
                End If

                ' MoveNext after Delete steps past the removed row, so the loop does not revisit
                ' it.
                GlobalDefinitions.Rs.MoveNext()
            End While

            GlobalDefinitions.Rs.Close()

            GlobalDefinitions.Rs = Nothing

            GlobalDefinitions.DatabaseLink.DbDisconnect()

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the home page as an MDI child unless cbDisplayHomePageOnStartUp is stored as false; a
    ''' missing row defaults to showing it.
    ''' </summary>
    Public Sub ShowHomePageOnStartUp()
        Dim key_str, filed_value As String 'key : cbDisplayHomePageOnStartUp

        Dim headerAry() As Object

        Dim checkbox_Val As Object

        key_str = "cbDisplayHomePageOnStartUp"

        filed_value = GlobalDefinitions.SystemInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", key_str)

        If Not IsEmptyValue(filed_value) Then
            headerAry = Split(filed_value, "|")

            ' Element 1 is Filed_Value, the second of the three requested columns
            ' Field_Name|Filed_Value|Remark.
            checkbox_Val = headerAry(1)
        Else
            checkbox_Val = True
        End If

        ' Comparing an Object with True converts it late-bound, so a stored "True" or "False"
        ' string is treated as the Boolean.
        If checkbox_Val = True Then
            FormManagement.FormRoutines.ShowFormAsMdiChild(Frm_Main_Home_Page)
        End If
    End Sub

    ''' <summary>
    ''' Shows the payout input tip only if no payout was entered today and cbIKnow was not set
    ''' today, then opens the default window.
    ''' </summary>
    Public Sub ShowPayoutInputTip()
        Dim headerAry() As Object

        Dim info_Val As String

        Dim last_Time As Object

        Dim pInfo As clsPayoutInfo

        Dim is_Today_Has_Input As Boolean

        Dim his As clsSystemInfo

        Dim Days_Between_Last_Time As Object

        Try
            pInfo = GlobalDefinitions.PayoutInfo

            is_Today_Has_Input = pInfo.Is_Payout_Input_Today()

            ' If a payout was already entered today, the tip is skipped but OpenDefaultWindow still
            ' runs.
            If is_Today_Has_Input = False Then
                pInfo = Nothing

                his = GlobalDefinitions.SystemInfo

                info_Val = his.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", "cbIKnow")

                ' A missing cbIKnow row returns here, before OpenDefaultWindow; every other path reaches
                ' it.
                If IsEmptyValue(info_Val) = True Then
                    Exit Sub
                End If

                headerAry = Split(info_Val, "|")

                last_Time = headerAry(1)

                ' cbIKnow holds the date the tip was last acknowledged; a value that is not a date
                ' falls through and the tip is shown.
                If IsDate(last_Time) = True Then
                    Days_Between_Last_Time = DateDiff(DateInterval.Day, CDate(last_Time), Today())

                    If Days_Between_Last_Time = 0 Then
                        ' An acknowledgement made today skips the tip and goes straight to
                        ' OpenDefaultWindow.
                        GoTo label01
                    End If
                End If

                FormManagement.FormRoutines.ShowFormModalOrModeless(Frm_Payout_Input_Tip, False)

                his = Nothing
            End If

label01:
            OpenDefaultWindow()

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Reflects cbDisplaySuspendWindow on both menu items and, when it is true, opens the payout
    ''' home for direct input.
    ''' </summary>
    Public Sub LoadSuspendWindowSetting()
        '该系统设置保存在“M_Sys_Info”表内。

        Dim key_str, Field_Value, split_Str As String

        Dim setting_1_CheckBox As ToolStripMenuItem

        Dim setting_2_CheckBox As ToolStripMenuItem

        Try
            setting_1_CheckBox = Frm_Main.ToolStripMenuItem设置1
            setting_2_CheckBox = Frm_Main.ToolStripMenuItem设置2

            split_Str = ""

            key_str = "cbDisplaySuspendWindow"

            Dim setting_1_Exists As Boolean

            Dim headerAry() As Object

            Field_Value = GlobalDefinitions.SystemInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", key_str)

            If Not IsEmptyValue(Field_Value) Then
                headerAry = Split(Field_Value, "|")

                split_Str = headerAry(1)
            End If

            ' Both items are reset first, so a missing, empty or false setting leaves them
            ' unchecked.
            setting_1_CheckBox.CheckState = CheckState.Unchecked
            setting_2_CheckBox.CheckState = CheckState.Unchecked

            If Not IsEmptyValue(split_Str) Then
                ' CBool throws on a value that is neither Boolean nor numeric; the Catch below
                ' reports it.
                setting_1_Exists = CBool(split_Str)

                If setting_1_Exists = True Then
                    setting_1_CheckBox.CheckState = CheckState.Checked
                    setting_2_CheckBox.CheckState = CheckState.Checked

                    AppModules.AppFunctions.Open_Payout_Home_Directily_for_input()
                End If
            End If

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the holiday warning when a holiday falls within three days and the warning has not
    ''' been dismissed today or permanently.
    ''' </summary>
    Public Sub ShowHolidayWarning()
        Dim his As clsSystemInfo

        Dim info_Val As String

        Dim headerAry() As Object

        Dim flag_tip As Object

        Dim nd As Object

        Dim Frm_Holiday_W As Frm_Holiday_Warning

        Try
            ' Any open instance is closed, so the form is shown fresh on each run.
            Frm_Holiday_W = Frm_Holiday_Warning

            If Frm_Holiday_W.isCurrFormLoadAndOpened = True Then
                Frm_Holiday_W.Close()
            End If

            Frm_Holiday_W = Nothing

            If GlobalDefinitions.Holiday.Have_Holiday_In_Three_Day() = False Then
                Exit Sub
            End If

            his = GlobalDefinitions.SystemInfo

            info_Val = his.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", "cbIKnowHoliday")

            If IsEmptyValue(info_Val) = True Then

                Exit Sub

            End If


            headerAry = Split(info_Val, "|")

            nd = headerAry(1)

            ' flag_tip encodes the stored value: a date becomes a day count from today, True
            ' becomes "y", and anything else becomes "n".
            If IsDate(nd) = True Then

                flag_tip = DateDiff(DateInterval.Day, CDate(nd), Today())

            ElseIf nd = True Then

                flag_tip = "y"

            Else

                flag_tip = "n"

            End If

            ' A count of 0 (dismissed today) or "y" (dismissed for good) suppresses the form; "n"
            ' or any non-zero count shows it.
            If IsNumeric(flag_tip) = True Then

                If flag_tip = 0 Then
                    Exit Sub
                End If

            ElseIf flag_tip = "y" Then

                Exit Sub

            End If

            his = Nothing

            FormManagement.FormRoutines.ShowFormModalOrModeless(Frm_Holiday_Warning, True)

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the bank-save warning unless it was acknowledged today or BankSaveInfo has no tip
    ''' text.
    ''' </summary>
    Public Sub ShowBankSaveWarning()
        Dim headerAry() As Object

        Dim info_Str As String

        Dim is_Today As Object

        Dim days As Object

        Dim tip_Info As Object

        Dim bank_frm As Frm_Bank_Save_Warning

        Try

            bank_frm = Frm_Bank_Save_Warning

            If bank_frm.isCurrFormLoadAndOpened = True Then

                bank_frm.Close()

            End If

            bank_frm = Nothing

            info_Str = GlobalDefinitions.SystemInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", "cbIKnowBankSave")

            If IsEmptyValue(info_Str) = True Then

                Exit Sub

            End If

            headerAry = Split(info_Str, "|")

            is_Today = headerAry(1)

            ' A stored value that is not a date is ignored, and the tip text is still checked.
            If IsDate(is_Today) = True Then

                days = DateDiff(DateInterval.Day, CDate(is_Today), Today())

                If days = 0 Then

                    Exit Sub

                End If

            End If

            ' An empty tip string means there is nothing to warn about, so no form opens.
            tip_Info = GlobalDefinitions.BankSaveInfo.Get_Bank_Save_Tip_Info()

            If IsEmptyValue(tip_Info) = True Then

                Exit Sub

            End If

            With Frm_Bank_Save_Warning
                ' The text is set on the form before it is shown, so it is available when the form
                ' displays.
                .Get_Bank_Save_Tip_Info_Str = tip_Info
            End With

            FormManagement.FormRoutines.ShowFormModalOrModeless(Frm_Bank_Save_Warning, True)

        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End Try
    End Sub
End Module
End Namespace
