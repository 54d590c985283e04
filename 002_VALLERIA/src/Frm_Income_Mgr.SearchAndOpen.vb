' Builds the SQL WHERE clause for searching income records from this form's filter controls, and
' opens the income edit form to add or change a record. MakeWhereClause reads each search control
' and turns every filled-in one into a bracketed condition ending in AND, then trims the last AND
' and prefixes Where. Open_Modify_Form and Open_Add_Form both give Frm_Income_Edit an IncomeId and
' a parent form before showing it through myOpenForm. Clear_search_Criteria_Value resets the
' controls that MakeWhereClause reads.
Imports System.Data.OleDb
Imports System.Data.Common


Partial Public Class Frm_Income_Mgr
    Inherits Form


#Region "搜尋條件表函數 -- MakeWhereClause"
    Private Function MakeWhereClause() As String
        Dim Str_WhereClause As String
        Dim Str_Income_Num As String
        Dim Str_Income_Date_Start As String
        Dim Str_Income_Date_End As String
        Dim Str_Income_Amount As String
        Dim Str_Income_From_Corp As String
        Dim Str_Income_Memo As String
        Dim Str_Income_Item As String
        Dim Str_Income_Category As String
        Dim Str_Income_Member As String
        Dim Str_Income_Remark As String
        Dim ckbUseDateRange_Checked As Boolean
        Dim ckbSearchMode_Checked As Boolean
        Dim Int_Days As Integer

        Str_Income_Date_Start = dtRecDateFrom.Value
        Str_Income_Date_End = dtRecDateTo.Value
        Str_Income_Num = Get_Safe_Text(TextBox2)
        Str_Income_Amount = Get_Safe_Text(TextBox1)
        Str_Income_From_Corp = Get_Safe_Text(cb_Statistic_Type)
        Str_Income_Memo = Get_Safe_Text(t_SearchName)
        Str_Income_Item = t_Oper_DeptID.Text
        Str_Income_Category = tb_RecordCount.Text
        Str_Income_Member = cb_stock_class.Text
        Str_Income_Remark = Get_Safe_Text(t_Oper_ID)

        ckbUseDateRange_Checked = CheckBox1.Checked
        ckbSearchMode_Checked = CheckBox2.Checked

        Str_WhereClause = ""
        MakeWhereClause = ""

        If ckbUseDateRange_Checked Then
            ' DateDiff counts from end to start, so the result is start minus end; e.g. start 1
            ' March and end 31 March gives -30 and the filter is added, while a start after the
            ' end gives a positive count and drops the date filter entirely.
            Int_Days = CInt(DateDiff(DateInterval.Day, CDate(Str_Income_Date_End), CDate(Str_Income_Date_Start)))
            If Int_Days * 1 <= 0 Then
                ' Both bounds are inclusive, and the dates are compared as yyyy-MM-dd text.
                Str_WhereClause = Str_WhereClause & "(Income_Date >= '" & Format_Date_Text(Str_Income_Date_Start, "yyyy-MM-dd") & "' AND Income_Date <= '" & Format_Date_Text(Str_Income_Date_End, "yyyy-MM-dd") & "') AND "
            End If
        End If

        ' TextBox2 gives the upper bound and TextBox1 the lower bound on 合计金额; non-numeric input
        ' is silently ignored, and a number is inserted without quotes.
        If IsNumeric(Str_Income_Num) Then
            Str_WhereClause = Str_WhereClause & "(合计金额 <= " & Str_Income_Num & ") AND "
        End If

        If IsNumeric(Str_Income_Amount) Then
            Str_WhereClause = Str_WhereClause & "(合计金额 >= " & Str_Income_Amount & ") AND "
        End If

        If Not Is_Empty_Text(Str_Income_From_Corp) Then
            Str_WhereClause &= Make_Like_String("收入来源", Str_Income_From_Corp) & " AND "
        End If

        If Not Is_Empty_Text(Str_Income_Memo) Then
            Str_WhereClause &= Make_Like_String("项目", Str_Income_Memo) & " AND "
        End If

        ' This text is not read through Get_Safe_Text, so quotes are doubled here and it is not
        ' trimmed. With CheckBox2 ticked, 5101 matches every 科目编号 starting with 5101; otherwise it
        ' matches only 5101 exactly.
        If Not Is_Empty_Text(Str_Income_Category) Then
            If ckbSearchMode_Checked Then
                Str_WhereClause = Str_WhereClause & "(科目编号 like '" & Replace(Str_Income_Category, "'", "''") & "%') AND "
            Else
                Str_WhereClause = Str_WhereClause & "(科目编号 = '" & Replace(Str_Income_Category, "'", "''") & "') AND "
            End If
        End If

        If Not Is_Empty_Text(Str_Income_Member) Then
            Str_WhereClause &= "(Member_Id = '" & MyMemberData.Get_Member_Id(Str_Income_Member) & "') AND "
        End If

        If Not Is_Empty_Text(Str_Income_Remark) Then
            Str_WhereClause &= Make_Like_String("Remark", Str_Income_Remark) & " AND "
        End If

        ' Every fragment ends in the five characters " AND ", so cutting five leaves e.g. " Where
        ' (合计金额 >= 100)" when only TextBox1 holds 100.
        If Not Is_Empty_Text(Str_WhereClause) Then
            Str_WhereClause = Strings.Left(Str_WhereClause, Len(Str_WhereClause) - 5)
            Str_WhereClause = " Where " & Str_WhereClause
        End If

        Return (Str_WhereClause)


    End Function
