' Builds the filter for the holiday list and opens the holiday edit form for adding or changing a
' record. Get_listview1_items_sql turns the query controls into a SQL where-clause, and
' set_query_cnd_to_init_state resets those controls to the values that the builder treats as "no
' condition". Open_Modify_Form passes the selected row's id to Frm_Holiday_Edit. Open_Add_Form
' runs environment, registration and permission checks, then fills the edit form's fields from
' either today's date or a supplied date before showing it.
Partial Public Class Frm_Holiday_Setting_Mgr
    Inherits System.Windows.Forms.Form
    '根据条件查询
    Private Function Get_listview1_items_sql() As String
        Dim bFlag As Boolean
        Dim tmpSql As Object
        Dim holName_val As Object
        Dim holType_val As Object
        Dim startMonth_val As Object
        Dim isRest_val As Object
        Dim startDate_val As Object
        Dim isNongli_val As Object
        Dim holMemo_val As Object
        Dim who_val As Object

        holName_val = Get_Ctrl_Value(Me.Text_HolName)
        holType_val = Me.cbHoliday_Type.Text
        startMonth_val = Me.numStartMonth.Value
        isRest_val = Me.cbIsRestDay.Text
        startDate_val = Me.numStartDate.Value
        isNongli_val = Me.cbIsNongli.Text
        holMemo_val = Get_Ctrl_Value(Me.Text_HolMemo)
        who_val = Me.cbWho.Text

        ' Each condition below is appended with a trailing " and ", so the clause is always left
        ' with exactly five surplus characters to strip at the end.
        tmpSql = ""

        If Not IsNullOrEmptyValue(holName_val) Then
            tmpSql &= Build_Sql_Cnd("HolName", holName_val) & " and "
        End If

        If Not IsNullOrEmptyValue(holType_val) Then
            ' "全部" (all) adds the always-true "(1=1)" instead of a type condition, so every type
            ' matches.
            If holType_val = "全部" Then
                tmpSql &= "(1=1) and "
            Else
                tmpSql &= "HolType='" & Replace(holType_val, "'", "''") & "'"
                tmpSql &= " and "
            End If
        End If

        If Not IsNullOrEmptyValue(who_val) Then
            ' Only the text before the first "(" is matched. For example, "abc(x)" becomes "abc".
            who_val = Strings.Left(who_val, InStr(who_val, "(") - 1)
            tmpSql &= "Who='" & Replace(who_val, "'", "''") & "' and "
        End If

        ' A month of 0 means no month filter. A month of 5 appends "(StartMonth=5 or EndMonth=5)
        ' and ", matching holidays that start or end in that month.
        If startMonth_val <> 0 Then
            tmpSql &= "(StartMonth=" & startMonth_val & " or "
            tmpSql &= "EndMonth=" & startMonth_val & ") and "
        End If

        If Not IsNullOrEmptyValue(isRest_val) Then
            If isRest_val = "休息日" Then
                bFlag = True
            Else
                bFlag = False
            End If
            ' Concatenating the Boolean writes the text True or False into the SQL. Any choice
            ' other than "休息日" becomes False.
            tmpSql &= "IsRestDay=" & bFlag & " and "
        End If

        ' As with the month, a day value of 0 means the day is not filtered.
        If startDate_val <> 0 Then
            tmpSql &= "StartDate=" & startDate_val & " and "
        End If

        If Not IsNullOrEmptyValue(isNongli_val) Then
            If isNongli_val = "农历" Then
                bFlag = True
            Else
                bFlag = False
            End If
            tmpSql &= "IsNongli=" & bFlag & " and "
        End If

        If Not IsNullOrEmptyValue(holMemo_val) Then
            tmpSql &= Build_Sql_Cnd("HolMemo", holMemo_val) & " and "
        End If

        ' With no conditions the result stays empty, so the caller's query gets no where-clause.
        If Not IsNullOrEmptyValue(tmpSql) Then
            ' This removes the final " and ". For example, "HolType='阳历' and " becomes " where
            ' HolType='阳历'".
            tmpSql = Strings.Left(tmpSql, Len(tmpSql) - 5)
            tmpSql = " where " & tmpSql
        End If

        Get_listview1_items_sql = tmpSql
    End Function

    '清除之前的查询条件
    Private Sub set_query_cnd_to_init_state()
        ' Empty texts and zero numbers are exactly the states that Get_listview1_items_sql skips.
        Me.Text_HolName.Text = ""
        Me.cbHoliday_Type.Text = ""
        Me.cbWho.Text = ""
        Me.numStartMonth.Value = 0
        Me.numStartDate.Value = 0
        Me.cbIsRestDay.Text = ""
        Me.cbIsNongli.Text = ""
        Me.Text_HolMemo.Text = ""
    End Sub

    Public Sub Open_Modify_Form()
        Dim tmpListview As System.Windows.Forms.DataGridView
        Try
            tmpListview = Me.listview1

            If (tmpListview.SelectedRows.Count) < 1 Then
                MsgBox("请先选择要修改的记录！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If

            ' The first cell of the first selected row is taken as the record id. This form is
            ' passed as the edit form's parent.
            Frm_Holiday_Edit.Holiday_Id = tmpListview.SelectedRows.Item(0).Cells.Item(0).Value
            Frm_Holiday_Edit.My_Parent_Form = Me
            Frm_Holiday_Edit.Show()

            tmpListview = Nothing
        Catch ex As Exception
            MsgBox("Open_Modify_Form()出错，错误信息：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

    '点增加按钮事件
    '根据isNongli的值来判断是农历新增还是阳历新增
    Public Sub Open_Add_Form(ByVal tmpParentForm As System.Windows.Forms.Form, _
          Optional ByVal isOpenFromMainForm As Boolean = True, Optional ByVal tmpBirthdayDate As Date = #12:00:00 AM#, _
          Optional ByVal isNongli As Boolean = False, Optional ByVal isRunYue As Boolean = False, Optional ByVal strHolName As String = "")
        Dim t_lunMonth As Integer
        Dim t_lunDay As Integer
        Dim t_lunYear As Integer

        Try
            ' The checks run in order: environment, then registration, then user permission. The
            ' first failure stops the add, and an environment failure also exits the software.
            If Not Is_Software_Valid() Then
                MsgBox("软件运行环境校验失败，程序将退出！", MsgBoxStyle.Exclamation, "!")
                Exit_Software()
                Exit Sub
            End If

            '检查是否获得了权限，如果没有，弹出提示信息
            If Not SysVar_HuangLi.MyRegInfo.Product_Is_Registration() Then
                MsgBox("本软件尚未注册，请注册后再使用此功能！", MsgBoxStyle.Exclamation, "!")
                Exit Sub
            End If

            If Not SysVar_HuangLi.MyUserRight.User_Cmd_Operation_Allowed(Me.GetType().Name, Me.Name) Then
                MsgBox("您没有权限进行此项操作", MsgBoxStyle.Exclamation, "!")
                Exit Sub
            End If

            With Frm_Holiday_Edit
                ' An empty Holiday_Id marks the edit form as adding a new record.
                .Holiday_Id = ""
                .strHolName = strHolName
                .isRunYue = isRunYue '判断农历添加阳历时设置是否闰月

                ' When opened from the main form, it calls DataViewTable first and then defaults
                ' to a solar statutory holiday dated today.
                If isOpenFromMainForm = True Then
                    Call DataViewTable()
                    .My_Parent_Form = tmpParentForm
                    .nupMonth = Month(Today)
                    .nupDay = Microsoft.VisualBasic.DateAndTime.Day(Today)
                    .strHolCategory = "法定节假日"
                    .strHolType = "阳历"
                    .holStartYear = Year(Today)
                    .isIncludeSYear = False
                Else
                    ' Otherwise the form has no parent and the record is a personal anniversary,
                    ' either lunar or solar depending on isNongli.
                    .My_Parent_Form = Nothing
                    .strHolCategory = "个人纪念日"
                    If isNongli Then
                        .strHolType = "农历"
                    Else
                        .strHolType = "阳历"
                    End If

                    If IsDate(tmpBirthdayDate) Then
                        t_lunYear = Year(tmpBirthdayDate)
                        t_lunMonth = Month(tmpBirthdayDate)
                        t_lunDay = Microsoft.VisualBasic.DateAndTime.Day(tmpBirthdayDate)
                        If isNongli Then
                            ' For a lunar date, only the year is replaced, by the value lunMon
                            ' returns. The month and day come from tmpBirthdayDate unchanged.
                            t_lunYear = SysVar_HuangLi.MyclsHL.lunMon(t_lunYear, t_lunMonth, t_lunDay, True)
                        End If
                        .holStartYear = t_lunYear
                        .nupMonth = t_lunMonth
                        .nupDay = t_lunDay
                        ' isIncludeSYear is set True only in this branch, where a start year has
                        ' been supplied.
                        .isIncludeSYear = True
                    End If
                End If
            End With

            ' The form is shown only after all of its fields have been set.
            Frm_Holiday_Edit.Show()

        Catch ex As Exception
            MsgBox("Open_Add_Form()执行出错，错误信息：" & ex.Message, MsgBoxStyle.Exclamation, "!")
        End Try
    End Sub

End Class
