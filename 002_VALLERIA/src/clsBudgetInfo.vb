''' <summary>
''' Budget checks over Table_BudgetInfo; results of the checks are left in the public fields below
''' for callers to read.
''' </summary>
Public Class clsBudgetInfo
    Inherits clsDatabaseLink
    Public diff_sub_amt
    Public Curr_Sub_Accu_amt
    Public Curr_Sub_Budget_amt
    Public Curr_Sub_Over_Budget_amt
    Public Curr_Sub_Over_Budget_amt_Proportion
    Public Curr_Sub_Budget_Period
    Public Curr_Sub_Budget_Start_Date
    Public Curr_Sub_Budget_End_Date
    Public Is_Warning_Flag
    Public get_curr_parent_s_date
    Public get_curr_parent_period
    Public get_curr_obj_cd

    Public Function Get_New_Id() As String

        Dim New_Id As String
        Dim Sql As String

        Dim temp_num As Integer

        Sql = "SELECT Max(AutoId)+1 From Table_BudgetInfo"

        Sql = Sql & " where (ISNULL(ID))"

        myrs = QueryExt(Sql)

        If myrs.EOF OrElse IsDBNull(myrs.Fields(0).Value) Then

            temp_num = 1

        Else

            temp_num = myrs.Fields(0).Value + 1

        End If

        ' IDs are "BG" followed by the number, so a temp_num of 7 gives "BG7".
        New_Id = "BG" & temp_num

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

        Return New_Id

    End Function

    Public Function Check_Record_Is_Overlap(ByVal Budget_Name) As Boolean
        Dim Sql

        Check_Record_Is_Overlap = False

        ' An empty name never counts as a duplicate and skips the query.
        If Is_Null_Or_Empty(Budget_Name) Then

            Exit Function

        End If

        Sql = "select * from Table_BudgetInfo where (Field_Name = '" & Sql_Text(Budget_Name) & "')"

        myrs = QueryExt(Sql)

        If Not (myrs.EOF) And (Not myrs.BOF) Then

            MsgBox("重名的预算项目", vbExclamation + vbOKOnly, "更新项目名称重名")

            Check_Record_Is_Overlap = True

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Function

    Public Function Is_Budget_Over_Parent(ByVal item_no As Object, ByVal bamt As System.Object, ByVal end_d As Object) As Boolean

        Dim Sql As String
        Dim Sum_amt As Object

        Dim split_par As String

        Dim cat_code() As Object
        Dim parent_cat As Object

        Dim diff_rst_amt

        Sum_amt = 0

        ' Missing, non-numeric or non-date input is reported as not over the parent.
        If Is_Null_Or_Empty(item_no) Or Is_Null_Or_Empty(bamt) Or Is_Null_Or_Empty(end_d) Then

            Is_Budget_Over_Parent = False

            Exit Function

        End If

        If Not IsNumeric(bamt) Then

            Is_Budget_Over_Parent = False

            Exit Function

        End If

        If Not IsDate(end_d) Then

            Is_Budget_Over_Parent = False

            Exit Function

        End If

        split_par = InfoReader.GetInfo("L01", "P01", "P02", item_no)

        cat_code = Split(split_par, "-")

        ' The parent category is the third dash-separated part; fewer than three parts make this
        ' index throw.
        parent_cat = cat_code(2)

        Sql = "select budget_amt from Table_BudgetInfo"

        Sql = Sql & " where (parent_id = '" & Sql_Text(parent_cat) & "') AND ((""" & Date_Str_Format(end_d, "yyyy-mm-dd") & """ <= End_dt) OR ISNULL(End_dt))"

        myrs = QueryExt(Sql)

        Do While Not myrs.EOF

            Sum_amt = Sum_amt + myrs.Fields("budget_amt").Value

            myrs.MoveNext()

        Loop

        Sql = "select top 1 * from Table_BudgetInfo where item_id = '" & Sql_Text(parent_cat) & "' AND ((""" & Date_Str_Format(end_d, "yyyy-mm-dd") & """ <= End_dt) OR ISNULL(End_dt)) order by start_dt desc"

        myrs = QueryExt(Sql)

        If myrs.EOF Then

            Is_Budget_Over_Parent = False

        Else

            ' The parent's remaining amount is its budget minus every sibling budget still running
            ' at end_d; for a parent of 1000 with siblings totalling 600, 400 remains and a bamt
            ' of 500 returns True.
            diff_rst_amt = myrs.Fields("budget_amt").Value - Sum_amt

            ' Multiplying by 1 makes both Variant values compare as numbers even when they arrive
            ' as text.
            If bamt * 1 <= diff_rst_amt * 1 Then

                Is_Budget_Over_Parent = False

            Else

                Is_Budget_Over_Parent = True

                ' Set only when the budget is over, so after a False result it still holds an
                ' earlier value.
                diff_sub_amt = diff_rst_amt

            End If

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Function

    Public Function Get_Custom_Budge_Sub_Max_Date(ByVal item_id)

        Dim Sql

        Sql = "select max(end_d) from main_cmn_16 where item_id = '" & Sql_Text(item_id) & "';"

        myrs = QueryExt(Sql)

        If myrs.EOF Then

            Get_Custom_Budge_Sub_Max_Date = ""

        Else

            Get_Custom_Budge_Sub_Max_Date = myrs.Fields("max(end_d)").Value

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Function

    Public Function Over_One_Budget_In_Same_Period(ByVal item_id, ByVal start_d, ByVal end_d) As Boolean

        Dim Sql
        Dim End_Date_Proportion
        Dim Start_Date_Proportion

        Over_One_Budget_In_Same_Period = False

        If Is_Null_Or_Empty(item_id) Or Is_Null_Or_Empty(end_d) Then

            Exit Function

        End If

        If Not IsDate(end_d) Then

            Exit Function

        End If

        myrs = New ADODB.Recordset

        Sql = "select start_dt,end_dt from Table_BudgetInfo where item_id= '" & Sql_Text(item_id) & "' order by start_dt asc"

        myrs = QueryExt(Sql)

        If Not myrs.EOF Then

            End_Date_Proportion = DateDiff(DateInterval.Day, CDate(end_d), CDate(myrs.Fields("end_dt").Value))

            ' start_d is not checked above, so it must convert with CDate or this line throws.
            Start_Date_Proportion = DateDiff(DateInterval.Day, CDate(start_d), CDate(myrs.Fields("start_dt").Value))

            ' True only when the new period covers the earliest stored period, i.e. it starts on
            ' or before that period's start and ends on or after its end; later rows are not
            ' compared.
            If Not ((End_Date_Proportion > 0) Or (Start_Date_Proportion < 0)) Then

                MsgBox("入账记录会存在定时导入跨期问题！" & vbCrLf & "假设跨期现象不成立，则不会将日期自动向旁边期移动，如是会将日期在相邻月份中移动！", vbExclamation + vbOKOnly, "提示")

                Over_One_Budget_In_Same_Period = True

            End If

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Function

    Public Function Set_Parent_bugdet_In_Curr(ByVal item_id) As Boolean

        Dim Sql
        Dim split_par As String

        Dim cat_code() As Object
        Dim parent_cat As Object

        Dim start_dt1
        Dim parent_start_date
        Dim parent_period
        Dim parent_obj_cd
        Dim top_cat
        Dim cat_start_dt

        Dim diff_rst_amt

        If Is_Null_Or_Empty(item_id) Then

            Set_Parent_bugdet_In_Curr = False

            Exit Function

        End If

        ' A two-character id is treated as top level and returns True without a lookup, leaving
        ' the get_curr_* fields unchanged.
        If Len(item_id) = 2 Then

            Set_Parent_bugdet_In_Curr = True

            Exit Function

        End If

        split_par = InfoReader.GetInfo("L01", "P01", "P02", item_id)

        cat_code = Split(split_par, "-")

        parent_cat = cat_code(2)

        myrs = New ADODB.Recordset

        Sql = "select * from Table_BudgetInfo where (item_id='" & Sql_Text(parent_cat) & "')"

        myrs = QueryExt(Sql)

        If myrs.EOF Then

            Set_Parent_bugdet_In_Curr = False

        Else

            start_dt1 = myrs.Fields("start_d").Value

            parent_start_date = myrs.Fields("start_dt").Value

            parent_period = myrs.Fields("period").Value

            parent_obj_cd = myrs.Fields("item_id").Value

            top_cat = Left(item_id, 2)

            Sql = "select * from Table_cat where (cat='" & Sql_Text(top_cat) & "')"

            myrs = QueryExt(Sql)

            If myrs.EOF Then

                Set_Parent_bugdet_In_Curr = False

            Else

                cat_start_dt = myrs.Fields("start_dt").Value

                diff_rst_amt = DateDiff(DateInterval.Day, CDate(start_dt1), CDate(cat_start_dt))

                ' The parent's start_d must fall on the same day as its top category's start_dt;
                ' only then are the get_curr_* fields filled.
                If diff_rst_amt <> 0 Then

                    Set_Parent_bugdet_In_Curr = False

                Else

                    Set_Parent_bugdet_In_Curr = True

                    get_curr_parent_s_date = parent_start_date

                    get_curr_parent_period = parent_period

                    get_curr_obj_cd = parent_obj_cd

                End If

            End If

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Function


    Public Sub Check_Input_Amt_bugdet(ByVal item_id, ByVal Table_Name, ByVal Field_Name, ByVal c_date)

        Dim Sql
        Dim item_last_start_d
        Dim item_last_end_d
        Dim Cmd_rst As ADODB.Recordset
        Dim accu_amt
        Dim temp_d As Integer

        If Is_Null_Or_Empty(item_id) Or Is_Null_Or_Empty(Table_Name) Or Is_Null_Or_Empty(Field_Name) Or Not IsDate(c_date) Then

            Curr_Sub_Accu_amt = 0

            Exit Sub

        End If

        accu_amt = 0

        Sql = "select top 1 * from Table_BudgetInfo where item_id='" & Sql_Text(item_id) & "' AND ((""" & Date_Str_Format(c_date, "yyyy-mm-dd") & """ <= End_dt) Or (ISNULL(End_dt))) AND ((""" & Date_Str_Format(c_date, "yyyy-mm-dd") & """ >= start_dt) Or (ISNULL(start_dt))) order by start_dt desc"

        myrs = QueryExt(Sql)

        If myrs.EOF Then

            Curr_Sub_Accu_amt = 0

        Else

            Cmd_rst = myrs

            item_last_start_d = Cmd_rst.Fields("start_dt").Value

            item_last_end_d = Cmd_rst.Fields("end_dt").Value

            Curr_Sub_Budget_amt = Cmd_rst.Fields("budget_amt").Value

            If IsNumeric(Curr_Sub_Budget_amt) Then

                ' Turns numeric text into a number so the subtraction and ratio below are
                ' arithmetic.
                Curr_Sub_Budget_amt = Curr_Sub_Budget_amt * 1

            End If

            Curr_Sub_Budget_Period = Cmd_rst.Fields("period").Value

            Curr_Sub_Budget_Start_Date = Cmd_rst.Fields("start_dt").Value

            Curr_Sub_Budget_End_Date = Cmd_rst.Fields("end_dt").Value

            Is_Warning_Flag = Cmd_rst.Fields("is_warning_flag").Value

            ' A negative difference means c_date falls before the period end, so spending is
            ' summed only up to c_date; for a period of days 1 to 30 and c_date on day 10, amounts
            ' from day 1 to day 10 are counted. A budget with no end date is summed up to c_date too.
            If IsDBNull(item_last_end_d) Then item_last_end_d = c_date
            temp_d = DateDiff(DateInterval.Day, CDate(item_last_end_d), CDate(c_date))

            Cmd_rst = Nothing

            If temp_d * 1 < 0 Then

                item_last_end_d = c_date

            End If

            Sql = "select sum(amt) as accu_amt from " & Sql_Name(Table_Name) & " where (item_id='" & Sql_Text(item_id) & "') and (" & Sql_Name(Field_Name) & " >= """ & Date_Str_Format(item_last_start_d, "yyyy-mm-dd") & """)"

            Sql = Sql & " and (" & Sql_Name(Field_Name) & " <= """ & Date_Str_Format(item_last_end_d, "yyyy-mm-dd") & """)"

            myrs = QueryExt(Sql)

            accu_amt = myrs.Fields("accu_amt").Value

            Curr_Sub_Accu_amt = accu_amt

            ' A sum over no matching rows is Null, so the over amount and ratio keep the values
            ' left by an earlier call.
            If IsNumeric(accu_amt) Then

                Curr_Sub_Over_Budget_amt = accu_amt - Curr_Sub_Budget_amt

            End If

            If IsNumeric(Curr_Sub_Over_Budget_amt) And IsNumeric(Curr_Sub_Budget_amt) Then

                ' Over amount divided by budget; 1200 spent on a budget of 1000 gives 200 over and
                ' a ratio of 0.2.
                Curr_Sub_Over_Budget_amt_Proportion = Curr_Sub_Over_Budget_amt / Curr_Sub_Budget_amt

            End If

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Sub
    Public Sub Not_Hit_Over_Budget(ByVal item_id, ByVal Warning_Flag, ByVal c_date)

        Dim Sql
        Dim Cmd_rst As ADODB.Recordset

        If Is_Null_Or_Empty(item_id) Or Not IsDate(c_date) Then

            Exit Sub

        End If

        Sql = "select * from table_budgetinfo where item_id='" & Sql_Text(item_id) & "' and (start_dt <= #"

        Sql = Sql & c_date & "#) and (""" & Date_Str_Format(c_date, "yyyy-mm-dd") & """ <= end_dt)"

        myrs = QueryExt(Sql)

        If Not myrs.EOF Then

            Cmd_rst = myrs

            ' Writes back through the recordset, so QueryExt must return an updatable one; only
            ' the first matching row changes.
            Cmd_rst.Fields("is_warning_flag").Value = Warning_Flag

            Cmd_rst.Update()

            Cmd_rst = Nothing

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Sub
    Public Sub Clear_Budget_Warning()

        Dim Sql
        Dim str_d As Object
        Dim x_d1 As Object
        Dim str_d_1 As Object
        Dim str_d_2 As Object

        Dim diff_d As Integer
        Dim diff_d_1 As Integer
        Dim diff_d_2 As Integer

        Dim sqlarray(4) As String

        sqlarray(0) = "select Curr_Sub_Budget_End_Date from table_budgetinfo where is_warning_flag = '1' and (start_dt <= """

        sqlarray(1) = Date_Str_Format(Today, "yyyy-mm-dd")

        sqlarray(2) = """) and (Curr_Sub_Budget_End_Date >= """

        sqlarray(3) = Date_Str_Format(Today, "yyyy-mm-dd")

        sqlarray(4) = """)"

        Sql = String.Concat(sqlarray)

        myrs = QueryExt(Sql)

        If Not myrs.EOF Then

            str_d = myrs.Fields("Curr_Sub_Budget_End_Date").Value

            x_d1 = str_d

            str_d_1 = DateAdd(DateInterval.Day, -1, CDate(str_d))

            str_d_2 = DateAdd(DateInterval.Day, -2, CDate(str_d))

            diff_d = DateDiff(DateInterval.Day, CDate(x_d1), Today)

            diff_d_1 = DateDiff(DateInterval.Day, CDate(str_d_1), Today)

            diff_d_2 = DateDiff(DateInterval.Day, CDate(str_d_2), Today)

            ' True when today is the end date or one or two days before it; every row sharing that
            ' end date then gets flag '2'.
            If diff_d = 0 Or diff_d_1 = 0 Or diff_d_2 = 0 Then

                Sql = "update table_budgetinfo set is_warning_flag='2' where Curr_Sub_Budget_End_Date = """ & Date_Str_Format(str_d, "yyyy-mm-dd") & """"

                SqlExt(Sql)

                Exit Sub

            End If

        End If

        myrs.Close()

        myrs = Nothing

        DbDisconnect()

    End Sub
    Public Function Operate_Allowed(ByVal id, ByVal id_1) As Boolean

        Dim Field_Te_Allow As Boolean
        Dim Field_Te_Allow_1 As Boolean

        ' Both ids are checked on their own and an empty id is skipped; with both empty the
        ' operation is allowed.
        Operate_Allowed = True

        If Not Is_Null_Or_Empty(id) Then

            Field_Te_Allow = Get_DataBase_Value_String_Function("Table_PerssionSet", "AccountingState", "User", id)

            If Not Field_Te_Allow Then

                MsgBox("非本人或有权限用户不能删除!", vbExclamation + vbOKOnly, "提示[不能删除]")

                Operate_Allowed = False

                ' The first refusal returns at once, so id_1 is not checked and only one message
                ' appears.
                Exit Function

            End If

        End If

        If Not Is_Null_Or_Empty(id_1) Then

            Field_Te_Allow_1 = Get_DataBase_Value_String_Function("Table_PerssionSet", "AccountingState", "User", id_1)

            If Not Field_Te_Allow_1 Then

                MsgBox("非本人或有权限用户不能删除!", vbExclamation + vbOKOnly, "提示[不能删除]")

                Operate_Allowed = False

            End If

        End If

    End Function

    Private Shared Function Sql_Text(ByVal value As Object) As String

        ' Doubles single quotes for a quoted SQL literal; appending "" turns Nothing into an empty
        ' string.
        Return Replace(value & "", "'", "''")

    End Function

    Private Shared Function Sql_Name(ByVal value As Object) As String

        Dim name As String = Trim(value & "")

        ' One pair of outer brackets is dropped before quoting, so "[amt]" and "amt" both give
        ' "[amt]".
        If name.StartsWith("[") And name.EndsWith("]") And name.Length >= 2 Then
            name = name.Substring(1, name.Length - 2)
        End If

        ' Doubling "]" keeps it inside the name; "a]b" becomes "[a]]b]".
        Return "[" & Replace(name, "]", "]]") & "]"

    End Function
End Class
