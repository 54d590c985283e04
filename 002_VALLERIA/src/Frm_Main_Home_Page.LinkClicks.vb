' Opens the home page's management and statistics forms from link clicks, and also routes intro
' links and checkbox focus loss to shared helpers. Each handler that opens a data form checks two
' conditions in a fixed order. First, if CheckDataOperation fails, it warns about the insurance
' year, calls HandleDataOperationDenied and stops. Second, it asks
' m_General.userTools.User_Operation_Allowed about the target form's Name and stops with a version
' warning if refused. Past both checks, most handlers call EmptyTempData, show the form through
' PIFunc, preset its controls and then call its loading method last. The intro and checkbox
' handlers only forward fixed arguments to Show_ProductUpdateIntroduction and
' PIFunc.ControlPanelStatRepaint.
Partial Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to lbl_FixedBook. The data check runs before the permission check, so only a data
    ''' denial also triggers HandleDataOperationDenied.
    ''' </summary>
    Private Sub lnkFixedAssetsMgr_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_FixedBook.LinkClicked
        ' When CheckDataOperation returns False, the user sees the warning,
        ' HandleDataOperationDenied runs, and no form is opened.
        If Not CheckDataOperation() Then
            MsgBox("医院医保当前年度使用中，请到医院医保年度切换年度后再使用！", MsgBoxStyle.Exclamation, "医保还没有年度处理")
            HandleDataOperationDenied()
            Exit Sub
        End If
        ' Permission is looked up by the target form's Name, so renaming that form changes which
        ' permission key is checked.
        If Not m_General.userTools.User_Operation_Allowed(Frm_FixedAssets_Mgr.Name) Then
            MsgBox("如需操作，请切换到专业版！", MsgBoxStyle.Exclamation, "不符合操作版本要求")
            Exit Sub
        End If
        ' Temporary data is cleared before the form is shown, so the form's later load starts from
        ' an emptied state.
        EmptyTempData()
        PIFunc.Show_Form_Central(Frm_FixedAssets_Mgr)
        With Frm_FixedAssets_Mgr
            ' The selection and the return label are reset, and the caption is set, before
            ' GetDataFromDb, so the reload runs on a reset form rather than on leftovers from an
            ' earlier opening.
            .ClearContentSelected()
            .Text = "固定资产入库管理"
            .LabelReturnInfo.Text = ""
            .GetDataFromDb()
        End With
    End Sub

    ''' <summary>
    ''' Passes a fixed caption and the category key "FixedAsset" to the shared intro display.
    ''' </summary>
    Private Sub lnkFixedAssetsIntro_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("科室一般生成", "FixedAsset")
    End Sub

    ''' <summary>
    ''' Bound to lbl_DebtCard. It uses the same two checks but skips EmptyTempData, and it opens a
    ''' popup with no presets or load call.
    ''' </summary>
    Private Sub lnkBankCreditCardUseInfo_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_DebtCard.LinkClicked
        If Not CheckDataOperation() Then
            MsgBox("医院医保当前年度使用中，请到医院医保年度切换年度后再使用！", MsgBoxStyle.Exclamation, "医保还没有年度处理")
            HandleDataOperationDenied()
            Exit Sub
        End If
        If Not m_General.userTools.User_Operation_Allowed(Frm_Bank_CreditCardUseInfo.Name) Then
            MsgBox("如需操作，请切换到专业版！", MsgBoxStyle.Exclamation, "不符合操作版本要求")
            Exit Sub
        End If
        PIFunc.Show_Form_Popup(Frm_Bank_CreditCardUseInfo)
    End Sub

    ''' <summary>
    ''' Shared by the income, payout and net amount labels. Because sender is never inspected, all
    ''' three open the same yearly view.
    ''' </summary>
    Private Sub lnkYearStat_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_Income.LinkClicked, lbl_Payout.LinkClicked, lbl_NetAmt.LinkClicked
        If Not CheckDataOperation() Then
            MsgBox("医院医保当前年度使用中，请到医院医保年度切换年度后再使用！", MsgBoxStyle.Exclamation, "医保还没有年度处理")
            HandleDataOperationDenied()
            Exit Sub
        End If
        If Not m_General.userTools.User_Operation_Allowed(Frm_PI_Year_Stat.Name) Then
            MsgBox("如需操作，请切换到专业版！", MsgBoxStyle.Exclamation, "不符合操作版本要求")
            Exit Sub
        End If
        EmptyTempData()
        PIFunc.Show_Form_Central(Frm_PI_Year_Stat)
        With Frm_PI_Year_Stat
            ' Year grouping and today's date are set before Show_Data, so the view always opens on
            ' the current year, whatever was chosen last time.
            .rbYearGroup.Checked = True
            .dtpYear.Value = Today
            .Show_Data()
        End With
    End Sub

    ''' <summary>
    ''' Shared by the three daily labels and, like the yearly handler, does not distinguish which
    ''' label was clicked.
    ''' </summary>
    Private Sub lnkDayStat_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_IncomeD.LinkClicked, lbl_PayoutD.LinkClicked, lbl_NetAmtD.LinkClicked
        If Not CheckDataOperation() Then
            MsgBox("医院医保当前年度使用中，请到医院医保年度切换年度后再使用！", MsgBoxStyle.Exclamation, "医保还没有年度处理")
            HandleDataOperationDenied()
            Exit Sub
        End If
        If Not m_General.userTools.User_Operation_Allowed(Frm_PI_Day_Stat.Name) Then
            MsgBox("如需操作，请切换到专业版！", MsgBoxStyle.Exclamation, "不符合操作版本要求")
            Exit Sub
        End If
        EmptyTempData()
        PIFunc.Show_Form_Central(Frm_PI_Day_Stat)
        With Frm_PI_Day_Stat
            ' The text field and both date pickers are set to a single-day range of today before
            ' Show_Data reads them.
            .txtDateSelected.Text = "当日"
            .dtpStartDate.Value = Today
            .dtpEndDate.Value = Today
            .Show_Data()
        End With
    End Sub

    ''' <summary>
    ''' The six bill intro handlers differ only in their caption and all pass the same category key
    ''' "OutItem".
    ''' </summary>
    Private Sub lnkOutItemIntro1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("一类账单一般生产", "OutItem")
    End Sub

    Private Sub lnkOutItemIntro2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("二类账单一般生产", "OutItem")
    End Sub

    Private Sub lnkOutItemIntro3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("三类账单一般生产", "OutItem")
    End Sub

    Private Sub lnkOutItemIntro4_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("四类账单一般生产", "OutItem")
    End Sub

    Private Sub lnkOutItemIntro5_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("五类账单一般生产", "OutItem")
    End Sub

    Private Sub lnkOutItemIntro6_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("取药账单一般生产", "OutItem")
    End Sub

    ''' <summary>
    ''' The eight LostFocus handlers are identical. Each passes its sender so that PanelControl
    ''' repaints around the checkbox that lost focus, with an empty string and True as fixed
    ''' arguments.
    ''' </summary>
    Private Sub StatCheckBox1_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox2_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox3_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox4_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox5_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox6_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox7_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    Private Sub StatCheckBox8_LostFocus(sender As System.Object, e As System.EventArgs)
        PIFunc.ControlPanelStatRepaint(PanelControl, sender, "", True)
    End Sub

    ''' <summary>
    ''' The insurance bill intros reuse the "OutItem" category with their own captions.
    ''' </summary>
    Private Sub lnkInsuOutIntro1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("分医保一类账单线下生产", "OutItem")
    End Sub

    Private Sub lnkInsuOutIntro2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Show_ProductUpdateIntroduction("分医保二类账单线下生产", "OutItem")
    End Sub

    ''' <summary>
    ''' Two labels open the same bank savings form, and neither click changes what is loaded.
    ''' </summary>
    Private Sub lnkBankSaveMgr_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_FixedLive.LinkClicked, lbl_FixedOtherSave.LinkClicked
        If Not CheckDataOperation() Then
            MsgBox("医院医保当前年度使用中，请到医院医保年度切换年度后再使用！", MsgBoxStyle.Exclamation, "医保还没有年度处理")
            HandleDataOperationDenied()
            Exit Sub
        End If
        If Not m_General.userTools.User_Operation_Allowed(Frm_Bank_Save_Mgr.Name) Then
            MsgBox("如需操作，请切换到专业版！", MsgBoxStyle.Exclamation, "不符合操作版本要求")
            Exit Sub
        End If
        EmptyTempData()
        PIFunc.Show_Form_Central(Frm_Bank_Save_Mgr)
        With Frm_Bank_Save_Mgr
            .ClearContentSelected()
            ' This form's heading goes through lbModuleName rather than the form's Text, unlike
            ' the fixed assets handler.
            .lbModuleName.Text = "银行存款余额管理"
            .GetDataFromDb()
        End With
    End Sub

End Class
