''' <summary>
''' Computes fixed-asset data: new asset numbers, accumulated depreciation and the scrapping status
''' of an asset. Get_New_No forms a date-and-category prefix and numbers the asset by counting the
''' existing ids that share that prefix. A_D_Sel and A_D_Sel_From_Custom_Date turn dates into a
''' number of elapsed months capped at the useful life, then pass it to one of three private helpers
''' chosen by the method name. Invalid or null input yields 0 or an empty string rather than an
''' error.
''' </summary>
Public Class clsFixedAssetsInfo
    Inherits clsDatabaseLink

    Function Get_New_No(ByVal Category_No, ByVal acquire_date) As String
        Dim No, Y, M, D, Temp_NewNo
        Dim SqlStr
        Dim Max_No As Integer

        If IsNull(Category_No) Or IsNull(acquire_date) Or Not IsDate(acquire_date) Then
            Get_New_No = ""
            Exit Function
        End If
        Y = Year(CDate(acquire_date))
        M = Format(Month(CDate(acquire_date)), "00")
        D = Format(DateAndTime.Day(CDate(acquire_date)), "00")
        Temp_NewNo = Y & M & D
        ' Pads a single-digit category to two digits, so category 3 becomes "03" and 12 stays
        ' "12", keeping the prefix length fixed.
        If Category_No * 1 < 10 Then
            Category_No = "0" & Category_No
        End If

        No = Temp_NewNo & Category_No
        ' Counts existing Fixed_Id values that start with the yyyyMMdd plus category prefix; with
        ' 4 matches the new suffix is 5, appended without padding.
        SqlStr = "select count(*) from (select Fixed_Id, Category_Id as Category_No from M_Fixed_Assets) where Fixed_Id like '"
        SqlStr = SqlStr & "" & No & "%'"
        SqlStr = SqlStr & " and Category_No >=0 "
        Rs = QueryExt(SqlStr)
        If Rs.EOF Then
            Max_No = 1
        Else
            Max_No = Rs.Fields(0).Value + 1
        End If
        Get_New_No = No & "" & Max_No
        Rs.Close()
        Rs = Nothing
        ' The connection is closed after every successful lookup.
        DbDisconnect()
    End Function
    '*****************************************************'
    '***********************固定资产折旧方法相关函数开始'	

    '平均年限法'
    Private Function SLN_Fun(ByVal Cost, ByVal Salvage, ByVal life, ByVal Times)

        ' SLN returns the depreciation for one period, so multiplying by Times gives the total to
        ' date. For example, cost 1200, salvage 0, life 12 and Times 3 gives 100 × 3 = 300.
        SLN_Fun = SLN(Cost, Salvage, life) * Times
    End Function
    '年数总和法'
    Private Function SYD_Fun(ByVal Cost, ByVal Salvage, ByVal life, ByVal Times)
        Dim iTimes, TempData, SYD_Sum
        SYD_Sum = 0
        ' Accumulates SYD for periods 1 through Times; when Times is 0 the loop does not run and
        ' the result is 0.
        For iTimes = 1 To Times
            SYD_Sum = SYD_Sum + SYD(Cost, Salvage, life, iTimes)
        Next
        TempData = SYD_Sum
        SYD_Fun = TempData
    End Function
    '双倍余额递减法'
    Private Function DDB_Fun(ByVal Cost, ByVal Salvage, ByVal life, ByVal Times)
        Dim iTimes, TempData, DDB_Sum
        DDB_Sum = 0
        ' Sums DDB period by period, because DDB returns only a single period's amount.
        For iTimes = 1 To Times
            DDB_Sum = DDB_Sum + DDB(Cost, Salvage, life, iTimes)
        Next
        TempData = DDB_Sum
        DDB_Fun = TempData
    End Function
    '作法名称对应的函数返回结果'
    Function A_D_Sel(ByVal Cost, ByVal Salvage, ByVal life, ByVal acquire_date, ByVal scrap_date, ByVal way_name_no)
        Dim Times, Cal_Scrap_Date
        Dim Scrap_Time As Integer
        A_D_Sel = 0
        If IsNull(Cost) Or IsNull(Salvage) Or IsNull(life) Or IsNull(acquire_date) Or IsNull(way_name_no) Then
            Exit Function
        End If
        If Not IsNumeric(Cost) Or Not IsNumeric(Salvage) Or Not IsNumeric(life) Or Not IsDate(acquire_date) Then
            Exit Function
        End If
        '计算残存年月''
        Times = DateTools.copyDatedif(acquire_date, Today, "m")
        If Cost * 1 < 0 Or Salvage * 1 < 0 Or life * 1 < 0 Or Times * 1 < 0 Then
            Exit Function
        End If
        life = life * 1

        If Times * 1 > life * 1 Then
            Times = life
        End If
        ' A valid scrap_date replaces the capped count. A scrap date after the computed end of
        ' life uses the full life; an earlier one counts up to the scrap date only.
        If IsDate(scrap_date) Then
            Cal_Scrap_Date = DateAdd(DateInterval.Month, life, acquire_date)
            Scrap_Time = DateDiff(DateInterval.Day, Cal_Scrap_Date, scrap_date)
            If Scrap_Time * 1 > 0 Then
                Times = life
            Else
                Times = DateTools.copyDatedif(acquire_date, scrap_date, "m")
            End If
        End If
        ' Any method name other than the three listed here yields 0.
        Select Case way_name_no
            Case "平均年限法"
                A_D_Sel = SLN_Fun(Cost, Salvage, life, Times)
            Case "年数总和法"
                A_D_Sel = SYD_Fun(Cost, Salvage, life, Times)
            Case "双倍余额递减法"
                A_D_Sel = DDB_Fun(Cost, Salvage, life, Times)
            Case Else
                A_D_Sel = 0
        End Select
    End Function
    '分自定义时间和不自定义时间两种情况
    Function A_D_Sel_From_Custom_Date(ByVal Cost, ByVal Salvage, ByVal life, ByVal acquire_date, ByVal Custom_Date, ByVal scrap_date, ByVal way_name_no)
        Dim Cal_Scrap_Date, Temp_Date
        Dim Scrap_Time As Integer, OverLife As Integer
        A_D_Sel_From_Custom_Date = 0
        If IsNull(Cost) Or IsNull(Salvage) Or IsNull(life) Or IsNull(acquire_date) Or IsNull(way_name_no) Then
            Exit Function
        End If
        If Not IsNumeric(Cost) Or Not IsNumeric(Salvage) Or Not IsNumeric(life) Or Not IsDate(acquire_date) Then
            Exit Function
        End If
        ' Works like A_D_Sel but measures up to Custom_Date instead of today.
        Temp_Date = DateTools.copyDatedif(acquire_date, Custom_Date, "m")
        If Cost < 0 Or Salvage < 0 Or life < 0 Or Temp_Date < 0 Then
            Exit Function
        End If
        life = life * 1
        If Temp_Date > life Then
            Temp_Date = life
        End If
        If IsDate(scrap_date) Then
            Cal_Scrap_Date = DateAdd(DateInterval.Month, life, acquire_date)
            OverLife = DateDiff(DateInterval.Day, Custom_Date, scrap_date)
            ' If the asset was scrapped before Custom_Date, Custom_Date is moved back to the scrap
            ' date so that months after scrapping are not depreciated. For example, with life 36,
            ' scrapped at month 10 and Custom_Date at month 20, the count is 10.
            If OverLife >= 0 Then
                Scrap_Time = DateDiff(DateInterval.Day, Cal_Scrap_Date, Custom_Date)
            Else
                Scrap_Time = DateDiff(DateInterval.Day, Cal_Scrap_Date, scrap_date)
                Custom_Date = scrap_date
            End If
            If Scrap_Time * 1 > 0 Then
                Temp_Date = life
            Else
                Temp_Date = DateTools.copyDatedif(acquire_date, Custom_Date, "m")
            End If
        End If
        Select Case way_name_no
            Case "平均年限法"
                A_D_Sel_From_Custom_Date = SLN_Fun(Cost, Salvage, life, Temp_Date)
            Case "年数总和法"
                A_D_Sel_From_Custom_Date = SYD_Fun(Cost, Salvage, life, Temp_Date)
            Case "双倍余额递减法"
                A_D_Sel_From_Custom_Date = DDB_Fun(Cost, Salvage, life, Temp_Date)
            Case Else
                A_D_Sel_From_Custom_Date = 0
        End Select
    End Function
    Function Get_Fixed_Situation(ByVal life, ByVal acquire_date, ByVal scrap_date)
        '通过固定资产的使用年限（月为单位）和购进时间，判□通过现在的时间，已经进入了报废期限'
        Dim Temp_Date
        Dim Times_Y
        Get_Fixed_Situation = 0
        If IsNull(life) Or IsNull(acquire_date) Then
            Exit Function
        End If
        If Not IsNumeric(life) Or Not IsDate(acquire_date) Then '非法时间，不予显示''
            Exit Function
        End If
        If life <= 0 Then
            Exit Function
        End If
        ' End of life is acquire_date plus life months; Times_Y is zero or positive once today has
        ' reached it.
        Temp_Date = DateAdd(DateInterval.Month, life, acquire_date)
        Times_Y = DateDiff(DateInterval.Day, Temp_Date, Today)

        ' A recorded scrap date takes priority over the end-of-life check. The result is
        ' "已进入报废期限！" (scrap period entered), "已超过报废年限！" (service life exceeded), an empty string,
        ' or 0 for invalid input.
        If IsDate(scrap_date) And Not IsNull(scrap_date) Then
            Get_Fixed_Situation = "已进入报废期限！"
        ElseIf Times_Y * 1 >= 0 Then
            Get_Fixed_Situation = "已超过报废年限！"
        Else
            Get_Fixed_Situation = ""
        End If
    End Function
    '******************************************************************'
    Public Function Operate_Allowed(ByVal id, ByVal id_1) As Boolean
        Dim Old_Res, New_Res As Boolean
        Operate_Allowed = True
        '************************************************************************************
        If Not IsNull(id) Then
            Old_Res = Check_Record("", "", "", id)
            If Not Old_Res Then
                MsgBox("", vbOKOnly + vbExclamation + vbDefaultButton1, "")
                Operate_Allowed = False
                Exit Function
            End If
        End If
        If Not IsNull(id_1) Then
            New_Res = Check_Record("", "", "", id_1)
            If Not New_Res Then
                ' The message reads "编号已经存在！" (the number already exists), shown under a "警告"
                ' (warning) title.
                MsgBox("编号已经存在！", vbOKOnly + vbExclamation + vbDefaultButton1, "警告")
                Operate_Allowed = False
            End If
        End If
    End Function
End Class
