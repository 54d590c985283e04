Partial Public Class Frm_Payout_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Non-empty means an existing record is being edited: pay_edit then uses this value as the
    ''' record id and asks the modify confirmation; when it is empty, a new id comes from
    ''' Get_New_Id.
    ''' </summary>
    Dim filter As String
    ''' <summary>
    ''' Written into the saved row as its own field, after the remark, as the text True or False.
    ''' </summary>
    Dim mustCopy As Boolean
    ''' <summary>
    ''' When the chosen member name equals this value, pay_edit skips the enabled-member check.
    ''' </summary>
    Dim voucher As String


#Region "Functions"
    ''' <summary>
    ''' Checks the inputs in a fixed order and stops at the first failure, which shows a message,
    ''' clears and focuses the control and returns False; after the checks pass and the user
    ''' confirms, it builds one "|"-separated row, saves it under the chosen id and reloads the
    ''' combo boxes. It returns True only when Save_Data comes back without an exception.
    ''' </summary>
    Private Function pay_edit() As Boolean

        Dim sql As String = ""

        ' Set first so that each early Exit Function and the Catch path report failure.
        pay_edit = False

        Try
            Dim dt As Object = dtpPayoutDate.Value

            Dim pay_head_id As Object = Common_Module.Get_Value(pay_head_list)
            Dim item As Object = TextBox11.Text
            Dim qty As Object = Common_Module.Get_Value(qty_txt)
            Dim rate As Object = Common_Module.Get_Value(rate_txt)
            Dim unit_id As Object = Common_Module.Get_Value(unit_list)
            Dim ac_name As Object = Common_Module.Get_Value(ac_name_list)
            Dim member_name As Object = Common_Module.Get_Value(member_list)
            Dim remark As Object = Common_Module.Get_Value(TextBox3)
            Dim file_path As Object = txtFilePath.Text

            TabMain.SelectTab(0)

            If Common_Module.Is_Empty(pay_head_id) Then
                MsgBox("请输入支出项目!", MsgBoxStyle.Exclamation, "系统信息")
                pay_head_list.Text = ""
                pay_head_list.Focus()
                pay_head_list.DroppedDown = True
                Exit Function
            End If

            If Common_Module.Is_Empty(item) Then
                MsgBox("请选择支出科目!", MsgBoxStyle.Exclamation, "系统信息")
                TextBox11.Text = ""
                TextBox5.Focus()
                Exit Function
            End If

            If Common_Module.Is_Empty(qty) Then
                MsgBox("请输入单价!", MsgBoxStyle.Exclamation, "系统信息")
                qty_txt.Text = ""
                qty_txt.Focus()
                Exit Function
            End If

            ' A False result stops the save with no message here; the accepted bounds are 0 to
            ' 10000000000000.
            If Not Common_Module.Check_Range(qty_txt, 0, 10000000000000.0) Then
                Exit Function
            End If

            ' A True result from Check_Qty stops the save and returns focus to the quantity box.
            If Common_Module.Check_Qty(item, qty) Then
                qty_txt.Focus()
                Exit Function
            End If

            If Common_Module.Is_Empty(rate) Then
                MsgBox("请输入数量!", MsgBoxStyle.Exclamation, "系统信息")
                rate_txt.Text = ""
                rate_txt.Focus()
                Exit Function
            End If

            If Not Common_Module.Check_Range(rate_txt, 0, 10000000000000.0) Then
                Exit Function
            End If

            ' Runs only after both values have passed their range checks, and delegates to
            ' CalcAmtAppli.
            Calc_Amount()

            If Common_Module.Is_Empty(unit_id) Then
                MsgBox("请输入单位!", MsgBoxStyle.Exclamation, "系统信息")
                unit_list.Text = ""
                unit_list.Focus()
                unit_list.DroppedDown = True
                Exit Function
            End If

            If Common_Module.Is_Empty(ac_name) Then
                MsgBox("请输入支出方式!", MsgBoxStyle.Exclamation, "系统信息")
                ac_name_list.Text = ""
                ac_name_list.Focus()
                ac_name_list.DroppedDown = True
                Exit Function
            End If

            If Common_Module.Is_Empty(member_name) Then
                MsgBox("请选择家庭成员!", MsgBoxStyle.Exclamation, "系统信息")
                member_list.Text = ""
                member_list.Focus()
                member_list.DroppedDown = True
                Exit Function
            ElseIf member_name <> voucher Then
                If Not Main_Module.Member_Info.isFamilyMemberEnabled(member_list, CStr(member_name), "") Then
                    Exit Function
                End If
            End If

            ' The balance is checked only when an account is chosen. For example, a quantity of 3
            ' at a rate of 1500 needs 4500, so a balance of 4000 refuses the save and clears the
            ' account list.
            Dim pay_from As String = pay_from_list.Text
            If Not Common_Module.Is_Empty(pay_from) Then
                Dim balance As Double = Get_Balance()
                If balance < qty * rate Then
                    MsgBox("账户余额不足!", MsgBoxStyle.Exclamation, "系统信息")
                    pay_from_list.Text = ""
                    pay_from_list.Focus()
                    pay_from_list.DroppedDown = True
                    Exit Function
                End If
            End If

            ' A missing file stops the save before the confirmation, so no copy or save is
            ' attempted.
            If Not Common_Module.Is_Empty(file_path) Then
                If Not IO.File.Exists(CStr(file_path)) Then
                    MsgBox("凭证文件不存在,请重新选择!", MsgBoxStyle.Exclamation, "系统信息")
                    Exit Function
                End If
            End If

            Dim msg As String
            If Not Common_Module.Is_Empty(filter) Then
                msg = "确定要保存对这条支出记录的修改吗?"
            Else
                msg = "确定要保存这条支出记录吗?"
            End If

            If MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "确认保存") = MsgBoxResult.No Then
                Exit Function
            End If

            Dim cls_pay As clsPayoutInfo = Main_Module.Payout_Info

            Dim new_id As Object
            If Not Common_Module.Is_Empty(filter) Then
                new_id = filter
            Else
                new_id = cls_pay.Get_New_Id()
            End If

            ' Called with the source path, the record id and the payout date, and its result
            ' becomes the last field of the row; with no file chosen, voucherRelativePath keeps
            ' its current value.
            If Not Common_Module.Is_Empty(file_path) Then
                voucherRelativePath = Common_Module.Copy_Voucher_File(CStr(file_path), CStr(new_id), CDate(dt))
            End If

            Do_Lock()

            ' The row holds sixteen fields in this order: id, date as yyyy-MM-dd, head, item,
            ' quantity, rate, unit, account, member id, remark, copy flag, user and time stamp
            ' twice, and the voucher path. Save_Data receives it together with FieldsPayout, so
            ' the order must not change.
            sql = new_id & "|"
            sql = sql & Common_Module.Format_Date_Text(CStr(dt), "yyyy-MM-dd") & "|"
            sql &= pay_head_id & "|"
            sql &= item & "|"
            sql &= qty & "|"
            sql &= rate & "|"
            sql &= unit_id & "|"
            sql &= ac_name & "|"
            ' The member is stored by the id looked up from its name, not by the name itself.
            sql &= Main_Module.Member_Info.Get_Member_Id(member_name) & "|"
            sql &= remark & "|"
            sql &= IIf(mustCopy, True, False) & "|"
            sql = sql & Main_Module.User_Name & "|"
            ' Both user and time stamp pairs get the current user and Now, for a new record and
            ' for an edit alike.
            sql = sql & Common_Module.Get_Time_Stamp(Now) & "|"
            sql = sql & Main_Module.User_Name & "|"
            sql = sql & Common_Module.Get_Time_Stamp(Now) & "|"
            sql &= voucherRelativePath

            cls_pay.Save_Data(TablePayout, KeyPayout, FieldsPayout, sql, CStr(new_id), "支出记录已保存!", "系统信息", True)

            cls_pay = Nothing

            pay_edit = True

            ' Runs only after the save, and reloads the combo boxes through InitComboBoxes.
            Refresh_List()

        Catch ex As Exception
            ' pay_edit stays False, so the caller sees a failed save.
            MsgBox("保存支出记录时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try

    End Function
#End Region

    ''' <summary>
    ''' These properties give descriptive names to designer controls; the quantity comes from
    ''' txtAmount and the rate from TextBox1.
    ''' </summary>
    Private ReadOnly Property pay_head_list() As ComboBox
        Get
            Return ComboBox5
        End Get
    End Property
    Private ReadOnly Property qty_txt() As TextBox
        Get
            Return txtAmount
        End Get
    End Property
    Private ReadOnly Property rate_txt() As TextBox
        Get
            Return TextBox1
        End Get
    End Property
    Private ReadOnly Property unit_list() As ComboBox
        Get
            Return txtUnit
        End Get
    End Property
    Private ReadOnly Property ac_name_list() As ComboBox
        Get
            Return ComboBox2
        End Get
    End Property
    Private ReadOnly Property member_list() As ComboBox
        Get
            Return ComboBox4
        End Get
    End Property
    Private ReadOnly Property pay_from_list() As ComboBox
        Get
            Return ComboBox1
        End Get
    End Property

    Private Sub Calc_Amount()
        CalcAmtAppli()
    End Sub

    Private Function Get_Balance() As Double
        Return GetBankBalance()
    End Function

    Private Sub Do_Lock()
    End Sub

    Private Sub Refresh_List()
        InitComboBoxes()
    End Sub
End Class
