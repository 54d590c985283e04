Partial Public Class Frm_Finance_Budget_Edit
    Inherits Form

    ''' <summary>
    ''' Returns True only once the record string has been handed to Save_Data without an exception.
    ''' Every failed check, and a No at the confirmation, leaves it at the False set at the start,
    ''' and so does an exception thrown by Save_Data.
    ''' </summary>
    Private Function save_data() As Boolean
        Dim sql_str As String
        Dim confirm_msg As String
        Dim start_date
        Dim end_date
        Dim item_code
        Dim start_value
        Dim type_1_checked
        Dim type_2_checked
        Dim type_3_checked
        Dim member_id
        Dim warn_value
        Dim refresh_amt_flag
        Dim is_enabled_flag
        Dim diff_value
        Dim creation_desc
        Dim sub_max_date
        Dim day_diff
        Dim record_id
        Dim budget_type
        Dim budgetInfo As clsBudgetInfo
        Dim parent_budget_info As clsBudgetInfo

        sql_str = ""
        save_data = False

        ' All inputs are copied into locals before any check runs. The checks and the record
        ' string below use these copies and do not read the controls again.
        start_date = dtp_start_date.Value
        end_date = txt_end_date.Text
        item_code = txt_item_code.Text
        start_value = modFunction.Get_TextBox_Value(txt_start_value)
        type_1_checked = rdo_budget_type_1.Checked
        type_2_checked = rdo_budget_type_2.Checked
        type_3_checked = rdo_budget_type_3.Checked
        member_id = cbo_member_id.Text
        warn_value = modFunction.Get_TextBox_Value(txt_warn_value)
        refresh_amt_flag = cbo_is_refresh_item_start_amt.Checked
        is_enabled_flag = chk_is_enabled.Checked

        ' The first tab is selected before validation, so a failing check's focus call runs with
        ' that tab showing.
        tab_main.SelectTab(0)

        If modFunction.Is_Empty_Value(item_code) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            txt_item_code.Text = ""
            txt_item_name.Focus()
            Exit Function
        End If

        ' end_date comes from a text box, so IsDate is checked before it reaches the period and
        ' parent-budget comparisons.
        If Not IsDate(end_date) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Function
        End If

        If modFunction.Is_Empty_Value(start_value) Then
            MsgBox("预算金额不能为空!", MsgBoxStyle.Exclamation, "系统提示")
            txt_start_value.Text = ""
            txt_start_value.Focus()

            Exit Function
        End If

        ' The amount must lie between 0 and 1e13. Check_Value_Range receives the text box itself
        ' and returns False to stop the save.
        If Not modFunction.Check_Value_Range(txt_start_value, 0.0, 10000000000000.0) Then
            Exit Function
        End If

        If modFunction.Is_Empty_Value(member_id) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            cbo_member_id.Text = ""
            cbo_member_id.Focus()
            cbo_member_id.DroppedDown = True
            Exit Function
        End If

        ' The family-member enabled check is skipped only when the chosen member equals
        ' budget_mode_f.
        If member_id <> budget_mode_f Then
            If Not modGlobal.g_member_info.isFamilyMemberEnabled(cbo_member_id, member_id, "") Then
                Exit Function
            End If
        End If

        ' diff_value is the amount checked against the parent budget. For a new budget it is the
        ' whole amount. In edit mode it is the new amount minus period_value_f, so changing 500 to
        ' 800 checks only 300.
        diff_value = start_value

        ' A non-empty type_id_f marks edit mode, and the same value becomes the record id below.
        If Not modFunction.Is_Empty_Value(type_id_f) Then
            '修改模式
            diff_value = diff_value - period_value_f
        Else
            '添加模式
            parent_budget_info = modGlobal.g_budget_info
            ' creation_desc joins the item name, the item code and the raw start date. It is the
            ' text the overlap check is given.
            creation_desc = modGlobal.g_item_info.Get_Item_Name(item_code) & "" & item_code & "" & start_date
            sub_max_date = parent_budget_info.Get_Custom_Budge_Sub_Max_Date(item_code)

            ' In add mode the parent budget must first be set for the item. If that fails, both
            ' item fields are cleared so another item has to be picked.
            If Not parent_budget_info.Set_Parent_bugdet_In_Curr(item_code) Then
                MsgBox("设置默认上级预算失败！请检查！", MsgBoxStyle.Exclamation, "")
                txt_item_code.Text = ""
                txt_item_name.Text = ""
                txt_item_name.Focus()
                Exit Function
            End If

            If parent_budget_info.Check_Record_Is_Overlap(creation_desc) Then
                txt_item_code.Text = ""
                txt_item_name.Text = ""
                txt_item_name.Focus()
                Exit Function
            End If

            ' When the item already has a latest sub-budget date, the new start must fall strictly
            ' after it. DateDiff counts the days from sub_max_date to start_date, so a start on
            ' that same day gives 0 and is refused.
            If Not modFunction.Is_Empty_Value(sub_max_date) Then
                day_diff = DateDiff(DateInterval.Day, sub_max_date, start_date)
                If day_diff * 1 <= 0 Then
                    MsgBox("" & sub_max_date & "", MsgBoxStyle.Exclamation, "")
                    dtp_start_date.Focus()
                    Exit Function
                End If
            End If

            ' The save stops here with no message from this method. Any message is left to
            ' Over_One_Budget_In_Same_Period.
            If parent_budget_info.Over_One_Budget_In_Same_Period(item_code, start_date, end_date) Then
                Exit Function
            End If

            parent_budget_info = Nothing
        End If

        ' This check runs in both modes with diff_value. The message text uses diff_sub_amt, which
        ' is read from g_budget_info after the call.
        If modGlobal.g_budget_info.Is_Budget_Over_Parent(item_code, diff_value, end_date) Then
            MsgBox("" & Format(modGlobal.g_budget_info.diff_sub_amt, "") & "", MsgBoxStyle.Exclamation, "")
            txt_start_value.Focus()
            Exit Function
        End If

        If Not modFunction.Is_Empty_Value(type_id_f) Then
            confirm_msg = ""
        Else
            confirm_msg = ""
        End If

        ' Nothing is written unless the user answers Yes.
        If MsgBox(confirm_msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
            Exit Function
        End If

        Try

            budgetInfo = modGlobal.g_budget_info

            If Not modFunction.Is_Empty_Value(type_id_f) Then
                ' Edit mode rewrites the row keyed by type_id_f. Add mode takes a fresh id from
                ' Get_New_Id.
                record_id = type_id_f
            Else
                record_id = budgetInfo.Get_New_Id()
            End If

            ' Type 1 is tested first, then type 3. Any other state, including no radio button
            ' checked, gets the third status text.
            If type_1_checked Then
                budget_type = "待审核"
            ElseIf type_3_checked Then
                budget_type = "未审核"
            Else
                budget_type = "已审核"
            End If

            ' The record is one pipe-joined string of 15 fields, positions 0 to 14. LookData reads
            ' them back by position (2 item code, 3 amount, 4 status text, 5 date, 7 member id),
            ' so the order here must match FieldsBudget.
            sql_str = record_id & "|"
            sql_str &= modGlobal.g_item_info.Get_Item_Name(item_code) & "" & item_code & "" & modFunction.Format_Value(start_date, "") & "|"
            sql_str &= item_code & "|"
            sql_str &= start_value & "|"
            sql_str &= budget_type & "|"
            sql_str &= modFunction.Format_Value(start_date, "") & "|"
            sql_str &= modFunction.Format_Value(end_date, "") & "|"
            sql_str &= modGlobal.g_member_info.Get_Member_Id(member_id) & "|"
            sql_str &= warn_value & "|"
            sql_str &= refresh_amt_flag & "|"
            ' This field is stored inverted: a checked box writes False and an unchecked one
            ' writes True. LookData undoes this for field 10.
            sql_str &= IIf(is_enabled_flag, False, True) & "|"
            ' The last four fields repeat the same pair twice, the login user and then the current
            ' time, in both add and edit mode.
            sql_str &= modGlobal.g_login_user & "|"
            sql_str &= modFunction.Get_Time_String(Now) & "|"
            sql_str &= modGlobal.g_login_user & "|"
            sql_str &= modFunction.Get_Time_String(Now)

            budgetInfo.Save_Data(TableBudget, KeyBudget, FieldsBudget, sql_str, record_id, "", "", True)
            budgetInfo = Nothing

            save_data = True

            ' After a successful save only the amount box is cleared, and all other inputs keep
            ' their values.
            clean_up_field()

        Catch ex As Exception
            MsgBox("保存数据有误:" & ex.Message, MsgBoxStyle.Exclamation, "系统提示")
        End Try
    End Function

    Private Sub clean_up_field()
        txt_start_value.Text = ""
    End Sub
End Class
