' Builds a text listing of bank deposits that have not yet reached maturity, for display. It runs
' a query bounded by a date one month from today and walks the shared recordset `Rs`. For each row
' it derives the maturity date from the deposit date and the term in months. Rows already past
' maturity are skipped; every other row adds one block separated by `</BR>` breaks that includes
' the current future value and the interest earned. The recordset is closed and the database is
' disconnected only after the loop ends.
Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink

    Public Function Get_Bank_Save_Tip_Info()
        Dim BR_Text As Object
        Dim Split_Line As Object
        Dim One_Month_Date As Object
        Dim RTB_1_TEXT As Object
        Dim Select_Text As Object
        Dim SQL As Object
        Dim Deposit_Date As Object
        Dim Save_Month As Object
        Dim End_Date As Date
        Dim Last_Day_Diff As Object
        Dim Type201_Check As Object
        Dim Bank_Name As Object
        Dim Type_Check As Object
        Dim Memo_Text As Object
        Dim Save_Amount As Object
        Dim Deposit As Object
        Dim Deposit_Rate As Object
        Dim Save_Kind As Object
        Dim Tip_Text As Object
        Dim FV As Object
        Dim Interest As Double

        BR_Text = "</BR>"
        Split_Line = "≡≡≡≡≡≡≡≡"
        ' The date exactly one month ahead is the bound handed to `Get_Date_SQL`.
        One_Month_Date = DateAdd(DateInterval.Month, 1, Today)
        RTB_1_TEXT = ""
        Select_Text = ""
        SQL = Get_Select_SQL(CStr(Select_Text)) & "" & Get_Date_SQL(CStr(One_Month_Date), "") & ""
        Rs = QueryExt(CStr(SQL))
        Do While Not Rs.EOF
            Deposit_Date = Rs.Fields("upload").Value
            Save_Month = Rs.Fields("").Value
            ' Maturity is the deposit date plus the term in months, so a deposit made on the 15th
            ' with a 6-month term ends on the 15th six months later.
            End_Date = DateAdd(DateInterval.Month, CDbl(Save_Month), CDate(Deposit_Date))
            ' The day difference is positive before maturity, 0 on the maturity day and negative
            ' afterwards.
            Last_Day_Diff = DateDiff(DateInterval.Day, Today, End_Date)
            Type201_Check = Rs.Fields("type").Value
            Bank_Name = Rs.Fields("bank_down").Value
            Type_Check = Rs.Fields("").Value
            Memo_Text = Rs.Fields("").Value
            Save_Amount = Rs.Fields("").Value
            Deposit = Rs.Fields("pv").Value
            Deposit_Rate = Rs.Fields("").Value
            Save_Kind = Rs.Fields("").Value

            ' Multiplying by 1 forces a numeric comparison on the late-bound value. A negative
            ' difference means the deposit has already matured, so the row is skipped; a
            ' difference of 0 is still listed.
            If Last_Day_Diff * 1 < 0 Then
                Rs.MoveNext()
            Else
                Tip_Text = "" & Last_Day_Diff & ""
                If Last_Day_Diff = 0 Then
                    Tip_Text = ""
                End If

                RTB_1_TEXT &= Split_Line & BR_Text
                RTB_1_TEXT &= Tip_Text & BR_Text & BR_Text
                RTB_1_TEXT &= "選定銀行:" & Bank_Name & BR_Text
                RTB_1_TEXT &= "" & Save_Kind & BR_Text
                RTB_1_TEXT &= "" & Type201_Check & BR_Text
                RTB_1_TEXT &= "配息方式" & Type_Check & BR_Text
                RTB_1_TEXT &= "" & Deposit_Date & BR_Text
                RTB_1_TEXT &= "" & Save_Month & BR_Text
                RTB_1_TEXT &= "" & End_Date & BR_Text
                RTB_1_TEXT &= "内容說明:" & Memo_Text & BR_Text
                RTB_1_TEXT &= "" & Round_Value(Deposit, 4) & BR_Text
                RTB_1_TEXT &= "起存金額 " & Format(Save_Amount, "") & BR_Text
                ' Interest is `FV` minus the principal from `pv`. It is computed from the
                ' unrounded values, so it can differ slightly from the difference between the two
                ' rounded figures shown.
                FV = Get_Current_FV(Save_Amount, Deposit_Date, Save_Month, Deposit, Deposit_Rate, Type_Check)
                RTB_1_TEXT &= "" & Round_Value(FV, 4) & BR_Text
                Interest = CDbl(FV - Deposit)
                RTB_1_TEXT &= "" & Round_Value(Interest, 4) & BR_Text & Split_Line & BR_Text & BR_Text
                Rs.MoveNext()
            End If
        Loop

        ' The result is assigned before cleanup. `Rs` is never rewound, so it is left at EOF.
        Get_Bank_Save_Tip_Info = RTB_1_TEXT
        Rs.Close()
        Rs = Nothing
        DbDisconnect()
    End Function
End Class
