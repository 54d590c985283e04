Partial Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Private Sub OpenForeignCurrency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdForeignCurrencyToRMB.Click
        Dim foreignAmount As String
        foreignAmount = amgMI5ahMPL.Text
        If IsNumeric(foreignAmount) Then
            ' Numeric text is rewritten in plain form, so "0012.50" becomes "12.5". Other text is
            ' passed as typed.
            foreignAmount = CStr(CDbl(foreignAmount))
        End If
        With My.Forms.Frm_BankForeignCurrencyToRMB
            .ForeignCurrencyAmt = foreignAmount
            Call psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.a6pxIhqxyWe(My.Forms.Frm_BankForeignCurrencyToRMB)
        End With
    End Sub
    Private Sub ClearUseData_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MIcMw8CJ28()
    End Sub
    Private Sub ShowOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIsAutoTransferSave.CheckedChanged
        ' The options appear only when the box is both checked and visible, so a checked box on a
        ' hidden panel still keeps them hidden.
        If (PEJMxW2OV6t.Checked = True) And (PEJMxW2OV6t.Visible = True) Then
            UNYMxB0m47J.Visible = True
            abEMxamvEq3.Visible = True
        Else
            UNYMxB0m47J.Visible = False
            abEMxamvEq3.Visible = False
        End If
    End Sub
    Private Sub SetDivTotalAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        ' The position adds the selected page's offset to the tab control's own offset.
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.O9PxgmtUYuG(Me, r9MMI0A6KmP, AyHMLXBC5md.Top + AyHMLXBC5md.SelectedTab.Top, AyHMLXBC5md.Left + AyHMLXBC5md.SelectedTab.Left)
    End Sub
    Private Sub AmountLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLimitBank.Leave
        Dim AccountBalance As Double
        Dim amounts As Boolean
        ' If the check on mJPMIRUoJy3 with bounds 0 and 10000000000000.0 fails, leave at once, so
        ' cAhMIgNYBCK keeps its previous value.
        amounts = Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.fpXxghNQCRs(mJPMIRUoJy3, 0, 10000000000000.0)
        If amounts Then
            Exit Sub
        End If
        With Me
            amounts = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(iVoXq5MA9w)
            If amounts Then
                ' Both fields are tested first because the subtraction below converts the text to
                ' Double implicitly, and non-numeric text would throw. Example: 1000 and 25.5 give
                ' 974.5.
                If (IsNumeric(.r9MMI0A6KmP.Text) And IsNumeric(.mJPMIRUoJy3.Text)) Then
                    AccountBalance = .r9MMI0A6KmP.Text - .mJPMIRUoJy3.Text
                    .cAhMIgNYBCK.Text = CStr(ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.pXQxQUmJU44(AccountBalance, 4))
                End If
            End If
        End With
        ' This runs whenever the check on mJPMIRUoJy3 passed, even if no net amount was written.
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.SWNxQlc8xPC(mJPMIRUoJy3)
    End Sub

    Private Sub SetDivAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumber1.Click
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.O9PxgmtUYuG(Me, mJPMIRUoJy3, AyHMLXBC5md.Top + AyHMLXBC5md.SelectedTab.Top, AyHMLXBC5md.Left + AyHMLXBC5md.SelectedTab.Left)
    End Sub
    ''' <summary>
    ''' Makes the same call as SetDivAmount_Click.
    ''' </summary>
    Private Sub SetDivAmountAgain_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.O9PxgmtUYuG(Me, mJPMIRUoJy3, AyHMLXBC5md.Top + AyHMLXBC5md.SelectedTab.Top, AyHMLXBC5md.Left + AyHMLXBC5md.SelectedTab.Left)
    End Sub
    Private Sub CopyColour_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.celxIqSWUcE(r9MMI0A6KmP, oSYMxlQ7N2D)
    End Sub
    Private Sub OpenBankCardMgr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCardAdd.Click
        Call My.Forms.Frm_Bank_Card_Mgr.Open_Add_Form(Me, False)
    End Sub
    Private Sub CheckBank_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Amt.LinkClicked
        Call jHVMmFZovM()
    End Sub
    Private Sub OpenPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.v9oxH3cY0g7(PtCMbQWieDl, gU1ML3S919Q, B7LMbEFo6bs)
    End Sub
    Private Sub CreateUserControl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picVoucher.MouseClick
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.f2HxH4Weyuo(Me, B7LMbEFo6bs)
    End Sub
    Private Sub InputByScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFilePathSelected.Click
        Call ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.jmixHarDxOM(voucherRelativePath, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318300), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318336), "", d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318386), iVoXq5MA9w, gU1ML3S919Q, B7LMbEFo6bs, Me)
    End Sub

End Class
