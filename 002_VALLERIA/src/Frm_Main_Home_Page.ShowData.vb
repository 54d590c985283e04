' Fills the home page with asset, debt and income/payout figures, then builds the arrays that hold
' those figures. Show_Data first reads balances from the shared g_Finance_Analysis object into
' labels. It then runs six single-value queries on g_Db for the current year, month and day, and
' shows each income, payout and their difference. It closes the recordset and connection, then
' calls Set_Total_Amount, List_From_database and List_From_database_remove. Finally it fills
' arr_Asset, arr_Debt and arr_Total by reading numbers back from the label text. Any exception
' closes open database objects and shows a message box.
Partial Public Class Frm_Main_Home_Page
    Inherits Form

    Public Sub Show_Data()
        Dim sql1 As String = ""
        Dim sql2 As String = ""
        Dim strsql As String
        Dim year_Amount1 As Double
        Dim year_Amount2 As Double
        Dim year_Balance As Double
        Dim month_Amount1 As Double
        Dim month_Amount2 As Double
        Dim month_Balance As Double
        Dim day_Amount1 As Double
        Dim day_Amount2 As Double
        Dim day_Balance As Double
        Dim fixed_Save As Object
        Dim other_Save As Object
        Dim obj_Year1 As Object
        Dim obj_Year2 As Object
        Dim obj_Month2 As Object
        Dim obj_Month1 As Object
        Dim obj_Day2 As Object
        Dim obj_Day1 As Object
        Dim obj_Finance As clsFinanceStateAnalysis
        ' Marks whether queries have started, so the Catch block disconnects only when a
        ' connection may be open.
        Dim db_Open As Boolean = False
        Try
            ' The progress bar on Frm_Main only ever shows 1 or 10; it is made visible here and
            ' hidden once the queries finish.
            Frm_Main.tspb_Progress.Minimum = 1
            Frm_Main.tspb_Progress.Maximum = 10
            Frm_Main.tspb_Progress.Visible = True
            Frm_Main.tspb_Progress.Value = 1

            obj_Finance = g_Finance_Analysis
            ' The results are not returned by this call; they are read back from the object's
            ' properties below.
            obj_Finance.Get_Finance_Analysis_Asset_Debt_Data(sql1, sql2, 1)
            lbl_FixedLive.Text = Format_Amount(obj_Finance.Live_Save, 2)
            lbl_FixedOwe.Text = Format_Amount(obj_Finance.Possess_Owe, 2)
            lbl_FixedBook.Text = Format_Amount(obj_Finance.Fixed_Book_Value, 2)
            lbl_FixedCash.Text = Format_Amount(obj_Finance.Cash, 2)
            lbl_FixedSum.Text = Format_Amount(obj_Finance.Asset_Sum, 2)
            ' Usable assets are cash plus Live_Save; for example, 100 + 250 shows 350.
            lblCanUseAssets.Text = Format_Amount(obj_Finance.Cash + obj_Finance.Live_Save, 2)
            lbl_NetFixed.Text = Format_Amount(obj_Finance.Net_Asset, 2)
            lbl_DebtBank.Text = Format_Amount(obj_Finance.Owe_Bank, 2)
            lbl_DebtCard.Text = Format_Amount(obj_Finance.Owe_Credit_Card, 2)
            lbl_DebtCash.Text = Format_Amount(obj_Finance.Owe_Cash, 2)
            lbl_DebtSum.Text = Format_Amount(obj_Finance.Debt_Sum, 2)

            fixed_Save = obj_Finance.Fixed_Save
            other_Save = obj_Finance.Other_Save
            ' A non-numeric value such as a database Null counts as 0, so the sum below cannot
            ' fail on it.
            If Not IsNumeric(fixed_Save) Then
                fixed_Save = 0
            End If
            If Not IsNumeric(other_Save) Then
                other_Save = 0
            End If
            ' The label shows Other_Save plus Fixed_Save; for example, 300 + 200 shows 500.
            other_Save = other_Save + fixed_Save
            lbl_FixedOtherSave.Text = Format_Amount(other_Save, 2)
            ' Clears only this local reference; g_Finance_Analysis still holds the object.
            obj_Finance = Nothing

            year_Amount2 = 0
            year_Amount1 = 0
            strsql = Decoder.GetString(584054) & Year(Today)
            g_Rs = Nothing
            ' Set before the first query, so a failure inside QueryExt still triggers the
            ' disconnect in Catch.
            db_Open = True
            g_Rs = g_Db.QueryExt(strsql)
            ' Only the first field of the first row is read. An empty result or a non-numeric
            ' value leaves the amount at 0.
            If Not g_Rs.EOF Then
                obj_Year1 = g_Rs.Fields(0).Value
                If IsNumeric(obj_Year1) Then
                    year_Amount1 = CDbl(obj_Year1)
                End If
            End If

            strsql = Decoder.GetString(584198) & Year(Today)
            g_Rs = g_Db.QueryExt(strsql)
            If Not g_Rs.EOF Then
                obj_Year2 = g_Rs.Fields(0).Value
                If IsNumeric(obj_Year2) Then
                    year_Amount2 = CDbl(obj_Year2)
                End If
            End If
            ' Net equals income minus payout; for example, 5000 − 3200 gives 1800.
            year_Balance = year_Amount1 - year_Amount2
            lbl_Payout.Text = Format_Amount(year_Amount2, 2)
            lbl_Income.Text = Format_Amount(year_Amount1, 2)
            lbl_NetAmt.Text = Format_Amount(year_Balance, 2)

            month_Amount2 = 0
            month_Amount1 = 0
            ' The month query text adds the current month after the year. Here the first query
            ' fills the payout amount and the second fills income, the reverse of the year order.
            strsql = Decoder.GetString(584342) & Year(Today) & Decoder.GetString(584486) & Month(Today)
            g_Rs = g_Db.QueryExt(strsql)
            If Not g_Rs.EOF Then
                obj_Month2 = g_Rs.Fields(0).Value
                If IsNumeric(obj_Month2) Then
                    month_Amount2 = CDbl(obj_Month2)
                End If
            End If

            strsql = Decoder.GetString(584538) & Year(Today) & Decoder.GetString(584682) & Month(Today)
            g_Rs = g_Db.QueryExt(strsql)
            If Not g_Rs.EOF Then
                obj_Month1 = g_Rs.Fields(0).Value
                If IsNumeric(obj_Month1) Then
                    month_Amount1 = CDbl(obj_Month1)
                End If
            End If
            month_Balance = month_Amount1 - month_Amount2
            lbl_PayoutM.Text = Format_Amount(month_Amount2, 2)
            lbl_IncomeM.Text = Format_Amount(month_Amount1, 2)
            lbl_NetAmtM.Text = Format_Amount(month_Balance, 2)

            day_Amount2 = 0
            day_Amount1 = 0
            ' The day queries add the year, month and day of Today in that order.
            strsql = Decoder.GetString(584734) & Year(Today) & Decoder.GetString(584878) & Month(Today) & Decoder.GetString(584930) & DateAndTime.Day(Today)
            g_Rs = g_Db.QueryExt(strsql)
            If Not g_Rs.EOF Then
                obj_Day2 = g_Rs.Fields(0).Value
                If IsNumeric(obj_Day2) Then
                    day_Amount2 = CDbl(obj_Day2)
                End If
            End If

            strsql = Decoder.GetString(584978) & Year(Today) & Decoder.GetString(585122) & Month(Today) & Decoder.GetString(585174) & DateAndTime.Day(Today)
            g_Rs = g_Db.QueryExt(strsql)
            If Not g_Rs.EOF Then
                obj_Day1 = g_Rs.Fields(0).Value
                If IsNumeric(obj_Day1) Then
                    day_Amount1 = CDbl(obj_Day1)
                End If
            End If
            day_Balance = day_Amount1 - day_Amount2
            lbl_PayoutD.Text = Format_Amount(day_Amount2, 2)
            lbl_IncomeD.Text = Format_Amount(day_Amount1, 2)
            lbl_NetAmtD.Text = Format_Amount(day_Balance, 2)

            ' g_Rs is reassigned by each query, so it is closed once here after the last one.
            ' Clearing db_Open stops Catch from disconnecting a second time.
            g_Rs.Close()
            g_Rs = Nothing
            g_Db.DbDisconnect()
            db_Open = False

            Call Set_Total_Amount()

            Frm_Main.tspb_Progress.Value = 10
            Frm_Main.tspb_Progress.Visible = False
            Frm_Main.tspb_Progress.Value = 1

            Call List_From_database()
            Call List_From_database_remove()

            ' arr_Asset has five rows and two columns: column 0 holds a caption and column 1 holds
            ' the amount.
            arr_Asset = New Object(4, 1) {}
            arr_Asset(0, 0) = Decoder.GetString(585222)
            arr_Asset(1, 0) = Decoder.GetString(585234)
            arr_Asset(2, 0) = Decoder.GetString(585256)
            arr_Asset(3, 0) = Decoder.GetString(585276)
            arr_Asset(4, 0) = Decoder.GetString(585302)
            With Me
                ' Multiplying the label text by 1 converts it to a number through late binding.
                ' Text that does not convert raises an exception, which the Catch block handles.
                arr_Asset(0, 1) = .lbl_FixedCash.Text * 1
                arr_Asset(1, 1) = .lbl_FixedOwe.Text * 1
                arr_Asset(2, 1) = .lbl_FixedLive.Text * 1
                arr_Asset(3, 1) = .lbl_FixedOtherSave.Text * 1
                arr_Asset(4, 1) = .lbl_FixedBook.Text * 1
            End With

            ' arr_Debt uses the same layout with three rows: bank, card and cash debt.
            arr_Debt = New Object(2, 1) {}
            arr_Debt(0, 0) = Decoder.GetString(585314)
            arr_Debt(1, 0) = Decoder.GetString(585336)
            arr_Debt(2, 0) = Decoder.GetString(585352)
            With Me
                arr_Debt(0, 1) = .lbl_DebtBank.Text * 1
                arr_Debt(1, 1) = .lbl_DebtCard.Text * 1
                arr_Debt(2, 1) = .lbl_DebtCash.Text * 1
            End With

            ' arr_Total holds the asset sum at index 0 and the debt sum at index 1.
            arr_Total = New Object(1) {}
            With Me
                arr_Total(0) = .lbl_FixedSum.Text * 1
                arr_Total(1) = .lbl_DebtSum.Text * 1
            End With

            tabFinanceHome.SelectTab(0)
        Catch ex As Exception
            ' Cleanup runs only if querying had begun; g_Rs may already be Nothing if the failure
            ' came before a recordset was assigned.
            If db_Open Then
                If g_Rs IsNot Nothing Then
                    g_Rs.Close()
                    g_Rs = Nothing
                End If
                g_Db.DbDisconnect()
            End If
            ' The message text is a fixed prefix followed by the exception's message.
            MsgBox(Decoder.GetString(585374) & ex.Message, MsgBoxStyle.Exclamation, Decoder.GetString(585410))
        End Try
    End Sub

End Class
