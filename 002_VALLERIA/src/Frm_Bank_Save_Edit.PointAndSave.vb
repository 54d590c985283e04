' Loads and saves the edit form for a bank deposit entry. The load routine reads the account
' number from the third colon-separated part of the selected point text, looks up that account and
' writes one of its fields into the style box. It toggles accountFillFlag, so every other call
' puts a fixed label there instead. The save routine checks the form, builds one pipe-delimited
' record under a new id and stores it in Bank_Save. It then writes a recomputed balance to
' Bank_Account and shows the account details.
Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared between calls of the load routine: it is 1 after account data was written and 0
    ''' otherwise, and the next call that finds it set writes the fixed text and clears it.
    ''' </summary>
    Dim accountFillFlag As Integer

    Private Sub Frm_Bank_Save_Edit_Load()
        Dim Point_Info As Object = CmBo_Bank_Save_Point.Text
        Try

            Dim Point_Arr() As Object
            Dim Account_No As Object
            Dim Account_Id As Object
            Dim Account_Info As String
            Dim Account_Arr() As Object

            ' An empty point selection leaves the form untouched and keeps the flag as it is.
            If Is_Empty(Point_Info) Then Exit Sub

            If accountFillFlag = 1 Then
                CmBo_Bank_Save_Style.Text = "现金"
                accountFillFlag = 0
                Exit Sub
            End If

            ' The point text is colon-separated and its third part (index 2) holds the account
            ' number, so text with fewer than three parts throws and is reported by the Catch.
            Point_Arr = Split(Point_Info, ":")
            Account_No = Point_Arr(2)
            Account_Id = Bank_Save_Info.Get_Account_Id(Account_No)
            If Not Bank_Save_Info.In_Db("Bank_Account", "Id", Account_Id) Then Exit Sub

            Account_Info = Bank_Save_Info.GetInfo("Bank_Account", "Bank_AccountNo", "Id", Account_Id)
            ' The account info is space-separated, and its seventh part (index 6) is formatted
            ' with width argument 4 for the style box.
            Account_Arr = Split(Account_Info, " ")
            CmBo_Bank_Save_Style.Text = Format_Info(Account_Arr(6), 4)
            accountFillFlag = 1

        Catch ex As Exception
            MsgBox("调用信息出错！" & ex.Message, 48, "提示")
        End Try

    End Sub

    Private Sub Bank_Save_Edit_Save()

        Dim Record_Info As String = ""
        Dim New_Balance As Double = 0
        Dim Diff_Money As Double = 0
        Dim Use_Text As String = TxBx_Bank_UseMoney_OverView.Text
        Dim Save_Time As Object = DTP_Bank_SaveTime.Value
        Dim Save_Point As Object = CmBo_Bank_Save_Point.Text
        Dim Field_1 As Object = "存款"
        Dim Field_2 As Object = "修改"
        Dim Field_3 As Object = ""
        Dim Field_4 As Object = "摘要：" & TxBx_Bank_Save_Summary.Text & "，经办：" & TxBx_Bank_Save_Handler.Text & "，备注：" & TxBx_Bank_Save_Note.Text
        Dim Field_5 As Object = ""
        Dim Field_6 As Object = ""
        Dim Field_7 As Object = ""
        Dim Money_Value As Object = Get_Control_Value(TxBx_Bank_SaveMoney)
        Dim Member_Name As Object = CmBo_Bank_Save_Member.Text
        Dim Remark_Value As Object = Get_Control_Value(TxBx_Bank_Save_Remark)
        Dim Save_Money As Double = 0
        Dim Balance_Money As Double = Get_Balance_Money()

        Dim New_Id As Object
        Dim Withdraw_Info As clsBankWithdrawInfo
        Dim Save_Info As clsBankSaveInfo
        Dim Point_Arr() As Object
        Dim Account_Arr() As Object
        Dim Account_Id As Object
        Dim Use_Info As String
        Dim Msg_Info As Object

        TabCtrl_Bank_Save.SelectTab(0)

        ' The routine goes on only when m_AccountId is empty and a point is selected.
        If Not Is_Empty(m_AccountId) Then Exit Sub
        If Is_Empty(Save_Point) Then Exit Sub
        If Is_Empty(Field_4) Then
            Field_4 = "无"
        End If

        Save_Money = Money_Value

        Try

            Withdraw_Info = Bank_Withdraw_Info
            ' The new id keys the Bank_Save row and is the first piece of the record.
            New_Id = Withdraw_Info.Get_New_Id
            Record_Info &= New_Id & "|"

            Point_Arr = Split(Save_Point, ":")
            Account_Id = Point_Arr(2)
            Account_Id = Bank_Save_Info.Get_Account_Id(Account_Id)

            Use_Info = ""
            If Not Is_Empty(Use_Text) Then
                Use_Info = Get_Use_Info(Use_Text, New_Id, Save_Time)
            End If

            ' The pieces are positional and pipe-separated, and Field_7 goes before Field_5 and
            ' Field_6. The login user name and the current time are each written twice.
            Record_Info &= Account_Id & "|"
            Record_Info &= Format_Date(Save_Time, "yyyy-MM-dd") & "|"
            Record_Info &= Field_1 & "|"
            Record_Info &= Field_2 & "|"
            Record_Info &= Field_3 & "|"
            Record_Info &= Field_4 & "|"
            Record_Info &= Field_7 & "|"
            Record_Info &= Field_5 & "|"
            Record_Info &= Field_6 & "|"
            Record_Info &= Save_Money & "|"
            Record_Info &= Member_Info.Get_Member_Id(Member_Name) & "|"
            Record_Info &= Remark_Value & "|"
            Record_Info &= Login_User_Name & "|"
            Record_Info &= Format_Time(Now) & "|"
            Record_Info &= Login_User_Name & "|"
            Record_Info &= Format_Time(Now) & "|"
            ' Use_Info comes last with no trailing separator, and it stays empty when the overview
            ' text is empty.
            Record_Info &= Use_Info

            Withdraw_Info.Save_Data_No_Msg("Bank_Save", "系统编号", "Id", Record_Info, New_Id)
            Withdraw_Info = Nothing

            Save_Info = Bank_Save_Info
            ' The account id is derived again from the point text, so the balance update targets
            ' the same account as the record. If that account is missing, the routine ends after
            ' the record has already been stored.
            Point_Arr = Split(Save_Point, ":")
            Account_Id = Point_Arr(2)
            Account_Id = Bank_Save_Info.Get_Account_Id(Account_Id)
            If Not Bank_Save_Info.In_Db("Bank_Account", "Id", Account_Id) Then Exit Sub

            If Not Is_Empty(m_AccountId) Then
                Diff_Money = Balance_Money - Save_Money
                New_Balance = Balance_Money * 1 + Diff_Money * 1
                If Balance_Money + New_Balance < 0 Then Exit Sub
            Else
                ' For example, a balance of 500 and a saved amount of 200 give a new balance of
                ' 300.
                New_Balance = Balance_Money * 1 - Save_Money * 1
            End If

            Save_Info.Update_Custom("Bank_Account", "Id", Account_Id, "Balance", New_Balance)

            ' The space-separated account info supplies the message parts at indexes 2, 8, 1, 7, 6
            ' and 3, and the last one is formatted with width argument 4.
            Account_Arr = Split(Bank_Save_Info.Get_Bank_Account_No_Info(Account_Id), " ")
            Msg_Info = "存款信息修改成功（未删除原得存款信息）" & Point_Arr(2) & " " & Account_Arr(2) & " " & Account_Arr(8) & " " & Account_Arr(1)
            Msg_Info &= " " & Account_Arr(7) & " " & Account_Arr(6) & " " & Format_Info(Account_Arr(3), 4) & "。"
            MsgBox(Msg_Info, 48, "提示")
            Save_Info = Nothing

        Catch ex As Exception
            ' This reports any failure in the lookup, the save or the balance update. Steps that
            ' finished before the failure stay in place, because no step here reverses them.
            MsgBox("修改信息失败！" & ex.Message, 48, "提示")
            Exit Sub
        End Try
    End Sub

End Class
