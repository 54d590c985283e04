Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    '菜单 工具-财务-月分析统计-预算分析 事件处理程序
    Private Sub Mnu_Finance_Budget_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574082), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574138))
            ' NO1xHnRY19v runs only when VJYxHKkUQio fails; a failed permission check below shows
            ' its message and exits without calling it.
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        ' Reading Name through My.Forms creates the default form instance if none exists, so the
        ' form is built even when permission is then refused. Permission is keyed by the form's
        ' Name, so renaming the form changes which entry is checked.
        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_Finance_Budget_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574154), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574184))
            Exit Sub
        End If

        ' yMqxgFBfJ0p runs only after both checks pass, so a refused click never reaches it.
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        ' My.Forms hands back the same instance on every click until that form is disposed, then a
        ' new one. Repeat clicks therefore pass the open form again rather than a second copy.
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Finance_Budget_Analysis)
    End Sub


    '菜单 工具-财务-年终分析统计-委托金储蓄分析 事件处理程序
    Private Sub Mnu_Bank_Save_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574200), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574256))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        ' Same order as the budget handler: VJYxHKkUQio, then the permission check, then
        ' yMqxgFBfJ0p, then the form.
        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_Bank_Save_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574272), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574302))
            Exit Sub
        End If

        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Bank_Save_Analysis)
    End Sub


    '菜单 工具-财务-年终分析统计-委托払金支出分析 事件处理程序
    Private Sub Mnu_Bank_Withdraw_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuWithdrawAnalysis.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574318), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574374))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_Bank_Withdraw_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574390), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574420))
            Exit Sub
        End If

        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Bank_Withdraw_Analysis)
    End Sub


    '菜单 工具-财务-年终分析统计-水道料汇总 事件处理程序
    Private Sub Mnu_Meter_Record_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuWaterOilAnalysis.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574436), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574492))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_Meter_Record_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574508), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574538))
            Exit Sub
        End If

        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Meter_Record_Analysis)
    End Sub


    '菜单 工具-人事-证书编号 事件处理程序
    Private Sub Mnu_CertificateNo_Query_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuCertificateNoQuery.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574554), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574610))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        ' Unlike the other screens, this handler skips yMqxgFBfJ0p and opens the form through
        ' a6pxIhqxyWe instead of kFRxIdMikOt.
        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_CertificateNo_Query.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574626), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574656))
            Exit Sub
        End If

        ' Reached only after both checks pass; the form is opened through a6pxIhqxyWe, the same
        ' call used for the registration form.
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.a6pxIhqxyWe(My.Forms.Frm_CertificateNo_Query)
    End Sub


    ''' <summary>
    ''' No check runs before MPZxQL5ogFc here, unlike the other menu handlers.
    ''' </summary>
    Private Sub Mnu_Command_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.MPZxQL5ogFc()
    End Sub

    ' 菜单 工具-效益-年-统计分析 事件处理程序
    Private Sub Mnu_PI_Year_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuYearPI.Click

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574672), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574728))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_PI_Year_Stat.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574744), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574774))
            Exit Sub
        End If

        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_PI_Year_Stat)

    End Sub

    ' 菜单 工具-效益-日-统计分析 事件处理程序
    Private Sub Mnu_PI_Day_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDayPI.Click

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574790), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574846))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_PI_Day_Stat.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574862), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574892))
            Exit Sub
        End If

        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_PI_Day_Stat)

    End Sub

    ' 菜单 工具-效益-比较分析 事件处理程序
    Private Sub Mnu_PI_Compare_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPICompare.Click

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574908), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574964))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        ' Registration is checked before permission, so an unregistered product shows the
        ' registration prompt even to a user who may not open this screen.
        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.jr4x3jYmRgu.Product_Is_Registration() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(574980), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575046))
            ' After the registration form is shown the handler still exits, so the comparison
            ' screen does not open in the same click. The user must choose the menu again once
            ' registered.
            psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.a6pxIhqxyWe(My.Forms.Frm_ProductRegister)
            Exit Sub
        End If

        ' Reached only when the product is registered; reading Name here also creates the
        ' comparison form's default instance.
        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_PI_Compare_Stat.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575062), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575092))
            Exit Sub
        End If

        ' yMqxgFBfJ0p runs only after VJYxHKkUQio, registration and permission have all passed.
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_PI_Compare_Stat)

    End Sub

    'UseType费用统计表
    Private Sub Mnu_Payout_UseType_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPayoutUseTypeStat.Click

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575108), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575164))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If

        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Operation_Allowed(My.Forms.Frm_Payout_UseType_Stat.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575180), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(575210))
            Exit Sub
        End If

        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()

        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Payout_UseType_Stat)

    End Sub

End Class
