''' <summary>
''' Computes a household balance sheet and a set of financial ratios for a chosen year and/or
''' quarter, and fills a two-sided cash-flow grid. Get_Finance_Analysis_Asset_Debt_Data runs a
''' series of queries through the shared ADO_Rst and ADO_DB objects. It sums asset and debt balances
''' into the public fields, derives each item's share of its total, and then computes the ratio
''' fields from those stored values. init zeroes every public field, and the analysis calls it when
''' its first query returns no rows. Get_Cash_Flow_Data reads two item lists, looks up an amount for
''' each under the same year/quarter filter, and writes amounts, shares and totals into the grid it
''' is given. Fields are declared without a type, so they hold late-bound Object values that callers
''' read after a call returns.
''' </summary>
Public Class clsFinanceStateAnalysis

    '=========== 相对比 ==================

    Public Live_Presure_Proportion '生活费比

    ''' <summary>
    ''' Computed as cash plus the three saving sums, multiplied by Record_Count, divided by the
    ''' payout; liquid 30000, count 3 and payout 9000 give 10.
    ''' </summary>
    Public Preparation_Cash_Proportion '储备资金比

    ''' <summary>
    ''' Computed as Balance_Amount divided by Base_Amount, two amounts queried separately near the
    ''' end of the analysis.
    ''' </summary>
    Public Income_Financing_Proportion '收入结余比

    ''' <summary>
    ''' Computed as (income - payout) / income; income 10000 and payout 7000 give 0.3.
    ''' </summary>
    Public Save_Rate '节流率

    ''' <summary>
    ''' Computed as Debt_Sum / Asset_Sum; whenever Asset_Sum is nonzero, this ratio and
    ''' Net_Asset_Total_Asset_Proportion add up to 1.
    ''' </summary>
    Public Debt_Assets_Proportion '负债资产比

    ''' <summary>
    ''' Computed as Net_Asset / Asset_Sum, and 0 when Asset_Sum is 0.
    ''' </summary>
    Public Net_Asset_Total_Asset_Proportion '净资产率

    ''' <summary>
    ''' Computed as the period's surplus (income - payout) over the current Net_Asset, so a negative
    ''' net asset flips its sign.
    ''' </summary>
    Public Net_Value_Increase_Rate '净值增长率


    '===========各个科目所占比例============

    '_______________________ 资产 __________________
    Public Cash
    ''' <summary>
    ''' Live_Save, Fixed_Save and Other_Save come from Save_Amount(1), (2) and (3), each summed over
    ''' one filtered pass of the same recordset.
    ''' </summary>
    Public Live_Save      '活期提款
    Public Fixed_Save     '定期金额
    Public Other_Save    '企业年金账户金额
    ''' <summary>
    ''' This is the first queried amount minus the second, and it is floored at 0.
    ''' </summary>
    Public Possess_Owe   '应收暂付-购房(其它ACC)
    ''' <summary>
    ''' This is the sum, over the queried rows, of a field minus the value
    ''' Deposit_Calc.A_D_Sel_From_Custom_Date returns for Book_Date.
    ''' </summary>
    Public Fixed_Book_Value  '自住房屋帐面价值

    ''' <summary>
    ''' Each _p field is that asset's share of Asset_Sum, all 0 when Asset_Sum is 0; for example,
    ''' Cash 2000 out of 10000 gives 0.2.
    ''' </summary>
    Public Cash_p
    Public Live_Save_p
    Public Fixed_Save_p
    Public Other_Save_p
    Public Possess_Owe_p
    Public Fixed_Book_Value_p

    ''' <summary>
    ''' Sum of the six asset fields above, and the denominator for every asset share and for two of
    ''' the ratios.
    ''' </summary>
    Public Asset_Sum '资产总和

    '_______________________ 负债 __________________
    Public Owe_Bank '欠银行
    ''' <summary>
    ''' Unlike the bank and cash debts, this value is taken directly from
    ''' Bank_Saving.getCreditRepaymentTotal.
    ''' </summary>
    Public Owe_Credit_Card '欠信用卡
    Public Owe_Cash '欠现金

    ''' <summary>
    ''' These are the debt shares of Debt_Sum, all 0 when Debt_Sum is 0.
    ''' </summary>
    Public Owe_Bank_p
    Public Owe_Credit_Card_p
    Public Owe_Cash_p

    ''' <summary>
    ''' Sum of Owe_Bank, Owe_Credit_Card and Owe_Cash.
    ''' </summary>
    Public Debt_Sum '负债总和

    ''' <summary>
    ''' Asset_Sum minus Debt_Sum.
    ''' </summary>
    Public Net_Asset  '净资产

    '收支平衡
    Public totalIncome
    ''' <summary>
    ''' Copies of the queried income and payout, assigned only after every query in the analysis has
    ''' finished.
    ''' </summary>
    Public totalPayout
    ''' <summary>
    ''' Income minus payout, Live_Save, Other_Out and Transfer_Out; 10000 - 6000 - 2000 - 500 - 1000
    ''' gives 500.
    ''' </summary>
    Public oCashAmt

    ''' <summary>
    ''' Resets every public result to 0, so an empty first query leaves zeros instead of values from
    ''' an earlier call.
    ''' </summary>
    Sub init()
        Live_Presure_Proportion = 0 '生活费比
        Preparation_Cash_Proportion = 0 '储备资金比
        Income_Financing_Proportion = 0 '收入结余比
        Save_Rate = 0 '节流率
        Debt_Assets_Proportion = 0 '负债资产比
        Net_Asset_Total_Asset_Proportion = 0 '净资产率
        Net_Value_Increase_Rate = 0 '净值增长率
        '=========================
        Cash = 0
        Live_Save = 0      '活期提款
        Fixed_Save = 0     '定期金额
        Other_Save = 0    '企业年金账户金额
        Possess_Owe = 0   '应收暂付-购房(其它ACC)
        Fixed_Book_Value = 0  '自住房屋帐面价值
        '=========================
        Cash_p = 0
        Live_Save_p = 0
        Fixed_Save_p = 0
        Other_Save_p = 0
        Possess_Owe_p = 0
        Fixed_Book_Value_p = 0
        Asset_Sum = 0
        '==============负债 =================
        Owe_Bank = 0 '欠银行
        Owe_Credit_Card = 0 '欠信用卡
        Owe_Cash = 0 '欠现金
        Owe_Bank_p = 0
        Owe_Credit_Card_p = 0
        Owe_Cash_p = 0
        Debt_Sum = 0
        Net_Asset = 0 '净资产
        '收支平衡
        totalIncome = 0
        totalPayout = 0
        oCashAmt = 0

    End Sub

    ''' <summary>
    ''' F_Year and F_quarter may be null-like values as judged by Is_Null_Value; the progress bar
    ''' advances only when isProcessBar is 1. The queries run in a fixed order because the ratios at
    ''' the end are computed from sums stored along the way.
    ''' </summary>
    Sub Get_Finance_Analysis_Asset_Debt_Data(F_Year, F_quarter, Optional isProcessBar = 1)
        Dim S_Cmd
        Dim i
        Dim Temp_Value
        Dim Row_Value
        Dim Date_This_Quarter_End_Minus_One_Day
        Dim Book_Date
        ' These arrays are used from index 1 to 3, or 1 to 2 for Possess_Item, and index 0 is left
        ' unused.
        Dim Save_Filter(3)
        Dim Save_Amount(3)
        Dim Possess_Item(2)
        Dim Debt_Amount(3)
        Dim Repaid_Amount(3)
        Dim Debt_Item(3)
        Dim Repaid_Item(3)
        Dim Income_Amount, Payout_Amount
        Dim Possess_In, Possess_Out
        Dim Book_Value_Sum
        Dim Record_Count
        Dim Balance_Item, Balance_Amount
        Dim Base_Item, Base_Amount
        Dim Transfer_Out, Other_Out

        Save_Filter(1) = ""
        Save_Filter(2) = ""
        Save_Filter(3) = ""
        Payout_Amount = 0
        Income_Amount = 0
        Possess_Item(1) = ""
        Possess_Item(2) = ""
        Possess_In = 0
        Possess_Out = 0
        Book_Value_Sum = 0
        Debt_Item(1) = ""
        Debt_Item(2) = ""
        Debt_Item(3) = ""
        Repaid_Item(1) = ""
        Repaid_Item(2) = ""
        Repaid_Item(3) = ""
        Base_Item = ""
        Base_Amount = 0
        Balance_Item = ""
        Balance_Amount = 0
        Transfer_Out = 0
        Other_Out = 0

        ' The progress bar moves through the values 2 to 7 as the sections of this method
        ' complete.
        If isProcessBar = 1 Then Frm_Main.ProgressBar1.Value = 2

        ' When a quarter is given without a year, the current year is assumed, so later date
        ' arithmetic always has a year to work with.
        If Is_Null_Value(F_Year) And Not Is_Null_Value(F_quarter) Then F_Year = Year(Today)

        '====== Asset ========
        If Is_Null_Value(F_Year) And Is_Null_Value(F_quarter) Then
            ' With neither year nor quarter given, balances are valued as of today.
            Date_This_Quarter_End_Minus_One_Day = Today
        Else
            If Is_Null_Value(F_quarter) Then
                ' Adding 4 quarters to January 1 lands on January 1 of the next year, and the day
                ' subtracted below turns it into December 31.
                Date_This_Quarter_End_Minus_One_Day = DateAdd(DateInterval.Quarter, 4, DateSerial(F_Year, 1, 1))
            Else
                ' For quarter 2, January 1 plus 2 quarters is July 1, and subtracting one day
                ' below gives June 30.
                Date_This_Quarter_End_Minus_One_Day = DateAdd(DateInterval.Quarter, F_quarter, DateSerial(F_Year, 1, 1))
            End If
            Date_This_Quarter_End_Minus_One_Day = DateAdd(DateInterval.Day, -1, Date_This_Quarter_End_Minus_One_Day)
        End If

        S_Cmd = ""
        ' If the first query has no rows, the method zeroes all fields, closes the recordset,
        ' disconnects and returns without computing anything.
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        If ADO_Rst.EOF Then
            init()
            ADO_Rst.Close()
            ADO_DB.DbDisconnect()
            Exit Sub
        End If

        For i = 1 To 3
            ' Each pass sets the recordset's Filter to one saving category, then walks the
            ' matching rows.
            ADO_Rst.Filter = "" & Save_Filter(i) & ""
            Do While Not ADO_Rst.EOF
                With Bank_Saving
                    ' Each row's value as of the quarter-end date comes from
                    ' Bank_Saving.Get_Custom_Date_FV.
                    Temp_Value = .Get_Custom_Date_FV(ADO_Rst.Fields("").Value, ADO_Rst.Fields("").Value, Date_This_Quarter_End_Minus_One_Day, ADO_Rst.Fields("").Value, ADO_Rst.Fields("").Value, Save_Filter(i))
                    ' Multiplying by 1 forces numeric addition on these untyped values instead of
                    ' string concatenation. The array slot starts as Nothing, which this turns
                    ' into 0 on the first row.
                    Save_Amount(i) = Save_Amount(i) * 1 + Temp_Value * 1
                    ADO_Rst.MoveNext()
                End With
            Loop
        Next
        ADO_Rst.Close()

        Live_Save = Save_Amount(1)
        Fixed_Save = Save_Amount(2)
        Other_Save = Save_Amount(3)

        Temp_Value = 0
        S_Cmd = ""
        ' Each filter value is appended only when it is present, and this pattern repeats for
        ' every period-filtered query below.
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        Temp_Value = ADO_Rst.Fields("").Value
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Payout_Amount = Temp_Value
        ADO_Rst.Close()

        S_Cmd = ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        ' Only the row count of this query is kept, and it becomes the multiplier in
        ' Preparation_Cash_Proportion.
        Record_Count = ADO_Rst.RecordCount
        ADO_Rst.Close()

        If isProcessBar = 1 Then Frm_Main.ProgressBar1.Value = 3

        Temp_Value = 0
        S_Cmd = ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        Temp_Value = ADO_Rst.Fields("").Value
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Income_Amount = Temp_Value
        ADO_Rst.Close()

        If isProcessBar = 1 Then Frm_Main.ProgressBar1.Value = 4

        Temp_Value = 0
        S_Cmd = ""
        S_Cmd = S_Cmd & ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        ' Rows are summed one by one here, instead of being read from a single aggregate field as
        ' in the payout and income queries.
        Do While Not ADO_Rst.EOF
            Row_Value = ADO_Rst.Fields("").Value
            Temp_Value = Temp_Value * 1 + Row_Value * 1
            ADO_Rst.MoveNext()
        Loop
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Transfer_Out = Temp_Value
        ADO_Rst.Close()

        Temp_Value = 0
        S_Cmd = ""
        S_Cmd = S_Cmd & ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        ' Same row-by-row summing as above, producing Other_Out.
        Do While Not ADO_Rst.EOF
            Row_Value = ADO_Rst.Fields("").Value
            Temp_Value = Temp_Value * 1 + Row_Value * 1
            ADO_Rst.MoveNext()
        Loop
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Other_Out = Temp_Value
        ADO_Rst.Close()

        oCashAmt = Income_Amount - Payout_Amount - Live_Save - Other_Out - Transfer_Out

        Cash = Bank_Saving.getCurrCashAccLiveSavePM()
        ' A negative cash balance is clamped to 0, so it never lowers Asset_Sum.
        If Cash < 0 Then Cash = 0

        If isProcessBar = 1 Then Frm_Main.ProgressBar1.Value = 5

        '--------------------应收暂付-购房(其它)----------------------
        Temp_Value = 0
        S_Cmd = "" & Possess_Item(1) & ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        Temp_Value = ADO_Rst.Fields("").Value
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Possess_In = Temp_Value
        ADO_Rst.Close()

        Temp_Value = 0
        S_Cmd = "" & Possess_Item(2) & ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        Temp_Value = ADO_Rst.Fields("").Value
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Possess_Out = Temp_Value
        ADO_Rst.Close()

        ' For example, 5000 in and 3000 out give 2000, while 3000 in and 5000 out give 0.
        If Possess_In > Possess_Out Then
            Possess_Owe = Possess_In - Possess_Out
        Else
            Possess_Owe = 0
        End If

        '--------------------自住房屋帐面价值
        Temp_Value = 0
        ' This date differs from the saving date: a quarter gives the first day after the quarter,
        ' with no day subtracted, and a year alone gives December 31.
        If Is_Null_Value(F_Year) And Is_Null_Value(F_quarter) Then
            Book_Date = Today
        ElseIf Not Is_Null_Value(F_quarter) Then
            Book_Date = DateAdd(DateInterval.Quarter, F_quarter, DateSerial(F_Year, 1, 1))
        Else
            Book_Date = DateSerial(F_Year, 12, 31)
        End If

        S_Cmd = ""
        S_Cmd = S_Cmd & ""
        S_Cmd = S_Cmd & "" & Format_Date(Book_Date, "") & ""
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        With ADO_Rst
            Do While Not .EOF
                ' One of the arguments passed here is the product of two fields from the same row.
                Row_Value = Deposit_Calc.A_D_Sel_From_Custom_Date(.Fields("").Value, .Fields("").Value * .Fields("").Value, .Fields("").Value, .Fields("").Value, Book_Date, .Fields("").Value, "")
                ' The row's contribution is a field value minus the amount calculated above.
                Row_Value = .Fields("").Value - Row_Value
                Book_Value_Sum = Book_Value_Sum * 1 + Row_Value * 1
                .MoveNext()
            Loop
            .Close()
        End With
        If Is_Null_Value(Book_Value_Sum) Then Book_Value_Sum = 0
        Fixed_Book_Value = Book_Value_Sum

        ' For each of the three debt kinds, the repaid total is queried first and the borrowed
        ' total below; only kinds 1 and 3 are combined into Owe_Bank and Owe_Cash.
        For i = 1 To 3
            Temp_Value = 0
            S_Cmd = "" & Repaid_Item(i) & ""
            If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
            If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
            ADO_Rst = ADO_DB.QueryExt(S_Cmd)
            Temp_Value = ADO_Rst.Fields("").Value
            If Is_Null_Value(Temp_Value) Then Temp_Value = 0
            Repaid_Amount(i) = Temp_Value
            ADO_Rst.Close()
        Next

        For i = 1 To 3
            Temp_Value = 0
            S_Cmd = "" & Debt_Item(i) & ""
            If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
            If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
            ADO_Rst = ADO_DB.QueryExt(S_Cmd)
            Temp_Value = ADO_Rst.Fields("").Value
            If Is_Null_Value(Temp_Value) Then Temp_Value = 0
            Debt_Amount(i) = Temp_Value
            ADO_Rst.Close()
        Next

        '--------------------欠银行-----------------
        Owe_Bank = Debt_Amount(1) - Repaid_Amount(1)
        '--------------------欠信用卡---------------
        Owe_Credit_Card = Bank_Saving.getCreditRepaymentTotal()
        '--------------------欠现金-----------------
        Owe_Cash = Debt_Amount(3) - Repaid_Amount(3)

        ' Cash is already clamped at this point, but the other five terms are used as they were
        ' queried or computed.
        Asset_Sum = Cash + Live_Save + Fixed_Save + Other_Save + Possess_Owe + Fixed_Book_Value
        ' Guard against division by zero; when Asset_Sum is nonzero, the six shares add up to 1.
        If Asset_Sum = 0 Then
            Cash_p = 0
            Live_Save_p = 0
            Fixed_Save_p = 0
            Other_Save_p = 0
            Possess_Owe_p = 0
            Fixed_Book_Value_p = 0
        Else
            Cash_p = Cash / Asset_Sum
            Live_Save_p = Live_Save / Asset_Sum
            Fixed_Save_p = Fixed_Save / Asset_Sum
            Other_Save_p = Other_Save / Asset_Sum
            Possess_Owe_p = Possess_Owe / Asset_Sum
            Fixed_Book_Value_p = Fixed_Book_Value / Asset_Sum
        End If

        ' Same guard for the debt shares; a debt total of 0 leaves every share at 0.
        Debt_Sum = Owe_Bank + Owe_Credit_Card + Owe_Cash
        If Debt_Sum = 0 Then
            Owe_Bank_p = 0
            Owe_Credit_Card_p = 0
            Owe_Cash_p = 0
        Else
            Owe_Bank_p = Owe_Bank / Debt_Sum
            Owe_Credit_Card_p = Owe_Credit_Card / Debt_Sum
            Owe_Cash_p = Owe_Cash / Debt_Sum
        End If

        ' Net_Asset is needed here as the divisor for Net_Value_Increase_Rate below.
        Net_Asset = Asset_Sum - Debt_Sum

        '--------------------生活费比------------------
        If Income_Amount = 0 Then
            Live_Presure_Proportion = 0
        Else
            ' For example, payout 7000 on income 10000 gives 0.7.
            Live_Presure_Proportion = Payout_Amount / Income_Amount
        End If

        '--------------------储备资金比----------------
        If Payout_Amount = 0 Then
            Preparation_Cash_Proportion = 0
        Else
            ' For example, liquid assets 30000, Record_Count 3 and payout 9000 give 10.
            Preparation_Cash_Proportion = (Cash + Live_Save + Fixed_Save + Other_Save) * Record_Count / Payout_Amount
        End If

        If isProcessBar = 1 Then Frm_Main.ProgressBar1.Value = 6

        Temp_Value = 0
        S_Cmd = "" & Balance_Item & ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        Temp_Value = ADO_Rst.Fields("").Value
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Balance_Amount = Temp_Value
        ADO_Rst.Close()

        Temp_Value = 0
        S_Cmd = "" & Base_Item & ""
        If Not Is_Null_Value(F_Year) Then S_Cmd = S_Cmd & "" & F_Year
        If Not Is_Null_Value(F_quarter) Then S_Cmd = S_Cmd & "" & F_quarter
        ADO_Rst = ADO_DB.QueryExt(S_Cmd)
        Temp_Value = ADO_Rst.Fields("").Value
        If Is_Null_Value(Temp_Value) Then Temp_Value = 0
        Base_Amount = Temp_Value
        ADO_Rst.Close()
        ' This is the last query, so the connection is closed here and the remaining ratios use
        ' only stored values.
        ADO_Rst = Nothing
        ADO_DB.DbDisconnect()

        '--------------------收入结余比 = 总盈余 / 总收入
        If Base_Amount = 0 Then
            Income_Financing_Proportion = 0
        Else
            ' Guarded so that a zero Base_Amount yields 0 rather than a division error.
            Income_Financing_Proportion = Balance_Amount / Base_Amount
        End If

        totalIncome = Income_Amount
        totalPayout = Payout_Amount

        '--------------------节流率 = （收入 - 支出）/ 收入
        If Income_Amount = 0 Then
            Save_Rate = 0
        Else
            ' For example, income 10000 and payout 7000 give 0.3.
            Save_Rate = (Income_Amount - Payout_Amount) / Income_Amount
        End If

        '--------------------负债/资产------------------------
        If Asset_Sum = 0 Then
            Debt_Assets_Proportion = 0
        Else
            ' When Asset_Sum is 0, this ratio and the next one are both set to 0.
            Debt_Assets_Proportion = Debt_Sum / Asset_Sum
        End If

        '--------------------净资产比------------------
        If Asset_Sum = 0 Then
            Net_Asset_Total_Asset_Proportion = 0
        Else
            Net_Asset_Total_Asset_Proportion = Net_Asset / Asset_Sum
        End If

        '--------------------净值增长率------------------
        If Net_Asset = 0 Then
            Net_Value_Increase_Rate = 0
        Else
            ' For example, surplus 3000 against Net_Asset 60000 gives 0.05.
            Net_Value_Increase_Rate = (Income_Amount - Payout_Amount) / Net_Asset
        End If

        If isProcessBar = 1 Then Frm_Main.ProgressBar1.Value = 7

    End Sub

    ''' <summary>
    ''' Reads a left and a right item list, then looks up one amount per item for the period. The
    ''' table it builds has, for each side, an item column, an amount column and a share column,
    ''' plus a total row and one difference row, and it is then shown in the grid passed as
    ''' Data_Table_Obj. Unlike the analysis method, this one always drives the progress bar.
    ''' </summary>
    Sub Get_Cash_Flow_Data(ByVal Data_Table_Obj, ByVal F_Year, ByVal F_quarter)
        Dim sSql
        Dim i, j
        Dim lVal
        Dim lPercent
        Dim iRow
        Dim Item_Amount
        Dim Total_Amount
        Dim Left_Count, Right_Count
        Dim Row_Max
        Dim Left_Item_Array()
        Dim Right_Item_Array()
        Dim Table_Data(,)
        Dim Cell_Value
        Dim Grid_Obj
        Dim obj As clsDataGridViewSetting

        lVal = 0
        lPercent = 0
        iRow = 0
        Total_Amount = 0

        Frm_Main.ProgressBar1.Value = 8

        sSql = ""
        ' If either list query returns no rows, the method disconnects and returns, leaving the
        ' grid untouched.
        ADO_Rst = ADO_DB.QueryExt(sSql)
        If ADO_Rst.EOF Then
            ADO_Rst.Close()
            ADO_DB.DbDisconnect()
            Exit Sub
        End If
        Left_Count = ADO_Rst.RecordCount
        ' The array is sized to the record count, and items occupy indices 1 through Left_Count.
        ReDim Left_Item_Array(Left_Count)
        For i = 1 To Left_Count
            Left_Item_Array(i) = ADO_Rst.Fields("").Value
            ADO_Rst.MoveNext()
        Next
        ADO_Rst.Close()

        sSql = ""
        ADO_Rst = ADO_DB.QueryExt(sSql)
        If ADO_Rst.EOF Then
            ADO_Rst.Close()
            ADO_DB.DbDisconnect()
            Exit Sub
        End If
        Right_Count = ADO_Rst.RecordCount
        ReDim Right_Item_Array(Right_Count)
        For i = 1 To Right_Count
            Right_Item_Array(i) = ADO_Rst.Fields("").Value
            ADO_Rst.MoveNext()
        Next
        ADO_Rst.Close()

        If Left_Count * 1 > Right_Count * 1 Then
            Row_Max = Left_Count
        Else
            Row_Max = Right_Count
        End If
        ' Two extra rows hold the total and the difference; for example, 4 left items and 6 right
        ' items give Row_Max 8.
        Row_Max = Row_Max + 2
        ' Only indices 1 and up are filled, and the grid shows row i + 1 and column j + 1 of this
        ' array.
        ReDim Table_Data(Row_Max, 6)

        Item_Amount = 0
        For i = 1 To Left_Count
            iRow = 0
            Table_Data(i, 1) = Left_Item_Array(i)
            sSql = "" & Table_Data(i, 1) & ""
            If Not Is_Null_Value(F_Year) Then sSql = sSql & "" & F_Year
            If Not Is_Null_Value(F_quarter) Then sSql = sSql & "" & F_quarter
            ADO_Rst = ADO_DB.QueryExt(sSql)
            Item_Amount = ADO_Rst.Fields("").Value
            If Is_Null_Value(Item_Amount) Then Item_Amount = 0
            ' A null amount is stored as 0, so the total below stays numeric.
            Table_Data(i, 2) = Item_Amount
            ADO_Rst.Close()
        Next

        For i = 1 To Left_Count
            Total_Amount = Total_Amount + Table_Data(i, 2)
        Next

        For i = 1 To Left_Count
            If Total_Amount * 1 = 0 Then
                Table_Data(i, 3) = 0
            Else
                ' For example, 2000 out of a left total of 8000 gives 0.25.
                Table_Data(i, 3) = Table_Data(i, 2) / Total_Amount
            End If
        Next
        Table_Data(Left_Count + 1, 1) = ""
        ' The left total sits on the row just below the left items.
        Table_Data(Left_Count + 1, 2) = Total_Amount

        Item_Amount = 0
        ' Both counters are reset so the right-hand pass starts from zero and does not inherit
        ' left-side values.
        Total_Amount = 0
        For i = 1 To Right_Count
            iRow = 0
            Table_Data(i, 4) = Right_Item_Array(i)
            sSql = "" & Table_Data(i, 4) & ""
            If Not Is_Null_Value(F_Year) Then sSql = sSql & "" & F_Year
            If Not Is_Null_Value(F_quarter) Then sSql = sSql & "" & F_quarter
            ADO_Rst = ADO_DB.QueryExt(sSql)
            Item_Amount = ADO_Rst.Fields("").Value
            If Is_Null_Value(Item_Amount) Then Item_Amount = 0
            Table_Data(i, 5) = Item_Amount
            ADO_Rst.Close()
        Next
        ADO_Rst = Nothing
        ADO_DB.DbDisconnect()

        For i = 1 To Right_Count
            Total_Amount = Total_Amount + Table_Data(i, 5)
        Next

        For i = 1 To Right_Count
            If Total_Amount * 1 = 0 Then
                Table_Data(i, 6) = 0
            Else
                Table_Data(i, 6) = Table_Data(i, 5) / Total_Amount
            End If
        Next
        Table_Data(Right_Count + 1, 4) = ""
        Table_Data(Right_Count + 1, 5) = Total_Amount

        Table_Data(Left_Count + 2, 1) = ""
        ' The difference row holds the right total minus the left total; 10000 against 8000 gives
        ' 2000.
        Table_Data(Left_Count + 2, 2) = Table_Data(Right_Count + 1, 5) - Table_Data(Left_Count + 1, 2)

        '------ dataGridView:Table Data ----------------
        Grid_Obj = Data_Table_Obj
        ' UBound on each dimension gives 6 columns and Row_Max rows, so row 0 and column 0 of the
        ' array are never displayed.
        Grid_Obj.ColumnCount = UBound(Table_Data, 2)
        Grid_Obj.RowCount = UBound(Table_Data, 1)
        Grid_Obj.Columns(0).Frozen = True
        Grid_Obj.Columns(0).Width = 60

        For i = 0 To Grid_Obj.RowCount - 1
            Grid_Obj.Rows(i).HeaderCell.Value = CStr(i)
            For j = 0 To Grid_Obj.ColumnCount - 1
                Cell_Value = Table_Data(i + 1, j + 1)
                ' Cells whose first two characters match these prefixes are replaced with the name
                ' returned by Item_Info.Get_Item_Name.
                If Left(Cell_Value, 2) = "" Or Left(Cell_Value, 2) = "" Then
                    Cell_Value = Item_Info.Get_Item_Name(Cell_Value)
                End If
                ' Columns 2 and 5 hold amounts with two decimals, and columns 3 and 6 hold
                ' percentages with four decimals; 0.25 shows as 25.0000%.
                Select Case j + 1
                    Case 2
                        Grid_Obj.Rows(i).Cells(j).Value = Format_Num(Cell_Value, 2)
                    Case 3
                        Grid_Obj.Rows(i).Cells(j).Value = FormatPercent(Cell_Value, 4)
                    Case 5
                        Grid_Obj.Rows(i).Cells(j).Value = Format_Num(Cell_Value, 2)
                    Case 6
                        Grid_Obj.Rows(i).Cells(j).Value = FormatPercent(Cell_Value, 4)
                    Case Else
                        Grid_Obj.Rows(i).Cells(j).Value = Cell_Value
                End Select
            Next
        Next

        DGV_Setting.DataGridViewFormatSetting(Data_Table_Obj, "", False, -1, "")

        Grid_Obj.TopLeftHeaderCell.Value = ""
        Grid_Obj.Columns(0).HeaderCell.Value = ""
        Grid_Obj.Columns(1).HeaderCell.Value = ""
        Grid_Obj.Columns(2).HeaderCell.Value = ""
        Grid_Obj.Columns(3).HeaderCell.Value = ""
        Grid_Obj.Columns(4).HeaderCell.Value = ""
        Grid_Obj.Columns(5).HeaderCell.Value = ""

        ' These widths replace the width of 60 set on column 0 before the cells were filled.
        Grid_Obj.RowHeadersWidth = 70
        Grid_Obj.Columns(0).Width = 85
        Grid_Obj.Columns(1).Width = 95
        Grid_Obj.Columns(2).Width = 90
        Grid_Obj.Columns(3).Width = 85
        Grid_Obj.Columns(4).Width = 95
        Grid_Obj.Columns(5).Width = 90

        Frm_Main.ProgressBar1.Value = 9

        obj = DGV_Setting
        ' The cell formatting is applied to grid columns 0 and 3, which hold the left and right
        ' item names.
        obj.Data_Table_Set_Format_CRB_For_Cell(Data_Table_Obj, "", 0, True)
        obj.Data_Table_Set_Format_CRB_For_Cell(Data_Table_Obj, "", 3, False)
        obj = Nothing

        Grid_Obj = Nothing

    End Sub

End Class
