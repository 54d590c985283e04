' Wires the meter record form's buttons and inputs to its shared routines. Both save buttons go
' through Save_Meter_Record and stop if it fails; on success one clears the form for another entry
' and the other closes the form. Edits to txtCurrentRecord, dtpCurrentDate or txtUnitFee each
' rerun CalculateUsage, so the computed usage follows every change. The fee box, the house button
' and the voucher controls hand their work to helper modules for the number keyboard, validation,
' adding a house and handling the voucher image.
Partial Public Class Frm_Meter_Record_Edit
    Inherits Form

    Private Sub Btn_Save_New_Click(ByVal d As Object, ByVal e As EventArgs) Handles CmdSaveContinue.Click
        ' A False result means the record was not saved, so returning here leaves the entered
        ' values on screen instead of clearing them.
        If Not Save_Meter_Record() Then
            Return
        End If
        ' After a successful save the form is reset and focus goes back to txtCurrentRecord, ready
        ' for the next entry.
        Clear_For_Next_Entry()
        txtCurrentRecord.Focus()
    End Sub

    Private Sub Btn_Save_Click(ByVal d As Object, ByVal e As EventArgs) Handles CmdSaveClose.Click
        If Not Save_Meter_Record() Then
            Return
        End If
        Close()
    End Sub

    Private Sub Input_Changed1(ByVal d As Object, ByVal e As EventArgs) Handles txtCurrentRecord.TextChanged
        CalculateUsage()
    End Sub

    Private Sub Input_Changed2(ByVal d As Object, ByVal e As EventArgs) Handles dtpCurrentDate.ValueChanged
        CalculateUsage()
    End Sub

    Private Sub Btn_New_Click(ByVal d As Object, ByVal e As EventArgs) Handles CmdReset.Click
        Clear_For_Next_Entry()
    End Sub

    Private Sub Menu_New_Click(ByVal d As Object, ByVal e As EventArgs)
        Clear_For_Next_Entry()
    End Sub

    Private Sub Input_Changed3(ByVal d As Object, ByVal e As EventArgs) Handles txtUnitFee.TextChanged
        CalculateUsage()
    End Sub

    Private Sub Popup_List_Enter(ByVal d As Object, ByVal e As EventArgs)
        ' The keyboard is placed using coordinates relative to the form, found by adding the
        ' selected tab's offset to TabMain's top and left.
        AppModules.AppFunctions.ShowNumberKeyboard(Me, txtFee, TabMain.Top + TabMain.SelectedTab.Top, TabMain.Left + TabMain.SelectedTab.Left)
    End Sub

    Private Sub Popup_List_Click(ByVal d As Object, ByVal e As EventArgs) Handles btnNumber.Click
        AppModules.AppFunctions.ShowNumberKeyboard(Me, txtFee, TabMain.Top + TabMain.SelectedTab.Top, TabMain.Left + TabMain.SelectedTab.Left)
    End Sub

    Private Sub Number_Box_Setup(ByVal d As Object, ByVal e As EventArgs) Handles txtFee.Leave
        ' On leave, txtFee is first held to the range 0 to 10000000000000 and only then formatted.
        AppModules.AppFunctions.ValidateNumericInput(txtFee, 0.0, 10000000000000.0)
        AppModules.AppFunctions.FormatControlNumber(txtFee)
    End Sub

    Private Sub Btn_Add_House_Click(ByVal d As Object, ByVal e As EventArgs) Handles CmdHouseAdd.Click
        My.Forms.Frm_House_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub Voucher_Show(ByVal d As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        AppModules.AppFunctions.ClearVoucherImage(cmdDelete, txtFilePath, picVoucher)
    End Sub

    Private Sub Voucher_Mouse_Handler(ByVal d As Object, ByVal e As MouseEventArgs) Handles picVoucher.MouseDoubleClick
        SystemRoutines.AppRoutines.ShowVoucherFullScreen(Me, picVoucher)
    End Sub

    Private Sub Btn_Voucher_Upload_Click(ByVal d As Object, ByVal e As EventArgs) Handles CmdFilePathSelected.Click
        AppModules.AppFunctions.SelectVoucherImage(voucherRelativePath, StringLookup.HiddenStringTable.GetHiddenText(613116), StringLookup.HiddenStringTable.GetHiddenText(613134), "", StringLookup.HiddenStringTable.GetHiddenText(613184), CurrentMeterId, txtFilePath, picVoucher, Me)
    End Sub
End Class
