' Validates the fuel-card meter entry form, asks the user to confirm, then saves one record
' through MeterInfo.Save_Data as a single comma-separated remark string. Input checks run in a
' fixed order, and the first failure shows a message, focuses the offending control and returns
' False. CurrentMeterId decides whether an existing record is edited or a new id is requested.
' After a successful save, Clear_For_Next_Entry resets the form and the parent form reloads its
' data and summary.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Public Class Frm_Meter_Record_Edit
    Inherits Form

    ''' <summary>
    ''' When non-empty, the save edits the record with this id; when empty, a new id is fetched from
    ''' MeterInfo.
    ''' </summary>
    Dim CurrentMeterId As String

    Private Function Save_Meter_Record() As Boolean
        Dim My_Remark As String = ""
        Dim Confirm_Text As String
        Dim Day_Gap As Object
        Dim Record_Id As Object
        Dim Fuel_Date As Object
        Dim Reading As Object
        Dim Station_Text As Object
        Dim Card_No As Object
        Dim Liter_Value As Object
        Dim Last_Reading As Object
        Dim Last_Date As Object
        Dim Amount_Value As Object
        Dim Voucher_File As Object
        Dim ClsMeter_Record_Info As clsMeterInfo
        Dim Parent_Form As Object

        ' Every early Exit Function therefore returns False; True is set only after Save_Data
        ' returns without throwing.
        Save_Meter_Record = False

        Fuel_Date = dtpCurrentDate.Value
        Reading = CleanControlText(txtCurrentRecord)
        Station_Text = txtHouseId.Text
        Card_No = txtMeterType.Text
        Liter_Value = CleanControlText(txtRecordGap)
        Last_Reading = txtPreviousRecord.Text
        Last_Date = txtPreviousDate.Text
        Amount_Value = CleanControlText(txtFee)
        Voucher_File = txtFilePath.Text
        ' Switches to the first tab before any validation step moves focus to a control.
        TabMain.SelectTab(0)

        If IsEmptyOrDbNull(Station_Text) Then
            MsgBox("加油地点不得为空，请选择", MsgBoxStyle.Exclamation, "温馨提示")
            txtHouseId.Text = ""
            txtHouseId.Focus()
            txtHouseId.DroppedDown = True
            Exit Function
        End If

        If IsEmptyOrDbNull(Card_No) Then
            MsgBox("未选择加油卡，请录入", MsgBoxStyle.Exclamation, "温馨提示")
            txtMeterType.Text = ""
            txtMeterType.Focus()
            txtMeterType.DroppedDown = True
            Exit Function
        End If

        ' Runs only when both values parse as dates, so an empty previous date skips the check. A
        ' same-day entry gives a gap of 0 and is rejected.
        If IsDate(Last_Date) And IsDate(Fuel_Date) Then
            Day_Gap = DateDiff(DateInterval.Day, CDate(Last_Date), CDate(Fuel_Date))
            If Day_Gap * 1 <= 0 Then
                MsgBox("加油日期不得小于或等于前一次加油日期", MsgBoxStyle.Exclamation, "温馨提示")
                dtpCurrentDate.Value = VB.Today
                dtpCurrentDate.Focus()
                Exit Function
            End If
        End If

        If IsEmptyOrDbNull(Amount_Value) Then
            MsgBox("加油金额不得为空,请录入", MsgBoxStyle.Exclamation, "提示")
            txtFee.Text = ""
            txtFee.Focus()
            Exit Function
        ElseIf Not ValidateNumericInput(txtFee, 0, 10000000000000.0) Then
            Exit Function
        End If

        If IsEmptyOrDbNull(Reading) Then
            MsgBox("本次读数不得为空,请录入", MsgBoxStyle.Exclamation, "提示")
            txtCurrentRecord.Text = ""
            txtCurrentRecord.Focus()
            Exit Function
        ElseIf Not ValidateNumericInput(txtCurrentRecord, 0, 10000000000000.0) Then
            Exit Function
        End If

        ' The check is skipped when the previous reading is not numeric, such as on the first
        ' entry. The multiplications by 1 force a numeric comparison, so with a previous reading
        ' of 1500, a reading of 1500 is rejected and 1501 passes.
        If IsNumeric(Last_Reading) Then
            If Reading * 1 <= Last_Reading * 1 Then
                MsgBox("本次读数不得小于或等于上时读数,请重新录入", MsgBoxStyle.Exclamation, "提示")
                txtCurrentRecord.Text = ""
                txtCurrentRecord.Focus()
                Exit Function
            End If
        End If

        If Not IsEmptyOrDbNull(Voucher_File) Then
            If Not File.Exists(CStr(Voucher_File)) Then
                MsgBox("凭证文件不存在,请重新选择", MsgBoxStyle.Exclamation, "提示")
                Exit Function
            End If
        End If

        If Not IsEmptyOrDbNull(CurrentMeterId) Then
            Confirm_Text = "确定要修改该加油流水吗？"
        Else
            Confirm_Text = "确定要录入该加油流水吗？"
        End If
        If MsgBox(Confirm_Text, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "温馨提示") = MsgBoxResult.No Then
            Exit Function
        End If

        Try
            ' With no earlier values, the current reading and date stand in, so the remark never
            ' has empty previous fields.
            If IsEmptyOrDbNull(Last_Reading) Then
                Last_Reading = Reading
            End If
            If IsEmptyOrDbNull(Last_Date) Then
                Last_Date = Fuel_Date
            End If

            ClsMeter_Record_Info = MeterInfo
            If Not IsEmptyOrDbNull(CurrentMeterId) Then
                Record_Id = CurrentMeterId
            Else
                Record_Id = ClsMeter_Record_Info.Get_New_Id()
            End If

            If Not IsEmptyOrDbNull(Voucher_File) Then
                ' Copies the voucher under the record id and date. If no file is chosen,
                ' voucherRelativePath keeps whatever value it already held.
                Me.voucherRelativePath = SystemRoutines.AppRoutines.CopyVoucherImageFile(CStr(Voucher_File), CStr(Record_Id), CDate(Fuel_Date))
            End If

            ' Builds label:value pairs separated by commas, led by the record id. Both the entry
            ' and modifier fields get LoginName and Now.
            My_Remark = Record_Id & ",油卡号:"
            My_Remark &= Card_No & ",上次加油日期:"
            My_Remark &= FormatDateByPattern(CStr(Last_Date), "yyyy-MM-dd") & ",加油日期:"
            My_Remark &= FormatDateByPattern(CStr(Fuel_Date), "yyyy-MM-dd") & ",加油金额:"
            My_Remark &= Amount_Value & ",上时读数:"
            My_Remark &= Last_Reading & ",本次读数:"
            My_Remark &= Reading & ",加油地点:"
            ' Keeps only the text before the first hyphen, so "A12-North" gives "A12". Text
            ' without a hyphen makes the length -1, which Left rejects, sending control to the
            ' Catch block.
            My_Remark &= VB.Left(CStr(Station_Text), InStr(CStr(Station_Text), "-") - 1) & ",升数:"
            My_Remark &= Liter_Value & ",录入人:"
            My_Remark &= LoginName & ",录入时间:"
            My_Remark &= FormatDateTimeValue(Now) & ",修改人:"
            My_Remark &= LoginName & ",修改时间:"
            My_Remark &= FormatDateTimeValue(Now) & ",凭证路径为:"
            My_Remark &= voucherRelativePath

            ClsMeter_Record_Info.Save_Data("", "", "", My_Remark, CStr(Record_Id), "", "", True)
            ClsMeter_Record_Info = Nothing

            Save_Meter_Record = True
            Clear_For_Next_Entry()

            ' Load_Meter_Data and Refresh_Summary are resolved at run time through the Object
            ' reference.
            Parent_Form = My_Parent_Form
            Parent_Form.Load_Meter_Data()
            Parent_Form.Refresh_Summary()
            Parent_Form = Nothing
        Catch ex As Exception
            MsgBox("录入加油卡流水时出现错误:" & ex.Message, MsgBoxStyle.Exclamation, "温馨提示")
        End Try
    End Function

    ''' <summary>
    ''' When the continue-add box is checked, the file path stays filled, so the next save copies
    ''' the same file again under the new record id.
    ''' </summary>
    Private Sub Clear_For_Next_Entry()
        txtCurrentRecord.Text = ""
        txtCurrentRecord.Focus()

        If Not cbVoucherContinueAdd.Checked Then
            txtFilePath.Text = ""
            picVoucher.ImageLocation = ""
            voucherRelativePath = ""
        End If
    End Sub

End Class
