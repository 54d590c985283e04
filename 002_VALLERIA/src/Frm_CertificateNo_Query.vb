''' <summary>
''' Shows what a 15- or 18-character certificate number encodes. CmdQuery runs QueryData, which
''' slices the birth date and sex digit out by position, looks up an area name for the first six
''' characters through the shared ModulePublic connection, and then fills the lunar-calendar and age
''' fields from NongCalendarInfo and getAge. ClearData and cmdClear_Click blank the same output
''' boxes, and closing the form writes a log entry and removes the skin.
''' </summary>
Public Class Frm_CertificateNo_Query

    Private Sub ClearData()
        With Me
            .strCertificateNo.Text = ""
            .strBirthday.Text = ""
            .strGender.Text = ""
            .strAddress.Text = ""
            .strBirthNong.Text = ""
            .strBirthBaZi.Text = ""
            .strShengXiao.Text = ""
            .strXingZuo.Text = ""
            .strAge.Text = ""
            .LblResult.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Any exception is caught and shown in a message box, so output written before the failure
    ''' stays on screen.
    ''' </summary>
    Private Sub QueryData()
        Dim intTmp1, intTmp2, intTmp3, intTmp4, intTmp5, intTmp6 As Object
        Dim objSex, objSexName, objAddress, objSql As Object

        Dim strTmp5, strTmp6, strTmp7 As String
        Dim arrTmp() As String

        Dim dTmp As Date
        Try
            intTmp1 = strCertificateNo.Text
            intTmp6 = ""
            intTmp2 = ""
            intTmp3 = ""
            objSex = ""
            objSexName = ""
            objAddress = ""

            ' Outputs are cleared first so that a query which exits early shows nothing from the
            ' previous number.
            strBirthday.Text = ""
            strGender.Text = ""
            strAddress.Text = ""
            strBirthNong.Text = ""
            strBirthBaZi.Text = ""
            strShengXiao.Text = ""
            strXingZuo.Text = ""
            strAge.Text = ""
            LblResult.Text = ""

            If ModuleFunc.IsBlank(intTmp1) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                strCertificateNo.Focus()
                Exit Sub
            End If

            If Not ModuleFunc.IsValidCertificateNo(intTmp1) Then Exit Sub

            intTmp5 = Len(intTmp1)

            ' A 15-character number has a two-digit year with "19" in front: 110101900307123 gives
            ' 1990, month 03, day 07, and sex digit 3 from position 15.
            If intTmp5 = 15 Then
                intTmp6 = "19" & Mid(intTmp1, 7, 2)
                intTmp2 = Mid(intTmp1, 9, 2)
                intTmp3 = Mid(intTmp1, 11, 2)
                objSex = Mid(intTmp1, 15, 1)
            End If

            ' An 18-character number such as 110101199003071234 gives year 1990 from positions
            ' 7-10, month 03, day 07, and sex digit 3 from position 17.
            If intTmp5 = 18 Then
                intTmp6 = Mid(intTmp1, 7, 4)
                intTmp2 = Mid(intTmp1, 11, 2)
                intTmp3 = Mid(intTmp1, 13, 2)
                objSex = Mid(intTmp1, 17, 1)
            End If

            ' An even sex digit selects the first label and an odd one the second, so 3 selects
            ' the second.
            If objSex Mod 2 = 0 Then
                objSexName = "女"
            Else
                objSexName = "男"
            End If

            ' DbFileName points at the area database only around this query and is set back to the
            ' main value before the recordset is read.
            ModulePublic.DbFileName = ModulePublic.AreaDbFileName
            ' The area code is the first six characters, such as 110101, and an unmatched code
            ' leaves the address blank.
            objSql = "Select Area_Name From M_Sys_Area Where Area_Code=" & Replace(Strings.Left(intTmp1, 6), "'", "''")
            ModulePublic.rsTmp = ModulePublic.DbConn.QueryExt(CStr(objSql))
            ModulePublic.DbFileName = ModulePublic.MainDbFileName

            If Not ModulePublic.rsTmp.EOF Then
                objAddress = ModulePublic.rsTmp.Fields("Area_Name").Value
            End If

            ModulePublic.rsTmp.Close()
            ModulePublic.rsTmp = Nothing
            ModulePublic.DbConn.DbDisconnect()

            strTmp6 = intTmp6 & "-" & intTmp2 & "-" & intTmp3
            ' An impossible date, such as month 13, ends the query here, after the area lookup but
            ' before gender and address are shown.
            If Not IsDate(strTmp6) Then Exit Sub

            dTmp = CDate(strTmp6)
            strGender.Text = CStr(objSexName)
            strAddress.Text = CStr(objAddress)

            '获取阴历数据
            intTmp4 = ModulePublic.NongCalendar.NongCalendarInfo(intTmp6, intTmp2, intTmp3, 0, 60, ModulePublic.strSplitChar, False)

            ' A blank calendar result leaves the birthday, lunar and age fields empty while gender
            ' and address stay filled.
            If Not ModuleFunc.IsBlank(intTmp4) Then

                ' Parts are taken by fixed position: element 0 goes before the formatted birthday,
                ' 3 goes to strBirthNong, 7 to strBirthBaZi without its last four characters, 10
                ' to strShengXiao and 2 to strXingZuo.
                arrTmp = Split(CStr(intTmp4), "")
                strTmp5 = arrTmp(3)
                strBirthday.Text = arrTmp(0) + Format(dTmp, "yyyy-MM-dd")
                strBirthNong.Text = strTmp5
                strTmp7 = arrTmp(7)
                strBirthBaZi.Text = Mid(strTmp7, 1, Len(strTmp7) - 4)
                strShengXiao.Text = arrTmp(10)
                strXingZuo.Text = arrTmp(2)

                strAge.Text = CStr(Frm_Family_Member_Mgr.getAge(dTmp))
            End If

            ' The result label is set only when VerifyCertificateNo returns something non-blank.
            If Not ModuleFunc.IsBlank(ModuleFunc.VerifyCertificateNo(intTmp1)) Then
                LblResult.Text = "查询结果："
            End If

        Catch ex As Exception
            MsgBox("获取数据错误:" & ex.Message, MsgBoxStyle.Exclamation, "获取数据")

        End Try
    End Sub

    Private Sub Frm_CertificateNo_Query_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ModulePublic.SysLog.Insert(ModulePublic.SysLog.Get_module_name(Me.Name), "")
        Call Module_SkinChange.UnSkin(Me)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ModulePublic.SysLog.Insert(ModulePublic.SysLog.Get_module_name(Me.Name), "")
        ClearData()
    End Sub

    Private Sub CmdQuery_Click(sender As Object, e As EventArgs) Handles CmdQuery.Click
        QueryData()
    End Sub

    Private Sub Frm_CertificateNo_Query_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strCertificateNo.Focus()
    End Sub

    ''' <summary>
    ''' This does the same blanking as ClearData and then returns focus to the input box.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        With Me
            .strCertificateNo.Text = ""
            .strBirthday.Text = ""
            .strGender.Text = ""
            .strAddress.Text = ""
            .strBirthNong.Text = ""
            .strBirthBaZi.Text = ""
            .strShengXiao.Text = ""
            .strXingZuo.Text = ""
            .strAge.Text = ""
            .LblResult.Text = ""
            .strCertificateNo.Focus()
        End With
    End Sub
End Class