#End Region

#Region "打開修改畫面 --Open_Modify_Form()"
    Sub Open_Modify_Form()

        Try

            Dim dt As DataGridView = Me.dgData

            ' Only the first selected row is used, and its first cell is taken as the income id.
            If dt.SelectedRows.Count < 1 Then
                MsgBox("请先选择要修改的收入记录!", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If
            Frm_Income_Edit.IncomeId = dt.SelectedRows(0).Cells(0).Value

            ' The parent here is always this form, while Open_Add_Form lets the caller choose it.
            Frm_Income_Edit.MyParentForm = Me

            myOpenForm(Frm_Income_Edit)

            dt = Nothing
        Catch ex As Exception
            MsgBox("打開修改收入單表單出錯:" & ex.Message, MsgBoxStyle.Exclamation, "出錯")

        End Try

    End Sub
#End Region
#Region "打開增加畫面 --Open_Add_Form()"
    Sub Open_Add_Form(ByVal tmpParentForm As Form)


        Try
            Dim Check_point As Boolean


            ' The database check runs before the permission check; if it fails, Handle_DB_Error
            ' also closes the main form.
            Check_point = Not DB_Is_Ready()
            If Check_point = True Then
                MsgBox("資料庫 出錯，目前不能執行添加動作", MsgBoxStyle.Exclamation, "注意")
                Handle_DB_Error()
                Exit Sub
            End If

            ' Permission is looked up by the add toolbar item's name together with this form's
            ' name.
            Check_point = Not MyLoginUser.User_Cmd_Operation_Allowed(ts_Add_Income_rec.Name, Me.Name)
            If Check_point = True Then
                MsgBox("權限不夠,目前不能執行添加動作", MsgBoxStyle.Exclamation, "注意")
                Exit Sub
            End If

            DataViewTable()

            ' An empty IncomeId separates this path from Open_Modify_Form, which passes the
            ' selected row's id.
            Frm_Income_Edit.IncomeId = ""

            Frm_Income_Edit.MyParentForm = tmpParentForm

            myOpenForm(Frm_Income_Edit)


        Catch ex As Exception
            MsgBox("打開增加進貨單畫面失敗:" & ex.Message, MsgBoxStyle.Exclamation, "出錯")
            Exit Sub
        End Try
    End Sub

#End Region

#Region "清除搜尋條件的值 --Clear_search_Criteria_Value()"
    Private Sub Clear_search_Criteria_Value()

        With Me
            ' The default window is the three months up to today, but CheckBox1 is cleared, so the
            ' dates only filter once it is ticked again.
            .dtRecDateFrom.Value = DateAdd(DateInterval.Month, -3, Today)
            .dtRecDateTo.Value = Today
            .CheckBox1.Checked = False
            .TextBox2.Text = ""
            .TextBox1.Text = ""
            .cb_Statistic_Type.Text = ""
            .t_SearchName.Text = ""
            .tb_RecordCount.Text = ""
            .t_Oper_DeptID.Text = ""
            .CheckBox2.Checked = False
            .cb_stock_class.Text = ""
            .t_Oper_ID.Text = ""
        End With

    End Sub

#End Region

    Private MyMemberData As clsFamilyMember = FamilyMember
    Private MyLoginUser As clsUserInfo = UserInfo

    ''' <summary>
    ''' Trims the text and doubles each single quote, e.g. Joe's becomes Joe''s, so the value can
    ''' sit inside a quoted SQL literal.
    ''' </summary>
    Private Function Get_Safe_Text(ByVal ctrl As Control) As String
        Return Replace(Trim(ctrl.Text), "'", "''")
    End Function

    ''' <summary>
    ''' Wraps the value in % on both sides for a substring match, e.g. ("项目", "rent") gives (项目 like
    ''' '%rent%'); the value is inserted as given, and every caller passes text already run through
    ''' Get_Safe_Text.
    ''' </summary>
    Private Function Make_Like_String(ByVal fieldName As String, ByVal value As String) As String
        Return "(" & fieldName & " like '%" & value & "%')"
    End Function

    Private Sub myOpenForm(ByVal frm As Form)
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
    End Sub

    ''' <summary>
    ''' A database that is not ready closes Frm_Main, not just this form.
    ''' </summary>
    Private Sub Handle_DB_Error()
        Frm_Main.Close()
    End Sub

End Class
