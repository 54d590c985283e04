' Loads the bank savings rate, the interest tax rate and the allowed computer leisure count into
' shared fields, and decides whether to open the holiday warning form. All values come from
' M_Sys_Info rows looked up by Field_Name, which GetInfo returns as
' "Field_Name|Filed_Value|Remark", so element 1 of the split is the stored value.
' ShowTodayHolidayWarning first calls HasUpcomingHoliday over m_HolidayInfoArr, then checks the
' stored acknowledgement before showing the form.
Imports VALLERIA
Imports SharedValues
Imports FolderTools

Namespace Global.SystemRoutines
Partial Module AppRoutines

    '读取银行活期利率、利息税率和允许的电脑休闲时间
    Public Sub LoadBankRateSettings()
        ' Each setting falls back to its default when its row is missing or its value is not
        ' numeric. If an exception stops the routine partway, the fields already assigned keep
        ' their new values.
        Try
            ' One scratch variable is reused for all three settings, so it is reset before each
            ' one is read.
            Dim currentBankSaveLiveRateArr() As Object = Nothing, currentBankSaveLiveRate As Object = Nothing, checkResult As Boolean
            Dim sysSetupExpenseTypePara As Object = "currentBankSaveLiveRate"
            Dim idValue As String = clsPublicCommandMethods.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", CStr(sysSetupExpenseTypePara))

            checkResult = Not IsEmptyValue(idValue)
            If checkResult = True Then
                currentBankSaveLiveRateArr = Split(idValue, "|")
                currentBankSaveLiveRate = currentBankSaveLiveRateArr(1)
            Else
                currentBankSaveLiveRate = 0.0035
            End If
            checkResult = Not IsNumeric(currentBankSaveLiveRate)
            If checkResult = True Then
                currentBankSaveLiveRate = 0.0035
            End If
            currentBankSavingRate = CDbl(currentBankSaveLiveRate)

            sysSetupExpenseTypePara = "currBankSaveInterestTaxRate"
            idValue = clsPublicCommandMethods.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", CStr(sysSetupExpenseTypePara))

            checkResult = Not IsEmptyValue(idValue)
            If checkResult = True Then
                currentBankSaveLiveRateArr = Split(idValue, "|")
                currentBankSaveLiveRate = currentBankSaveLiveRateArr(1)
            Else
                currentBankSaveLiveRate = 0.0
            End If
            checkResult = Not IsNumeric(currentBankSaveLiveRate)
            If checkResult = True Then
                currentBankSaveLiveRate = 0.0
            End If
            ' The tax rate defaults to 0.0, so a missing row means no interest tax is applied.
            currentBankTaxRate = CDbl(currentBankSaveLiveRate)

            sysSetupExpenseTypePara = "nudComputerLeisureTimeAllowed"
            idValue = clsPublicCommandMethods.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", CStr(sysSetupExpenseTypePara))

            checkResult = Not IsEmptyValue(idValue)
            If checkResult = True Then
                currentBankSaveLiveRateArr = Split(idValue, "|")
                currentBankSaveLiveRate = currentBankSaveLiveRateArr(1)
            Else
                currentBankSaveLiveRate = 5
            End If
            checkResult = Not IsNumeric(currentBankSaveLiveRate)
            If checkResult = True Then
                currentBankSaveLiveRate = 5
            End If
            ' CInt rounds half to even, so a stored "5.5" gives 6 and "4.5" gives 4.
            nudAllowedComputerLeisureTimes = CInt(currentBankSaveLiveRate)
        Catch Ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & Ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as any row's holiday date (column 2) is between today and its warning
    ''' window (column 11) ahead. For example, a holiday 3 days away with a window of 5 gives 0 ≤ 3
    ''' ≤ 5, so it returns True; a past holiday gives a negative difference and is skipped.
    ''' Exceptions are not caught here and pass to the caller.
    ''' </summary>
    Private Function HasUpcomingHoliday() As Boolean
        Dim holidayInfArr(,) As Object, daysDiff As Integer, warnDays As Integer, IncludeHolidayList As Object = Nothing
        Dim result As Boolean
        holidayInfArr = m_HolidayInfoArr
        result = False
        For i As Integer = 0 To UBound(holidayInfArr, 1)
            IncludeHolidayList = holidayInfArr(i, 2)
            warnDays = CInt(holidayInfArr(i, 11))
            daysDiff = CInt(DateDiff(DateInterval.Day, Today, CDate(IncludeHolidayList)))
            If (daysDiff <= warnDays) And (daysDiff >= 0) Then
                result = True
                Exit For
            End If
        Next i
        HasUpcomingHoliday = result
    End Function


    Public Sub ShowTodayHolidayWarning()
        Try
            Dim frm As Frm_Today_Holiday_Warning = My.Forms.Frm_Today_Holiday_Warning
            Dim chkResult As Boolean, knowToday As Boolean
            Dim daysDiff As Object = Nothing, storedValue As Object = Nothing
            Dim idValue As String, sysInfo As clsSystemInfo
            Dim tempArr() As Object

            ' Any open instance is closed first, so the warning is rebuilt from current data or
            ' stays closed.
            chkResult = frm.isCurrFormLoadAndOpened
            If chkResult = True Then
                frm.Close()
            End If
            frm = Nothing

            chkResult = Not HasUpcomingHoliday()
            If chkResult = True Then
                Exit Sub
            End If

            sysInfo = clsPublicCommandMethods
            ' A missing acknowledgement row means no warning is shown.
            idValue = sysInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", "cbIKnowTodayHoliday")
            chkResult = IsEmptyValue(idValue)
            If chkResult = True Then
                Exit Sub
            End If

            tempArr = Split(idValue, "|")
            storedValue = tempArr(1)
            ' The stored value is either the date the user acknowledged the warning or a Boolean
            ' flag.
            chkResult = IsDate(storedValue)
            If chkResult = True Then
                ' Today minus the stored date, so an acknowledgement made today gives 0 and one
                ' made yesterday gives 1.
                daysDiff = DateDiff(DateInterval.Day, CDate(storedValue), Today)
            Else
                ' A non-date value becomes the marker "y" when it equals True, and "n" otherwise.
                chkResult = (storedValue = True)
                If chkResult = True Then
                    daysDiff = "y"
                Else
                    daysDiff = "n"
                End If
            End If

            ' Only a date difference is numeric. A difference of 0 silences the warning for today
            ' only, while "y" silences it whatever the date.
            chkResult = IsNumeric(daysDiff)
            If chkResult = True Then
                knowToday = (daysDiff = 0)
            Else
                knowToday = (daysDiff = "y")
            End If
            If knowToday = True Then
                Exit Sub
            End If

            ShowChildForm(My.Forms.Frm_Today_Holiday_Warning, True)
            sysInfo = Nothing
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

End Module
End Namespace
