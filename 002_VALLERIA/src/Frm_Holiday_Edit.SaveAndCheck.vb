' Saves the holiday edit form: Save_Holiday reads the form's controls and checks them in order,
' stopping at the first failure. The checks cover the name, the year against the date and
' uniqueness. It then asks the user to confirm, builds one delimited record string and passes it
' to the shared clsHoliday object's Save_Data. The oldHol fields hold the key, name and type the
' new values are compared with, so the uniqueness query runs only when one of them differs.
' isSaved and the returned Boolean become True only after Save_Data returns without throwing.
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after a successful save; nothing here sets it back to False.
    ''' </summary>
    Dim isSaved As Boolean
    Dim oldHolName As String
    Dim oldHolKey As String
    Dim oldHolType As String

    ''' <summary>
    ''' Returns False after any failed check, a No answer to the confirmation, or an exception
    ''' (reported in a message box); otherwise returns True.
    ''' </summary>
    Private Function Save_Holiday() As Boolean
        Dim blnOption, blnSaved As Boolean
        Dim intYear As Integer
        Dim strData, strQuestion As String
        ' These locals are typed Object, so later arithmetic and comparisons are late-bound, and
        ' objYear and objStartDate can later be replaced by empty strings.
        Dim objId, objKey, objPrefix, objYear, objYearChecked, objStartDate, _
            objKeyPart1, objKeyPart2, objKeyPart3, objText, objRemark, _
            objName, objSuffix, objType, objGroup, objNote, objActive, _
            objCategory, objLimitChecked As Object
        Dim objHoliday As clsHoliday

        strData = ""

        blnSaved = False 'define the initial state of the function

        objPrefix = NumericUpDownMonth.Value

        objName = AppModules.AppFunctions.CleanControlText(txtHolidayName)

        objSuffix = NumericUpDownDay.Value

        objType = txtHolidayType.Text

        objGroup = txtImportant.Text

        objNote = AppModules.AppFunctions.CleanControlText(txtRemark)

        objActive = cbIsEnabled.Checked

        objCategory = txtHolidayCategory.Text

        ' InStr is 1-based, so if the marker starts at position 6, Left keeps the first five
        ' characters and drops the marker and everything after it.
        If InStr(objCategory, StringLookup.HiddenStringTable.GetHiddenText(475846)) > 0 Then
            objCategory = Strings.Left(objCategory, InStr(objCategory, StringLookup.HiddenStringTable.GetHiddenText(475846)) - 1)
        End If

        objLimitChecked = cbIncludeSYear.Checked

        objYear = nudStartYear.Value

        objYearChecked = cbIncludeEDate.Checked

        objStartDate = dtpEndDate.Value

        objKeyPart1 = txtOtherMonth.Text

        objKeyPart2 = txtOtherNo.Text

        objKeyPart3 = txtOtherWeekday.Text

        objText = txtBgSoundPath.Text

        objRemark = nudAdvanceDay.Value

        blnOption = cbRunMonth.Checked

        ' Runs before any check, so every early return below leaves the first tab showing.
        TabMain.SelectTab(0)

        ' Each failing name check empties and focuses the name box and returns False without
        ' saving.
        If AppModules.AppFunctions.IsEmptyOrDbNull(objName) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(475852), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(475874))
            txtHolidayName.Text = ""
            txtHolidayName.Focus()
            Return blnSaved
        End If

        ' Len counts characters, so a 50-character name passes and a 51-character name is
        ' rejected.
        If Len(objName) > 50 Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(475890), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(475922))
            txtHolidayName.Text = ""
            txtHolidayName.Focus()
            Return blnSaved
        End If

        ' The name is rejected if it contains either of the two substrings.
        If InStr(objName, StringLookup.HiddenStringTable.GetHiddenText(475938)) > 0 Or InStr(objName, StringLookup.HiddenStringTable.GetHiddenText(475944)) > 0 Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(475950), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(475980))
            txtHolidayName.Text = ""
            txtHolidayName.Focus()
            Return blnSaved
        End If

        ' For this type the stored type is swapped for another value, and the key is the three
        ' text parts joined directly, so "A", "B", "C" gives "ABC". The swapped type is what later
        ' gets compared and saved.
        If objType = StringLookup.HiddenStringTable.GetHiddenText(475996) Then
            objType = StringLookup.HiddenStringTable.GetHiddenText(476024)
            objKey = objKeyPart1 & objKeyPart2 & objKeyPart3
        Else
            ' Otherwise the key is month, separator, day, so month 3 and day 15 give "3", the
            ' separator, then "15"; for one other type with cbRunMonth checked, a prefix is put in
            ' front.
            objKey = objPrefix & StringLookup.HiddenStringTable.GetHiddenText(476032) & objSuffix
            If objType = StringLookup.HiddenStringTable.GetHiddenText(476038) And blnOption Then
                objKey = StringLookup.HiddenStringTable.GetHiddenText(476046) & objKey
            End If
        End If

        ' The year comes from dtpEndDate even though the local is named objStartDate.
        intYear = Year(CDate(objStartDate))

        ' Multiplying by 1 forces a numeric comparison of the late-bound values. The check applies
        ' only when both boxes are checked; a start year one above the date's year is rejected and
        ' reset to the date's year.
        If objLimitChecked And objYearChecked And (objYear * 1 > intYear * 1) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(476052), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(476084))
            nudStartYear.Value = intYear
            nudStartYear.Focus()
            Return blnSaved
        End If

        ' Skipping the query when key, name and type match the old values keeps an unchanged
        ' record from clashing with itself.
        If objKey <> oldHolKey Or objName <> oldHolName Or objType <> oldHolType Then
            If Not SharedState.GlobalDefinitions.Holiday.Check_Holiday_Is_Unique(StringLookup.HiddenStringTable.GetHiddenText(476100), _
                                                                                            StringLookup.HiddenStringTable.GetHiddenText(476130), _
                                                                                            CStr(objKey), _
                                                                                            StringLookup.HiddenStringTable.GetHiddenText(476166), _
                                                                                            CStr(objName), _
                                                                                            StringLookup.HiddenStringTable.GetHiddenText(476194), _
                                                                                            CStr(objType), _
                                                                                            StringLookup.HiddenStringTable.GetHiddenText(476222), _
                                                                                            StringLookup.HiddenStringTable.GetHiddenText(476240)) Then
                txtHolidayName.Text = ""
                txtHolidayName.Focus()
                Return blnSaved
            End If
        End If

        ' A non-empty Holiday_Id means an existing record: it picks the confirmation text here and
        ' is reused as the id below.
        If Not AppModules.AppFunctions.IsEmptyOrDbNull(Holiday_Id) Then
            strQuestion = StringLookup.HiddenStringTable.GetHiddenText(476256)
        Else
            strQuestion = StringLookup.HiddenStringTable.GetHiddenText(476274)
        End If

        If MsgBox(strQuestion, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringLookup.HiddenStringTable.GetHiddenText(476298)) = MsgBoxResult.No Then
            Return blnSaved
        End If

        Try
            objHoliday = SharedState.GlobalDefinitions.Holiday

            If Not AppModules.AppFunctions.IsEmptyOrDbNull(Holiday_Id) Then 'check if holiday_id has been set
                objId = Holiday_Id
            Else
                ' A fresh id comes from Get_New_Id only when Holiday_Id is empty.
                objId = objHoliday.Get_New_Id() 'if not, generate new id
            End If

            ' Fields are appended in a fixed order, each followed by a separator, so moving or
            ' dropping a line shifts every later field.
            strData = objId & StringLookup.HiddenStringTable.GetHiddenText(476314)
            strData &= objKey & StringLookup.HiddenStringTable.GetHiddenText(476320)
            strData &= objName & StringLookup.HiddenStringTable.GetHiddenText(476326)
            strData &= objType & StringLookup.HiddenStringTable.GetHiddenText(476332)
            strData &= objCategory & StringLookup.HiddenStringTable.GetHiddenText(476338)

            ' An unchecked limit or date box writes an empty string into that field instead of the
            ' control's value.
            If objLimitChecked = False Then
                objYear = ""
            End If

            If objYearChecked = False Then
                objStartDate = ""
            End If

            strData &= objYear & StringLookup.HiddenStringTable.GetHiddenText(476344)
            strData &= AppModules.AppFunctions.FormatDateByPattern(CStr(objStartDate), StringLookup.HiddenStringTable.GetHiddenText(476350)) & StringLookup.HiddenStringTable.GetHiddenText(476374)
            ' Stores True only when the group text equals the given value, and False otherwise.
            strData &= IIf(objGroup = StringLookup.HiddenStringTable.GetHiddenText(476380), True, False) & StringLookup.HiddenStringTable.GetHiddenText(476388)
            strData &= objText & StringLookup.HiddenStringTable.GetHiddenText(476394)
            strData &= objNote & StringLookup.HiddenStringTable.GetHiddenText(476400)
            ' Stores the inverse of cbIsEnabled: a checked box writes False.
            strData &= IIf(objActive, False, True) & StringLookup.HiddenStringTable.GetHiddenText(476406)
            ' The login name and current time are written twice, as two name and time pairs.
            strData &= SharedState.GlobalDefinitions.LoginName & StringLookup.HiddenStringTable.GetHiddenText(476412)
            strData &= AppModules.AppFunctions.FormatDateTimeValue(Now) & StringLookup.HiddenStringTable.GetHiddenText(476418)
            strData &= SharedState.GlobalDefinitions.LoginName & StringLookup.HiddenStringTable.GetHiddenText(476424)
            strData &= AppModules.AppFunctions.FormatDateTimeValue(Now) & StringLookup.HiddenStringTable.GetHiddenText(476430)
            ' The advance-day value is the last field and has no separator after it.
            strData &= objRemark

            ' The id is passed both inside strData and as its own argument.
            objHoliday.Save_Data(StringLookup.HiddenStringTable.GetHiddenText(476436), _
                                 StringLookup.HiddenStringTable.GetHiddenText(476466), _
                                 StringLookup.HiddenStringTable.GetHiddenText(476490), _
                                 strData, _
                                 CStr(objId), _
                                 StringLookup.HiddenStringTable.GetHiddenText(476926), _
                                 StringLookup.HiddenStringTable.GetHiddenText(476942), _
                                 True)

            objHoliday = Nothing

            ' Reached only if Save_Data did not throw.
            blnSaved = True

            isSaved = True

            Clear_Holiday_Name()
        Catch ex As Exception
            ' The exception text is appended to the message; blnSaved stays False, so the caller
            ' sees a failed save.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(476958) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(476994))
        End Try

        Return blnSaved
    End Function
    '*************************************************************************************
    Private Sub Clear_Holiday_Name()
        ' Clears only the name box; called after a successful save.
        txtHolidayName.Text = ""

    End Sub
End Class
