' Checks the expense-plan entry form field by field and, if every check passes and the user
' confirms, saves a new plan record. The checks run in a fixed order and stop at the first
' failure, which shows a warning, moves focus to the offending control and returns False. The
' repeat frequency is turned into a term string, and that term sets the longest allowed span
' between start and end dates. The saved values are joined with "|" in the same order as a
' matching column list. After saving, the form is cleared and the default instance of
' Frm_ShouZhiPlan_Mgr reloads its data.
Partial Public Class Frm_ShouZhiPlan_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the save runs. It returns False on any validation failure, when the
    ''' user answers No, or when an exception is raised before pass is set.
    ''' </summary>
    Private Function Check_And_Save_Plan() As Boolean
        Dim pass As Boolean = False
        Dim _str As String = ""
        Dim _message As String
        Dim lSQL As String
        Dim _from_date As Object
        Dim _to_date As Object
        Dim _sType As Object
        Dim _amount As Object
        Dim _max_day As Double = 365
        Dim _over As Boolean
        Dim _custom_days As Object
        Dim _term As Object
        Dim _term_num As Double
        Dim _plan_no As Object
        Dim _cycle As Object
        Dim arr() ''数组
        Dim _item As Object
        Dim _price As Object
        Dim _category As Object
        Dim _source As Object
        Dim _member As Object
        Dim _account As Object
        Dim new_id As Object
        Dim planInfo As clsShouZhiPlanInfo
        Dim f As Frm_ShouZhiPlan_Mgr = Nothing

        lSQL = ""
        pass = False

        '支出类型
        _sType = AppModules.AppFunctions.CleanControlText(txtProject)
        _item = txtSubjectId.Text
        '经费金额
        _amount = AppModules.AppFunctions.CleanControlText(txtAmt)
        _price = AppModules.AppFunctions.CleanControlText(txtAmount)
        _category = AppModules.AppFunctions.CleanControlText(txtUnit)
        _source = AppModules.AppFunctions.CleanControlText(txtOccurSource)
        _member = AppModules.AppFunctions.CleanControlText(txtFamilyMember)
        _account = txtAccountNo.Text

        '一次性计划：终止日期与开始日期相同
        If txtOccurFreq.Text = "一次性" Then
            ' A one-time plan has its end date forced to its start date before the dates are read,
            ' so its span is zero days.
            dtpEndDate.Value = dtpStartDate.Value
        End If

        _plan_no = AppModules.AppFunctions.CleanControlText(txtPlanName)
        _cycle = txtOccurFreq.Text
        _custom_days = nudCustomDay.Value

        '计划开始日期
        _from_date = dtpStartDate.Value
        '计划终止日期
        _to_date = dtpEndDate.Value

        ' Each frequency label maps to a number followed by a one-character unit, 天 for days or 月
        ' for months. Custom frequency uses the spinner value, so 45 gives "45天". An unknown label
        ' gives "0天", which is then treated as the shortest day term.
        Select Case _cycle
            Case "每天"
                _term = "1天"
            Case "每两天"
                _term = "2天"
            Case "每三天"
                _term = "3天"
            Case "每周"
                _term = "7天"
            Case "每十天"
                _term = "10天"
            Case "每半月"
                _term = "15天"
            Case "每二十天"
                _term = "20天"
            Case "每月"
                _term = "1月"
            Case "每两月"
                _term = "2月"
            Case "每季度"
                _term = "3月"
            Case "每四月"
                _term = "4月"
            Case "每半年"
                _term = "6月"
            Case "每年"
                _term = "12月"
            Case "每两年"
                _term = "24月"
            Case "每三年"
                _term = "36月"
            Case "每五年"
                _term = "60月"
            Case "每十年"
                _term = "120月"
            Case "自定义天数"
                _term = _custom_days & "天"
            Case Else
                _term = "0天"
        End Select

        '计划终止日期不能早于计划开始日期
        If DateDiff(DateInterval.Day, CDate(_from_date), CDate(_to_date)) < 0 Then
            MsgBox("计划终止日期不能早于计划开始日期。", MsgBoxStyle.Exclamation, "警告")
            dtpEndDate.Focus()
            Exit Function
        End If

        '计划终止日期不能早于今天
        If DateDiff(DateInterval.Day, Today, CDate(_to_date)) < 0 Then
            MsgBox("计划终止日期不能早于今天。", MsgBoxStyle.Exclamation, "警告")
            dtpEndDate.Focus()
            Exit Function
        End If

        '按周期确定计划的最长期限
        _term_num = CDbl(Mid(CStr(_term), 1, Len(_term) - 1))
        _over = False
        _max_day = 0
        _str = ""

        ' For day terms the limit is in days and grows with the interval. For example, weekly (7)
        ' falls in the 15-or-less band, so the limit is 730 days and an 800-day span is rejected.
        ' A custom term of 100 days gets 7300.
        If InStr(CStr(_term), "天") > 0 Then
            If _term_num <= 5 Then
                _str = "计划的起止时间不能超过1年。"
                _max_day = 365
            ElseIf _term_num <= 15 Then
                _str = "计划的起止时间不能超过2年。"
                _max_day = 730
            ElseIf _term_num <= 20 Then
                _str = "计划的起止时间不能超过5年。"
                _max_day = 1825
            ElseIf _term_num <= 30 Then
                _str = "计划的起止时间不能超过10年。"
                _max_day = 3650
            ElseIf _term_num <= 1825 Then
                _str = "计划的起止时间不能超过20年。"
                _max_day = 7300
            Else
                _str = "计划的起止时间不能超过50年。"
                _max_day = 18250
            End If
            _over = DateDiff(DateInterval.Day, CDate(_from_date), CDate(_to_date)) > _max_day
        Else
            ' For month terms _max_day holds months, not days, and is compared with the month
            ' count from copyDatedif. Quarterly (3) allows 120 months, yearly (12) allows 240, and
            ' every ten years (120) allows 600.
            If _term_num <= 3 Then
                _str = "计划的起止时间不能超过10年。"
                _max_day = 120
            ElseIf _term_num <= 60 Then
                _str = "计划的起止时间不能超过20年。"
                _max_day = 240
            Else
                _str = "计划的起止时间不能超过50年。"
                _max_day = 600
            End If
            _over = SharedState.GlobalDefinitions.HuangLi.copyDatedif(CDate(_from_date), CDate(_to_date), "m") > _max_day
        End If

        If _over Then
            MsgBox(_str, MsgBoxStyle.Exclamation, "警告")
            dtpEndDate.Focus()
            Exit Function
        End If

        '支出项目不能空
        If AppModules.AppFunctions.IsEmptyOrDbNull(_item) Then
            MsgBox("请填写支出项目。", MsgBoxStyle.Exclamation, "警告")
            txtSubjectId.Text = ""
            txtSubject.Focus()
            Exit Function
        End If

        '支出类型不能空
        If AppModules.AppFunctions.IsEmptyOrDbNull(_sType) Then
            MsgBox("请填写支出类型。", MsgBoxStyle.Exclamation, "警告")
            txtProject.Text = ""
            txtProject.Focus()
            txtProject.DroppedDown = True
            Exit Function
        End If

        '经费金额
        If AppModules.AppFunctions.IsEmptyOrDbNull(_amount) Then
            MsgBox("经费金额不能是空。", MsgBoxStyle.Exclamation, "警告")
            txtAmt.Text = ""
            txtAmt.Focus()
            Exit Function
        End If
        ' A value outside 0 to 1e13 exits without a message from this method. The item-based limit
        ' check below also exits with only a focus change.
        If Not AppModules.AppFunctions.ValidateNumericInput(txtAmt, 0, 10000000000000.0) Then
            Exit Function
        End If
        If AppModules.AppFunctions.IsAmountOverLimit(_item, _amount) Then
            txtAmt.Focus()
            Exit Function
        End If

        '单价
        If AppModules.AppFunctions.IsEmptyOrDbNull(_price) Then
            MsgBox("请填写单价。", MsgBoxStyle.Exclamation, "警告")
            txtAmount.Text = ""
            txtAmount.Focus()
            Exit Function
        End If
        If Not AppModules.AppFunctions.ValidateNumericInput(txtAmount, 0, 10000000000000.0) Then
            Exit Function
        End If

        ' Calc_Amount runs only after both numbers have passed their checks. The fields are read
        ' again inside the Try, so the saved values are whatever the controls hold after this
        ' call.
        Calc_Amount

        '支出类别
        If AppModules.AppFunctions.IsEmptyOrDbNull(_category) Then
            MsgBox("请选择支出类别。", MsgBoxStyle.Exclamation, "警告")
            txtUnit.Text = ""
            txtUnit.Focus()
            txtUnit.DroppedDown = True
            Exit Function
        End If

        '经费来源
        If AppModules.AppFunctions.IsEmptyOrDbNull(_source) Then
            MsgBox("请选择经费来源。", MsgBoxStyle.Exclamation, "警告")
            txtOccurSource.Text = ""
            txtOccurSource.Focus()
            txtOccurSource.DroppedDown = True
            Exit Function
        End If

        '经办人
        If AppModules.AppFunctions.IsEmptyOrDbNull(_member) Then
            MsgBox("请选择经办人。", MsgBoxStyle.Exclamation, "警告")
            txtFamilyMember.Text = ""
            txtFamilyMember.Focus()
            txtFamilyMember.DroppedDown = True
            Exit Function
        End If

        '计划编号
        If AppModules.AppFunctions.IsEmptyOrDbNull(_plan_no) Then
            MsgBox("请填写计划编号。", MsgBoxStyle.Exclamation, "警告")
            txtPlanName.Focus()
            Exit Function
        End If
        If Len(_plan_no) > 100 Then
            MsgBox("计划编号不能超过100个字符。", MsgBoxStyle.Exclamation, "警告")
            txtPlanName.Text = ""
            txtPlanName.Focus()
            Exit Function
        End If
        ' The plan number must not already exist in the database, so saving the same number twice
        ' is refused here rather than at save time.
        If SharedState.GlobalDefinitions.ShouZhiPlanInfo.IsExist_In_Db(CStr(_plan_no)) Then
            MsgBox("该计划编号已经存在，请重新填写。", MsgBoxStyle.Exclamation, "警告")
            txtPlanName.Text = ""
            txtPlanName.Focus()
            Exit Function
        End If

        _message = "确定要保存本支出计划吗？"
        ' Answering No returns False and leaves every field as entered.
        If MsgBox(_message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "确认") = MsgBoxResult.No Then
            Exit Function
        End If

        '保存记录
        Try
            planInfo = SharedState.GlobalDefinitions.ShouZhiPlanInfo
            ' The new id is both the first stored value and the key passed to Save_Data.
            new_id = planInfo.Get_New_Id()

            ' Despite its name, lSQL is a "|"-joined list of values. Its order must match the
            ' column list passed to Save_Data field for field, so adding a field means changing
            ' both.
            lSQL = new_id & "|"
            lSQL &= AppModules.AppFunctions.FormatDateByPattern(CStr(_from_date), "yyyy-MM-dd") & "|"
            lSQL &= AppModules.AppFunctions.FormatDateByPattern(CStr(_to_date), "yyyy-MM-dd") & "|"
            lSQL &= _plan_no & "|"
            lSQL &= _term & "|"

            ' Fields are re-read after validation so that changes made by Calc_Amount are saved.
            _sType = AppModules.AppFunctions.CleanControlText(txtProject)
            _item = txtSubjectId.Text
            _amount = AppModules.AppFunctions.CleanControlText(txtAmt)
            _price = AppModules.AppFunctions.CleanControlText(txtAmount)
            _category = AppModules.AppFunctions.CleanControlText(txtUnit)
            _source = AppModules.AppFunctions.CleanControlText(txtOccurSource)
            _member = AppModules.AppFunctions.CleanControlText(txtFamilyMember)

            lSQL &= _sType & "|"
            lSQL &= _item & "|"
            lSQL &= _amount & "|"
            lSQL &= _price & "|"
            lSQL &= _category & "|"
            lSQL &= _source & "|"
            ' The member's display text is stored as a member id obtained by looking it up.
            lSQL &= SharedState.GlobalDefinitions.FamilyMember.Get_Member_Id(_member) & "|"

            ' A non-empty account value is split on "|". Its third part is looked up to get an
            ' account id. If it has fewer than three parts, the index error falls to the Catch
            ' below. An empty account is stored unchanged.
            If Not AppModules.AppFunctions.IsEmptyOrDbNull(_account) Then
                arr = Split(CStr(_account), "|")
                _account = arr(2)
                _account = SharedState.GlobalDefinitions.BankSaveInfo.Get_Account_Id(_account)
            End If
            lSQL &= _account & "|"

            '录入人
            lSQL &= SharedState.GlobalDefinitions.LoginName & "|"
            lSQL &= AppModules.AppFunctions.FormatDateTimeValue(Now) & "|"
            '修改人
            lSQL &= SharedState.GlobalDefinitions.LoginName & "|"
            lSQL &= AppModules.AppFunctions.FormatDateTimeValue(Now)

            ' The first two arguments are action labels written with the record. The new id is
            ' passed again as the record key.
            planInfo.Save_Data("计划申请", "申请添加", "PlanId|StartDate|EndDate|PlanNo|Term|ZhiChuType|ItemName|Amount|Price|Category|Source|MemberId|AccountId|Inputer|InputDate|Modifier|ModifyDate", lSQL, CStr(new_id), "", "")
            planInfo = Nothing

            pass = True

            ' The form is cleared only after Save_Data returns, so a failed save keeps the user's
            ' input.
            Clear_Form

            ' The manager form's default instance rebuilds its table before redisplaying it, so
            ' the new plan shows up in its list.
            f = My.Forms.Frm_ShouZhiPlan_Mgr
            f.DataViewTable()
            f.Show_Data()
            f = Nothing

        Catch ex As Exception
            ' Any exception in the save block is shown with its message instead of being raised.
            ' The method returns False if the exception happens before pass is set.
            MsgBox("本计划(单)保存时失败，失败原因:" & ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try

        Return pass

    End Function

End Class
