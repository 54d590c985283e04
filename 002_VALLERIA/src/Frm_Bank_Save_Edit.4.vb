Imports ADODB

Partial Public Class Frm_Bank_Save_Edit
    Inherits Form

    Private HCAXSoK0vQ As Object
    Private nKOXrub72y As Double
    Private fGQXyXkAlN As Double
    '凭证相对路径

    Private Sub LoadBankSaveInfo()
        Dim saveInfo() As Object
        Dim infoText As String
        Dim imagePath As String
        Dim dueDate As Date
        Try
            ' When the record is not in the database the form closes and nothing below runs.
            If Not SharedData.PublicObjects.BankQuery.In_Db(TableBankSave, KeyBankSave, iVoXq5MA9w) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Exit Sub
            End If

            infoText = SharedData.PublicObjects.BankQuery.GetInfo(TableBankSave, KeyBankSave, FieldsBankSave, iVoXq5MA9w)
            ' Fields are read by position up to index 25. A shorter record throws, and the Catch
            ' below reports it with the form partly filled.
            saveInfo = Split(infoText, "|")

            '向控件实例加载信息
            wCBMxDnAf1o.Text = saveInfo(5)
            XqdMLt4CGeP.Value = saveInfo(9)
            j5bML5MfI1P.Text = Replace(SharedData.PublicObjects.BankQuery.GetInfo(TableBank, KeyBank, "Bank_Name|Card_Type|Card_No", saveInfo(3)), "|", "-").TrimEnd("-"c)
            HCAXSoK0vQ = saveInfo(1)
            KyKMx38o1ir.Text = saveInfo(2)
            PqLMxLFDcfI.Text = saveInfo(4)
            sjvMxEdBMNe.Text = SharedData.PublicObjects.BankQuery.Get_Bank_Save_Period_Name(saveInfo(10))
            r9MMI0A6KmP.Text = CommonTools.CommonFunctions.FormatDecimal(saveInfo(6), 4)
            Xf6MI3Fnb5f.Text = saveInfo(7)
            cBbMfci0IGy.Text = FormatPercent(saveInfo(8), 4)
            eWnMInVsSnc.Text = saveInfo(13)
            PUoMLVd2QUV.Text = saveInfo(15)
            PEJMxW2OV6t.Checked = saveInfo(11)

            ' The second period name is shown only when the flag at index 11 is True and the type
            ' text at index 5 is not empty.
            If saveInfo(11) = True And saveInfo(5) <> "" Then
                UNYMxB0m47J.Text = SharedData.PublicObjects.BankQuery.Get_Bank_Save_Period_Name(saveInfo(12))
                UNYMxB0m47J.Visible = True
                abEMxamvEq3.Visible = True
            Else
                UNYMxB0m47J.Visible = False
                abEMxamvEq3.Visible = False
            End If

            ' The checkbox shows the inverse of the stored flag at index 14.
            If saveInfo(14) = True Then
                J5xML2bH97p.Checked = False
            Else
                J5xML2bH97p.Checked = True
            End If

            xsAMLg1WA0Z.Text = saveInfo(16)
            SFuML8uWTJj.Text = saveInfo(17)
            pdcMLeELVtM.Text = saveInfo(18)
            tloMLI2VGtr.Text = saveInfo(19)

            '到期日
            dueDate = DateAdd(DateInterval.Month, CDbl(saveInfo(10)), CDate(saveInfo(9)))
            ue1MIodpAf4.Text = CommonTools.CommonFunctions.FormatDateText(CStr(dueDate), "")

            With Me
                If IsDate(saveInfo(20)) Then
                    .UpKMDOvV6Z3.Value = saveInfo(20)
                End If
                If IsDate(saveInfo(21)) Then
                    .DhUMIlsbsX5.Value = saveInfo(21)
                End If
                If IsNumeric(saveInfo(22)) Then
                    .wP3MIIFB64y.Value = saveInfo(22)
                End If
                If IsNumeric(saveInfo(23)) Then
                    .HgcMIdoj3Zf.Value = saveInfo(23)
                End If
                If IsNumeric(saveInfo(24)) Then
                    .mJPMIRUoJy3.Text = CommonTools.CommonFunctions.FormatDecimal(saveInfo(24), 4)
                    nKOXrub72y = saveInfo(24)
                Else
                    .mJPMIRUoJy3.Text = saveInfo(24)
                    nKOXrub72y = 0
                End If
                '盈亏信息
                If IsNumeric(saveInfo(24)) And IsNumeric(saveInfo(6)) Then
                    fGQXyXkAlN = saveInfo(6) - saveInfo(24)
                    .cAhMIgNYBCK.Text = CommonTools.CommonFunctions.FormatDecimal(fGQXyXkAlN, 4)
                Else
                    .cAhMIgNYBCK.Text = ""
                    fGQXyXkAlN = 0
                End If
            End With

            gU1ML3S919Q.Text = ""
            ' The relative path is kept for saving. Only the display uses the absolute path.
            voucherRelativePath = saveInfo(25)
            '凭证路径
            imagePath = CommonTools.CommonFunctions.GetAbsolutePath(saveInfo(25))
            B7LMbEFo6bs.ImageLocation = imagePath
            KFiMsEs9VY()
            jxRMAkfB83()
            MIcMw8CJ28()

        Catch lError As Exception
            MsgBox("" + lError.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub LoadSaveTypeList()
        Dim typeValue As Object
        Dim listItems() As Object
        Dim selectedText As Object
        Dim queryText As Object
        Dim accountKey As Object
        Dim conditionText As Object
        Dim textParts() As Object
        Try
            ' The list is filled only when there is no current record key.
            If Not CommonTools.CommonFunctions.IsEmptyValue(iVoXq5MA9w) Then Exit Sub

            listItems = Split(FixedSaveTypeList, "|")
            selectedText = j5bML5MfI1P.Text

            If Not CommonTools.CommonFunctions.IsEmptyValue(selectedText) Then
                textParts = Split(CStr(selectedText), "-")
                ' Single quotes are doubled before the key is joined into the SQL text.
                accountKey = Replace(CStr(textParts(2)), "'", "''")
                conditionText = accountKey & "' and b.Save_Type = '活期'"
                queryText = "select count(*) as n from M_Bank_Save_Info b, M_Sys_Bank c where b.Card_Id = c.Card_Id and c.Card_No = '" & conditionText & ""
                SharedData.PublicObjects.QueryRecordset = SharedData.PublicObjects.Database.QueryExt(CStr(queryText))
                Try
                If Not SharedData.PublicObjects.QueryRecordset.EOF Then
                    typeValue = SharedData.PublicObjects.QueryRecordset.Fields("n").Value
                    ' Multiplying by 1 forces a numeric compare. A zero value swaps in the other
                    ' list.
                    If typeValue * 1 = 0 Then
                        listItems = Split(SaveTypeList, "|")
                    End If
                End If
                Finally
                ' The connection is closed whether or not a row was found.
                SharedData.PublicObjects.QueryRecordset.Close()
                SharedData.PublicObjects.QueryRecordset = Nothing
                SharedData.PublicObjects.Database.DbDisconnect()
                End Try
            End If

            With wCBMxDnAf1o
                .BeginUpdate()
                .DataSource = listItems
                .EndUpdate()
            End With

        Catch lError As Exception
            MsgBox("" + lError.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Function GetBankAccountValue() As Double
        Dim accountId As Object
        Dim accountInfo() As Object
        Dim accountKey As Object
        Dim textParts() As Object
        Dim isEmptyText As Boolean
        Dim comboText As Object
        Try
            With SharedData.PublicObjects.BankWithdrawInfo
                comboText = O9vMxXhm2RV.Text
                isEmptyText = CommonTools.CommonFunctions.IsEmptyValue(comboText)
                ' Empty text returns 0. After an error the function also returns 0.
                If isEmptyText Then Exit Function
                '获取银行账号ID
                textParts = Split(CStr(comboText), "-")
                ' The account key is the third segment, so text with fewer segments throws.
                accountKey = textParts(2)
                accountId = SharedData.PublicObjects.BankQuery.Get_Account_Id(accountKey)
                accountInfo = Split(CStr(SharedData.PublicObjects.BankQuery.Get_Bank_Account_No_Info(accountId)), "|")
                GetBankAccountValue = CDbl(accountInfo(3))
            End With
        Catch lerror As Exception
            MsgBox("" + lerror.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Function

End Class
