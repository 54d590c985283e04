' Recalculates a fixed asset's depreciation figures whenever the category, acquisition date,
' amount or manual-date inputs change, and handles the form's menu, navigation, voucher-image and
' keypad actions. Each of those input handlers calls update_asset_formula, which first blanks
' every result box and then refills them from the life and rate looked up by the category ID
' before the dash. The manual-input checkbox recalculates first, then Manual_Input locks or
' unlocks the manual date and reason, and it may uncheck the box itself, which raises the event
' again. CurrentDepriciateWay and voucherRelativePath are form state read here, and closing
' through either close path raises FormClosed, which logs and releases the form.
Partial Public Class Frm_FixedAssets_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Depreciation method handed to A_D_Sel; update_asset_formula substitutes a fixed fallback
    ''' method string when this is empty or DBNull.
    ''' </summary>
    Private CurrentDepriciateWay As String

    Private Sub ReInit_UI()

        Me.TxtFixed_Assets_Name.Text = ""
        Me.TxtFixed_Assets_Name.Focus()
        ' The voucher path, image and voucherRelativePath are cleared together only when
        ' ckbxNoBgCover is unchecked, so checking it keeps the current voucher for the next entry.
        If Me.ckbxNoBgCover.Checked = False Then
            Me.txt_refVoucherFilePath.Text = ""
            Me.pic_Voucher_Image.ImageLocation = ""
            voucherRelativePath = ""
        End If

    End Sub

    Private Sub update_asset_formula()

        Dim My_Category_Type As Object
        Dim My_Acq_Date As Object
        Dim My_Asset_Value As Object
        Dim My_Manual_Date As Object
        Dim My_Category_Info As Object()
        Dim My_Result As Object
        Dim My_Method As Object
        Dim My_Deadline As Date

        My_Category_Type = Me.txtFixed_Assets_Type.Text
        My_Acq_Date = Me.mskAcq_Date.Value
        My_Asset_Value = Me.txtAsset_Value.Text

        ' Without manual input, the manual date is an empty string, which A_D_Sel and
        ' Get_Fixed_Situation receive in place of a date.
        If Me.ckbxManual_Input.Checked Then
            My_Manual_Date = Me.dtpManual_Date.Value
        Else
            My_Manual_Date = ""
        End If

        ' Results are blanked before any check, so an early exit or an exception never leaves
        ' figures from earlier input on screen.
        With Me
            .txtAccumulated_Depreciation.Text = ""
            .txtValue.Text = ""
            .txt_Deadline.Text = ""
            .txtSituation.Text = ""
            .txtPercent.Text = ""
            .txtMonthly_depreciation.Text = ""
            .txtMonth_depreciation.Text = ""
            .TxtLife.Text = ""
        End With

        If AppModules.AppFunctions.IsEmptyOrDbNull(My_Category_Type) Then
            Exit Sub
        End If

        Try
            My_Method = CurrentDepriciateWay
            If AppModules.AppFunctions.IsEmptyOrDbNull(My_Method) Then
                My_Method = "預設"
            End If

            ' Keeps only the text before the first "-" as the category ID, e.g. "A01-Office" gives
            ' InStr 4 and Left 3, so "A01"; text without a dash makes InStr return 0 and Left get
            ' -1, which throws into the Catch below.
            My_Category_Type = Microsoft.VisualBasic.Left(CStr(My_Category_Type), InStr(CStr(My_Category_Type), "-") - 1)

            ' The result is split on ":" and index 2 is used as the rate and index 3 as the life
            ' in months, so fewer than four parts makes the indexing throw into the Catch.
            My_Result = SharedState.GlobalDefinitions.FixedCategory.GetInfo("Fixed_Assets_Category", "Life,Percent", "Category_ID", CStr(My_Category_Type))
            My_Category_Info = Split(CStr(My_Result), ":")

            With Me
                .TxtLife.Text = CStr(My_Category_Info(3) & "個月")
                .txtPercent.Text = FormatPercent(My_Category_Info(2), 4)
                ' Elapsed months run from the acquisition date to today, counted by copyDatedif
                ' with the "m" unit.
                .txtMonth_depreciation.Text = CStr(SharedState.GlobalDefinitions.HuangLi.copyDatedif(CDate(My_Acq_Date), Today, "m")) & "個月"

                ' The deadline is the acquisition date plus the life in months, e.g. a life of 36
                ' lands three years after acquisition.
                My_Deadline = DateAdd(DateInterval.Month, CDbl(My_Category_Info(3)), CDate(My_Acq_Date))
                .txt_Deadline.Text = AppModules.AppFunctions.FormatDateByPattern(CStr(My_Deadline), "yyyy/MM/dd")

                '是否為有效的數字
                Dim Is_data_format_fine As Boolean
                ' A non-numeric amount or rate leaves the depreciation boxes blank while life,
                ' rate, elapsed months and deadline stay filled.
                Is_data_format_fine = IsNumeric(My_Asset_Value) And IsNumeric(My_Category_Info(2))

                If Is_data_format_fine = True Then

                    Dim Has_value_depreciation As Boolean
                    ' Multiplying by 1 forces the amount text to a number; zero or negative
                    ' amounts skip every depreciation figure.
                    Has_value_depreciation = My_Asset_Value * 1 > 0

                    If Has_value_depreciation = True Then

                        ' Monthly depreciation is amount times rate, e.g. 120000 × 0.02 = 2400,
                        ' passed to RoundAndFormatNum with 4 as its digit argument.
                        .txtMonthly_depreciation.Text = CStr(AppModules.AppFunctions.RoundAndFormatNum(My_Asset_Value * My_Category_Info(2), 4))

                        Dim Is_date_fine As Boolean
                        Is_date_fine = IsNumeric(My_Category_Info(3)) And IsDate(My_Acq_Date)

                        If Is_date_fine = True Then
                            '計算累計值
                            Dim My_Depreciation As Object
                            ' A_D_Sel combines the amount, the monthly depreciation, the life,
                            ' both dates and the method into the accumulated depreciation.
                            My_Depreciation = SharedState.GlobalDefinitions.FixedAssetsInfo.A_D_Sel(My_Asset_Value, My_Asset_Value * My_Category_Info(2), My_Category_Info(3), My_Acq_Date, My_Manual_Date, My_Method)
                            .txtAccumulated_Depreciation.Text = CStr(AppModules.AppFunctions.RoundAndFormatNum(My_Depreciation, 4))

                            '計算剩餘金額
                            My_Depreciation = My_Asset_Value - .txtAccumulated_Depreciation.Text
                            .txtValue.Text = CStr(AppModules.AppFunctions.RoundAndFormatNum(My_Depreciation, 4))

                            .txtSituation.Text = CStr(SharedState.GlobalDefinitions.FixedAssetsInfo.Get_Fixed_Situation(My_Category_Info(3), My_Acq_Date, My_Manual_Date))
                        End If

                    End If

                End If
            End With

        Catch ex As Exception

            ' Conversion, split-index and lookup errors all end here, leaving only the boxes
            ' filled before the failure.
            MsgBox("固定資產項目剩餘金額計算設定有誤:" & ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the manual date and reason editable only while manual input is off, and refuses to
    ''' turn it on without a reason.
    ''' </summary>
    Private Sub Manual_Input()

        Dim Is_Reason_Empty As Boolean

        Try

            Dim My_Input_Checked As Boolean = Me.ckbxManual_Input.Checked
            Select Case My_Input_Checked

                Case True
                    Is_Reason_Empty = AppModules.AppFunctions.IsEmptyOrDbNull(Me.cmbManual_Reason.Text)
                    ' Unchecking here raises CheckedChanged again, which recalculates without a
                    ' manual date and re-enables both controls through the Case Else branch.
                    If Is_Reason_Empty Then
                        MsgBox("請先選擇手動輸入的項目。", MsgBoxStyle.Exclamation, "提示")
                        Me.ckbxManual_Input.Checked = False
                        Me.cmbManual_Reason.Focus()
                        Me.cmbManual_Reason.DroppedDown = True
                    Else
                        ' Locking both controls freezes the manual values that the calculation
                        ' reads until the box is unchecked.
                        Me.dtpManual_Date.Enabled = False
                        Me.cmbManual_Reason.Enabled = False
                    End If

                Case Else
                    Me.dtpManual_Date.Enabled = True
                    Me.cmbManual_Reason.Enabled = True

            End Select

        Catch ex As Exception

            MsgBox("設定手動輸入及自動計算欄位時發生錯誤:" & ex.Message, MsgBoxStyle.Exclamation, "提示")

        End Try

    End Sub

    ''' <summary>
    ''' Every way this form closes passes through here, writing one log entry and releasing the
    ''' form.
    ''' </summary>
    Private Sub Frm_FixedAssets_Edit_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SharedState.GlobalDefinitions.SystemLogRecord.Insert(SharedState.GlobalDefinitions.SystemLogRecord.Get_module_name(Me.Name), "關閉了資產類別編輯視窗。")
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)

    End Sub

    Private Sub 關閉視窗ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub 清空資料ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CmdReset.Click
        Clear_Data()
    End Sub

    Private Sub 重設視窗ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Me.TxtFixed_Assets_Name.Focus()
    End Sub

    Private Sub 離開主選單視窗ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        SharedState.GlobalDefinitions.SystemLogRecord.Insert(SharedState.GlobalDefinitions.SystemLogRecord.Get_module_name(Me.Name), "個別離開固定資產編輯視窗。")
        Closing_child()
    End Sub

    ''' <summary>
    ''' Shows and activates the parent while this form stays open, then returns focus to the name
    ''' box.
    ''' </summary>
    Private Sub Show_Parent_Form_Click(sender As Object, e As System.EventArgs)

        If Not Can_Return_To_Parent() Then
            Exit Sub
        End If

        With My_Parent_Form
            If My_Parent_Form IsNot Nothing Then
                .Show()
                .Activate()
            End If
        End With

        Me.TxtFixed_Assets_Name.Focus()

    End Sub

    ''' <summary>
    ''' Same parent check and activation as Show_Parent_Form_Click, but then closes this form, which
    ''' raises FormClosed and its log entry.
    ''' </summary>
    Private Sub Back_To_Parent_Form_Click(sender As Object, e As System.EventArgs)

        Try
            If Not Can_Return_To_Parent() Then
                Exit Sub
            End If

            With My_Parent_Form
                If My_Parent_Form IsNot Nothing Then
                    .Show()
                    .Activate()
                End If
            End With

            Me.Close()

        Catch ex As Exception
            MsgBox("返回上層視窗時發生錯誤:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

    ''' <summary>
    ''' This and the following value-change handlers each rerun the full recalculation.
    ''' </summary>
    Private Sub txtFixed_Assets_Type_TextChanged(sender As Object, e As System.EventArgs) Handles txtFixedCategory.TextChanged
        update_asset_formula()
    End Sub

    Private Sub mskAcq_Date_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpFixedAcquiredDate.ValueChanged
        update_asset_formula()
    End Sub

    ''' <summary>
    ''' Recalculation runs before Manual_Input, so the figures follow the new checkbox state even
    ''' when Manual_Input then unchecks it.
    ''' </summary>
    Private Sub ckbxManual_Input_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckbxManual_Input.CheckedChanged
        update_asset_formula()
        Manual_Input()
    End Sub

    Private Sub txtAsset_Value_TextChanged(sender As Object, e As System.EventArgs) Handles txtAmt.TextChanged
        update_asset_formula()
    End Sub

    Private Sub dtpManual_Date_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpManual_Date.ValueChanged
        update_asset_formula()
    End Sub

    Private Sub txtAsset_Value_Leave(sender As Object, e As System.EventArgs) Handles txtAmt.Leave
        AppModules.AppFunctions.FormatControlNumber(txtAsset_Value)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabMain.SelectedIndexChanged
        ' The keypad for the amount box is placed at the tab control's offset plus the selected
        ' tab's offset, the same position btnNumber uses.
        AppModules.AppFunctions.ShowNumberKeyboard(Me, txtAsset_Value, Me.TabControl1.Top + Me.TabControl1.SelectedTab.Top, Me.TabControl1.Left + Me.TabControl1.SelectedTab.Left)
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As System.EventArgs) Handles btnNumber.Click
        AppModules.AppFunctions.ShowNumberKeyboard(Me, txtAsset_Value, Me.TabControl1.Top + Me.TabControl1.SelectedTab.Top, Me.TabControl1.Left + Me.TabControl1.SelectedTab.Left)
    End Sub

    Private Sub 顯示家庭成員ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CmdFamilyAdd.Click
        Frm_Family_Member_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub 顯示資產類別ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CmdFixedCategoryAdd.Click
        Frm_FixedAsset_Category_Mgr.Open_Add_Form(Me, False)
    End Sub

    Private Sub btnDeleteVoucherImg_Click(sender As Object, e As System.EventArgs) Handles cmdDelete.Click
        AppModules.AppFunctions.ClearVoucherImage(btnDeleteVoucherImg, txt_refVoucherFilePath, pic_Voucher_Image)
    End Sub

    Private Sub pic_Voucher_Image_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picVoucher.MouseDoubleClick
        SystemRoutines.AppRoutines.ShowVoucherFullScreen(Me, pic_Voucher_Image)
    End Sub

    ''' <summary>
    ''' 開新視窗瀏覽檔案目錄
    ''' </summary>
    Private Sub btn_OpenBrowsingWindow_Click(sender As System.Object, e As System.EventArgs) Handles CmdFilePathSelected.Click
        ' SelectVoucherImage receives voucherRelativePath, the image filter, dialog title,
        ' CurrentFixedId, the path box and the picture box, the same controls that ReInit_UI
        ' clears.
        AppModules.AppFunctions.SelectVoucherImage(voucherRelativePath, "圖片檔案(*.png,*.jpg,*.bmp,*.jpeg,*.jpe,*.jfif,*.gif,*.tiff)|*.png;*.jpg;*.bmp;*.jpeg;*.jpe;*.jfif;*.gif;*.tiff", "選取圖片檔案", "", "檔案總管", CurrentFixedId, txt_refVoucherFilePath, pic_Voucher_Image, Me)
    End Sub

End Class
