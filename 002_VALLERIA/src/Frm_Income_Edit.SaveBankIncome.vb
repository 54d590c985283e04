Partial Public Class Frm_Income_Edit
    Inherits Form

    ''' <summary>
    ''' A non-empty value makes Save_Bank_Income return at its first check, before anything is
    ''' written.
    ''' </summary>
    Private str_Edit_Id As String

    ''' <summary>
    ''' Reads the form's account, amount and member inputs. It stores one delimited row through
    ''' Bank_Withdraw, then writes the recomputed balance back to the matched account and shows a
    ''' summary of that account.
    ''' </summary>
    Private Sub Save_Bank_Income()
        Dim dblLeftMoney As Double = 0
        Dim dblBalance As Double = 0
        Dim strValues As String = ""
        Dim arrBankNo As Object() = Nothing
        Dim objMsg As Object = Nothing
        Dim objAccId As Object = Nothing
        Dim strBankAccount As String = ""
        Dim objDate As Object = Nothing
        Dim objAccount As Object = Nothing
        Dim objQuantity As Object = Nothing
        Dim objMemberText As Object = Nothing
        Dim objExtra As Object = Nothing
        Dim arrAccount As Object() = Nothing
        Dim objPrice As Object = Nothing
        Dim dblMoney As Double = 0
        Dim objType As Object = Nothing
        Dim objCol1 As Object = Nothing
        Dim objCol2 As Object = Nothing
        Dim objCol3 As Object = Nothing
        Dim objCol4 As Object = Nothing
        Dim objCol5 As Object = Nothing
        Dim objCol6 As Object = Nothing
        Dim dblNewBalance As Double = 0
        Dim strBankInfo As String = ""
        Dim clsSave As clsBankSaveInfo = Nothing
        Dim blnCheck As Boolean = False
        Dim objNewId As Object
        Dim clsWithdraw As clsBankWithdrawInfo

        strValues = ""
        dblNewBalance = 0
        dblLeftMoney = 0
        strBankAccount = cmb_ReceiveWay.Text
        objDate = dtpIncomeDate.Value
        objAccount = cmb_wayRemark.Text
        objType = String_Module.String_Table.Get_String(521256)
        objCol1 = ""
        objCol2 = ""
        objCol3 = ""
        objCol4 = ""
        objCol5 = ""
        objCol6 = ""
        objQuantity = Common_Module.Common_Fun.Get_Value(txtAmt)
        objMemberText = txtFamilyMember.Text
        objExtra = Common_Module.Common_Fun.Get_Value(txtRemark)
        objPrice = Common_Module.Common_Fun.Get_Value(txt_managerR)
        dblMoney = 0
        ' The balance is read once, before any write. The new balance written later is derived
        ' from this snapshot.
        dblBalance = GetBankBalance()
        TabMain.SelectTab(0)

        blnCheck = Not Common_Module.Common_Fun.Is_Empty(str_Edit_Id)
        If blnCheck Then
            Return
        End If
        ' Without account text there is nothing to split, so the method returns with no message.
        blnCheck = Common_Module.Common_Fun.Is_Empty(objAccount)
        If blnCheck Then
            Return
        End If
        ' Both values are Objects, so the product is taken at run time. For example, quantity 3 at
        ' price 70 gives 210.
        dblMoney = CDbl(objQuantity * objPrice)

        Try
            clsWithdraw = Global_Module.Global_Obj.Bank_Withdraw
            ' This one id is used three times: as the first field of the row, as the key passed to
            ' the save call, and inside the bank info.
            objNewId = clsWithdraw.Get_New_Id()
            strValues &= objNewId & String_Module.String_Table.Get_String(521264)
            ' The third part of the split account text is the name looked up for the account id.
            ' Text with fewer than three parts throws, and the Catch reports the error.
            arrAccount = Split(CStr(objAccount), String_Module.String_Table.Get_String(521270))
            objAccId = arrAccount(2)
            objAccId = Global_Module.Global_Obj.Bank_Save.Get_Account_Id(objAccId)
            strBankInfo = ""
            blnCheck = Not Common_Module.Common_Fun.Is_Empty(strBankAccount)
            If blnCheck Then
                ' The bank info is built only when a receive way is chosen. Otherwise an empty
                ' string is appended as the last field of the row.
                strBankInfo = Common_Module.Common_Fun.Build_Bank_Info(strBankAccount, CStr(objNewId), CDate(objDate))
            End If
            strValues &= objAccId & String_Module.String_Table.Get_String(521276)
            strValues = strValues & Common_Module.Common_Fun.Format_Date(CStr(objDate), String_Module.String_Table.Get_String(521282)) & String_Module.String_Table.Get_String(521306)
            strValues &= objType & String_Module.String_Table.Get_String(521312)
            strValues &= objCol1 & String_Module.String_Table.Get_String(521318)
            strValues &= objCol2 & String_Module.String_Table.Get_String(521324)
            strValues &= objCol3 & String_Module.String_Table.Get_String(521330)
            strValues &= objCol6 & String_Module.String_Table.Get_String(521336)
            strValues &= objCol4 & String_Module.String_Table.Get_String(521342)
            strValues &= objCol5 & String_Module.String_Table.Get_String(521348)
            ' The stored amount is the computed product, not the text in either box.
            strValues = strValues & CStr(dblMoney) & String_Module.String_Table.Get_String(521354)
            strValues &= Global_Module.Global_Obj.Member_Info.Get_Member_Id(objMemberText) & String_Module.String_Table.Get_String(521360)
            strValues &= objExtra & String_Module.String_Table.Get_String(521366)
            ' The login user and current time are each written twice, as two separate field pairs.
            strValues = strValues & Global_Module.Global_Obj.Login_User_Id & String_Module.String_Table.Get_String(521372)
            strValues = strValues & Common_Module.Common_Fun.Format_Time(Now) & String_Module.String_Table.Get_String(521378)
            strValues = strValues & Global_Module.Global_Obj.Login_User_Id & String_Module.String_Table.Get_String(521384)
            strValues = strValues & Common_Module.Common_Fun.Format_Time(Now) & String_Module.String_Table.Get_String(521390)
            strValues &= strBankInfo
            ' The row is saved here, before the account is checked or updated. A return or
            ' exception after this line leaves the row stored and the balance unchanged.
            clsWithdraw.Save_Data_No_Msg(String_Module.String_Table.Get_String(521396), String_Module.String_Table.Get_String(521440), String_Module.String_Table.Get_String(521476), strValues, CStr(objNewId))
            clsWithdraw = Nothing

            clsSave = Global_Module.Global_Obj.Bank_Save
            arrAccount = Split(CStr(objAccount), String_Module.String_Table.Get_String(521966))
            objAccId = arrAccount(2)
            objAccId = Global_Module.Global_Obj.Bank_Save.Get_Account_Id(objAccId)
            ' An account id that is not found ends the method silently after the row has already
            ' been saved.
            blnCheck = Not Global_Module.Global_Obj.Bank_Save.In_Db(String_Module.String_Table.Get_String(521972), String_Module.String_Table.Get_String(522008), CStr(objAccId))
            If blnCheck Then
                Return
            End If
            blnCheck = Not Common_Module.Common_Fun.Is_Empty(str_Edit_Id)
            If blnCheck Then
                dblLeftMoney = dblBalance - dblMoney
                dblNewBalance = dblBalance * 1 - dblLeftMoney * 1
                blnCheck = dblBalance + dblNewBalance < 0
                If blnCheck Then
                    Return
                End If
            Else
                ' The amount is added to the snapshot balance. For example, a balance of 1000 plus
                ' 210 gives 1210.
                dblNewBalance = dblBalance * 1 + dblMoney * 1
            End If
            ' The new balance is passed as text to the update for the matched account id.
            clsSave.Update_Custom(String_Module.String_Table.Get_String(522032), String_Module.String_Table.Get_String(522068), CStr(objAccId), String_Module.String_Table.Get_String(522092), CStr(dblNewBalance))
            ' The summary reads fields 1, 2, 3, 6, 7 and 8 of the split account info. Info with
            ' fewer than nine fields throws into the Catch after the balance has already been
            ' updated.
            arrBankNo = Split(CStr(Global_Module.Global_Obj.Bank_Save.Get_Bank_Account_No_Info(objAccId)), String_Module.String_Table.Get_String(522122))
            objMsg = String_Module.String_Table.Get_String(522128) & arrAccount(2) & String_Module.String_Table.Get_String(522144) & arrBankNo(2) & String_Module.String_Table.Get_String(522158) & arrBankNo(8) & String_Module.String_Table.Get_String(522176) & arrBankNo(1)
            ' Field 3 is formatted to four decimal places for display.
            objMsg &= String_Module.String_Table.Get_String(522192) & arrBankNo(7) & String_Module.String_Table.Get_String(522210) & arrBankNo(6) & String_Module.String_Table.Get_String(522224) & Common_Module.Common_Fun.Format_Number(arrBankNo(3), 4) & String_Module.String_Table.Get_String(522252)
            MsgBox(objMsg, MsgBoxStyle.Exclamation, String_Module.String_Table.Get_String(522258))
            clsSave = Nothing
        Catch ex As Exception
            ' Any failure in the Try ends here with the exception message. Steps completed before
            ' the failure are not reversed by this handler.
            MsgBox(String_Module.String_Table.Get_String(522274) & ex.Message, MsgBoxStyle.Exclamation, String_Module.String_Table.Get_String(522310))
            Return
        End Try
    End Sub

End Class
