Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    Dim isSaved As Boolean
    Dim oldHolName As String
    Dim oldHolKey As String
    Dim oldHolType As String

    ''' <summary>
    ''' Validates the form and saves one holiday record. Returns True only after Save_Data
    ''' completes. Every failed check, a No answer or an exception returns False.
    ''' </summary>
    Private Function Save_Holiday() As Boolean
        Dim blnOption, blnSaved As Boolean
        Dim intYear As Integer
        Dim strData, strQuestion As String
        Dim objId, objKey, objPrefix, objYear, objYearChecked, objStartDate, _
            objKeyPart1, objKeyPart2, objKeyPart3, objText, objRemark, _
            objName, objSuffix, objType, objGroup, objNote, objActive, _
            objCategory, objLimitChecked As Object
        Dim objHoliday As clsHoliday

        strData = ""

        blnSaved = False 'define the initial state of the function

        objPrefix = NumericUpDownMonth.Value

        objName = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtHolidayName)

        objSuffix = NumericUpDownDay.Value

        objType = txtHolidayType.Text

        objGroup = txtImportant.Text

        objNote = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtRemark)

        objActive = cbIsEnabled.Checked

        objCategory = txtHolidayCategory.Text

        ' Keeps only the text before the first occurrence of the separator, so whatever follows it
        ' in the combo text is not stored.
        If InStr(objCategory, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475846)) > 0 Then
            objCategory = Strings.Left(objCategory, InStr(objCategory, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475846)) - 1)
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

        TabMain.SelectTab(0)

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(objName) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475852), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475874))
            txtHolidayName.Text = ""
            txtHolidayName.Focus()
            Return blnSaved
        End If

        ' The limit is 50 characters, so a 51-character name is rejected.
        If Len(objName) > 50 Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475890), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475922))
            txtHolidayName.Text = ""
            txtHolidayName.Focus()
            Return blnSaved
        End If

        ' The name is rejected if it contains either of the two strings.
        If InStr(objName, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475938)) > 0 Or InStr(objName, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475944)) > 0 Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475950), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475980))
            txtHolidayName.Text = ""
            txtHolidayName.Focus()
            Return blnSaved
        End If

        If objType = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(475996) Then
            objType = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476024)
            ' The three key parts are joined with no separator between them.
            objKey = objKeyPart1 & objKeyPart2 & objKeyPart3
        Else
            objKey = objPrefix & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476032) & objSuffix
            If objType = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476038) And blnOption Then
                objKey = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476046) & objKey
            End If
        End If

        ' The start date's year is read even when its box is unticked, but it is only used in the
        ' check below.
        intYear = Year(CDate(objStartDate))

        ' The year limit is checked only when both boxes are ticked. A limit year even one greater
        ' than the start date's year is rejected and reset to that year. Multiplying by 1 makes
        ' the late-bound comparison numeric.
        If objLimitChecked And objYearChecked And (objYear * 1 > intYear * 1) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476052), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476084))
            nudStartYear.Value = intYear
            nudStartYear.Focus()
            Return blnSaved
        End If

        ' Uniqueness is checked only when key, name or type differ from the values held in these
        ' fields. An unchanged record therefore does not collide with itself.
        If objKey <> oldHolKey Or objName <> oldHolName Or objType <> oldHolType Then
            If Not cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.yCmx3XSlSI6.Check_Holiday_Is_Unique(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476100), _
                                                                                            d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476130), _
                                                                                            CStr(objKey), _
                                                                                            d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476166), _
                                                                                            CStr(objName), _
                                                                                            d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476194), _
                                                                                            CStr(objType), _
                                                                                            d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476222), _
                                                                                            d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476240)) Then
                txtHolidayName.Text = ""
                txtHolidayName.Focus()
                Return blnSaved
            End If
        End If

        ' A non-empty Holiday_Id means an existing record is edited, so the question text differs.
        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Holiday_Id) Then
            strQuestion = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476256)
        Else
            strQuestion = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476274)
        End If

        ' The dialog offers only Yes and No. Anything but No continues to the save.
        If MsgBox(strQuestion, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476298)) = MsgBoxResult.No Then
            Return blnSaved
        End If

        Try
            objHoliday = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.yCmx3XSlSI6

            If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Holiday_Id) Then 'check if holiday_id has been set
                objId = Holiday_Id
            Else
                objId = objHoliday.Get_New_Id() 'if not, generate new id
            End If

            ' The order of fields here is the record layout. The remark goes last with no trailing
            ' separator.
            strData = objId & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476314)
            strData &= objKey & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476320)
            strData &= objName & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476326)
            strData &= objType & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476332)
            strData &= objCategory & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476338)

            ' These fields are blanked only after the year check has used them, so unticked
            ' options store empty fields.
            If objLimitChecked = False Then
                objYear = ""
            End If

            If objYearChecked = False Then
                objStartDate = ""
            End If

            strData &= objYear & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476344)
            strData &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(objStartDate), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476350)) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476374)
            strData &= IIf(objGroup = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476380), True, False) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476388)
            strData &= objText & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476394)
            strData &= objNote & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476400)
            ' Stores the opposite of the Active checkbox.
            strData &= IIf(objActive, False, True) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476406)
            ' Both user/timestamp pairs are filled with the current user and time, for new and
            ' existing records alike.
            strData &= cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gUIxIwNelRQ & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476412)
            strData &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.MhHxHHBn392(Now) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476418)
            strData &= cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gUIxIwNelRQ & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476424)
            strData &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.MhHxHHBn392(Now) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476430)
            strData &= objRemark

            objHoliday.Save_Data(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476436), _
                                 d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476466), _
                                 d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476490), _
                                 strData, _
                                 CStr(objId), _
                                 d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476926), _
                                 d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476942), _
                                 True)

            objHoliday = Nothing

            ' The result and the flag are set only after Save_Data returns, so an exception leaves
            ' both unchanged.
            blnSaved = True

            isSaved = True

            Clear_Holiday_Name()
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476958) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(476994))
        End Try

        Return blnSaved
    End Function
    '*************************************************************************************
    Private Sub Clear_Holiday_Name()
        txtHolidayName.Text = ""

    End Sub
End Class
