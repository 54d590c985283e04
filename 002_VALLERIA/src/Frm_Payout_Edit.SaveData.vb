' Saves a payout as a bank withdrawal. Save_Data reads the form fields and stops silently if
' mstrStatus is set or no account is chosen. It takes the amount as count times price, then writes
' a history row under a new withdrawal id, built from the field values run together. Last, it
' stores the account's balance minus the amount and shows a summary built from the account's info
' string.
Imports STD_DLL

Partial Public Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read twice in Save_Data; a non-empty value ends the save at the first check, before anything
    ''' is written.
    ''' </summary>
    Private mstrStatus As String

    Private Sub Save_Data()
        Dim dblDiff As Double
        Dim LeftData As Double
        Dim Desc As String
        Dim mo() As Object
        Dim Msg As Object
        Dim s_Account_Id As Object
        Dim s_Memo As String
        Dim DayData As Object
        Dim AccountText As Object
        Dim CountData As Object
        Dim s_Member As Object
        Dim UnitData As Object
        Dim arr() As Object
        Dim PriceData As Object
        Dim strGetData As Double
        Dim s_Gubun As Object
        Dim s_Item As Object
        Dim s_Etc1 As Object
        Dim s_Reserve As Object
        Dim s_Etc2 As Object
        Dim s_Etc3 As Object
        Dim s_Etc4 As Object
        Dim dblLeft As Double
        Dim s_MemoInfo As String
        Dim bExistErr As Boolean '확인 오류

        Desc = "" '수정내역

        Dim strTitle As String
        Dim Id As Object
        Dim dblTemp As Double

        dblLeft = 0
        dblTemp = 0
        dblDiff = 0
        strTitle = ""

        s_Memo = TextBox3.Text
        DayData = dtpPayoutDate.Value
        AccountText = ComboBox1.Text
        s_Gubun = ""
        s_Item = ""
        s_Etc1 = ""
        s_Reserve = TextBox5.Text
        s_Etc2 = ""
        s_Etc3 = ""
        s_Etc4 = ""
        ' Count and price multiply into the payout amount; the unit value only goes into the
        ' history text.
        CountData = STDLL.Get_Value(TextBox1)
        s_Member = ComboBox4.Text
        UnitData = STDLL.Get_Value(txtUnit)
        PriceData = STDLL.Get_Value(txtAmount)
        strGetData = 0
        ' The balance is read before any write, so the later subtraction uses the balance as it
        ' stood before this save.
        LeftData = GetBankBalance()

        TabMain.SelectTab(0)

        '체크.
        bExistErr = Not STDLL.Is_Empty(mstrStatus)
        ' Exits with no message, leaving the database untouched.
        If bExistErr Then Exit Sub

        bExistErr = STDLL.Is_Empty(AccountText)
        If bExistErr Then Exit Sub

        ' For example, a count of 3 and a price of 1500 give an amount of 4500.
        strGetData = CountData * PriceData

        bExistErr = STDLL.Is_Empty(s_Reserve)
        If bExistErr Then
            ' Whatever Is_Empty treats as empty is replaced with an empty string before it goes
            ' into Desc.
            s_Reserve = ""
        End If

        Try
            With mapp.BankWithdraw
                ' The new id keys the history row and is passed into the memo info.
                Id = .Get_New_Id()

                Desc &= Id & " 출금 연결"

                arr = Split(AccountText, "-")
                ' The third hyphen-separated part is the account key, so "A-B-123" gives "123";
                ' text with fewer parts makes arr(2) throw into the Catch below.
                s_Account_Id = arr(2)
                s_Account_Id = mapp.BankSave.Get_Account_Id(s_Account_Id)

                s_MemoInfo = ""
                bExistErr = Not STDLL.Is_Empty(s_Memo)
                If bExistErr Then
                    s_MemoInfo = STDLL.Get_Memo_Info(s_Memo, Id, DayData)
                End If

                ' Fields are appended with no separator between them.
                Desc &= s_Account_Id & ""
                Desc &= STDLL.Format_Date(DayData, "") & ""
                Desc &= s_Gubun & ""
                Desc &= s_Item & ""
                Desc &= s_Etc1 & ""
                Desc &= s_Reserve & ""
                Desc &= s_Etc4 & ""
                Desc &= s_Etc2 & ""
                Desc &= s_Etc3 & ""
                Desc &= strGetData & " 환불건"
                Desc &= mapp.Member.Get_Member_Id(s_Member) & " 정산금"
                Desc &= UnitData & ""
                Desc &= mapp.UserName & ""
                Desc &= STDLL.Format_DateTime(Now) & ""
                Desc &= mapp.UserName & ""
                Desc &= STDLL.Format_DateTime(Now) & " 수정 되었습니다."
                Desc &= s_MemoInfo

                bExistErr = Not mapp.BankSave.In_Db("", "", s_Account_Id)
                ' Leaving here skips both the history save and the balance update.
                If bExistErr Then Exit Sub

                ' The history row is written here, after the account is checked.
                .Save_Data_No_Msg("", "", "", Desc, Id)
            End With

            With mapp.BankSave
                ' arr is split again, so the arr(2) used in Msg below comes from this split.
                arr = Split(AccountText, "-")
                s_Account_Id = arr(2)
                s_Account_Id = mapp.BankSave.Get_Account_Id(s_Account_Id)

                bExistErr = Not mapp.BankSave.In_Db("", "", s_Account_Id)
                If bExistErr Then Exit Sub

                bExistErr = Not STDLL.Is_Empty(mstrStatus)
                If bExistErr Then
                    ' For example, with a balance of 10000 and an amount of 4500, the
                    ' difference is 5500 and the new balance is 5500.
                    dblDiff = LeftData - strGetData
                    dblLeft = dblDiff * 1
                    bExistErr = LeftData + dblLeft < 0
                    If bExistErr Then Exit Sub
                Else
                    ' This branch has no negative check: a balance of 2000 and an amount of 3500
                    ' store -1500.
                    dblLeft = LeftData * 1 - strGetData * 1
                End If

                ' dblLeft is written as the account's new balance.
                .Update_Custom("", "", s_Account_Id, "", dblLeft)

                ' The info string must split into at least nine parts on " >> ", since mo(8) is
                ' read.
                mo = Split(mapp.BankSave.Get_Bank_Account_No_Info(s_Account_Id), " >> ")

                Msg = "" & arr(2) & "" & mo(2) & "" & mo(8) & "" & mo(1)
                Msg &= "" & mo(7) & "" & mo(6) & "" & STDLL.Cut_Str(mo(3), 4) & ""
                MsgBox(Msg, MsgBoxStyle.Exclamation, "")
            End With
        Catch ex As Exception
            ' Any exception in either block ends here; a history row saved before the failure
            ' stays saved.
            MsgBox("Frm_Out_Do 저장실패 중단했습니다." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub
End Class
