Imports cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Management


Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private Sub FamilyMemberMgr_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This check runs before the permission check. When it fails, the message is shown,
        ' NO1xHnRY19v is called, and the handler returns without opening any screen.
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            ' Both strings come from zbPxagZoIwl by numeric key. The first key gives the message
            ' text and the second gives the title, and each handler has its own pair.
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(571840), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(571896))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        ' The permission lookup is keyed on the form's Name. Renaming the form changes which
        ' permission entry governs this command.
        If User_Operation_Allowed(My.Forms.Frm_Family_Member_Mgr.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(571912), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(571942))
            Exit Sub
        End If
        ' yMqxgFBfJ0p runs only after both checks pass, and always before the screen is opened.
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Family_Member_Mgr)
    End Sub
    Private Sub MenuActionOne_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This command runs neither the readiness check nor the permission check, and always
        ' passes False.
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.WhexH6bdwQw(False)
    End Sub

    Private Sub MenuActionTwo_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This command also skips both checks and always passes False.
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.GKwxHub4WOp(False)
    End Sub
    Private Sub HouseMgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuHouseSetting.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(571958), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572014))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_House_Mgr.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572030), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572060))
            Exit Sub
        End If
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_House_Mgr)

    End Sub

    Private Sub MenuActionThree_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This command also runs no readiness or permission check.
        cMIdMY8eB3k()

    End Sub

    Private Sub FinanceForecast_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572076), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572132))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Finance_Forecast.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572148), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572178))
            Exit Sub
        End If
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Finance_Forecast)

    End Sub

    Private Sub FinanceForecastTwo_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572194), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572250))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        ' This second forecast command checks the same permission and opens the same form instance
        ' as FinanceForecast_Click. Only its message keys differ.
        If User_Operation_Allowed(My.Forms.Frm_Finance_Forecast.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572266), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572296))
            Exit Sub
        End If
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Finance_Forecast)
    End Sub
    Private Sub LockSystem_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' Locking is available without the readiness or permission checks that guard the feature
        ' screens.
        OpenLockSystemForm()
    End Sub

    Private Sub ExitApp_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' Close raises FormClosing. Any exception thrown while closing is discarded, so the window
        ' stays open and no message is shown.
        Try
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PayoutAnalysis_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572312), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572368))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Payout_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572384), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572414))
            Exit Sub
        End If
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Payout_Analysis)
    End Sub
    Private Sub IncomeAnalysis_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuIncomeAnalysis.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572430), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572486))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Income_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572502), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572532))
            Exit Sub
        End If
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_Income_Analysis)
    End Sub

    Private Sub IPBalanceAnalysis_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572548), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572604))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_I_P_Balance_Analysis.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572620), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572650))
            Exit Sub
        End If
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.yMqxgFBfJ0p()
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.kFRxIdMikOt(My.Forms.Frm_I_P_Balance_Analysis)
    End Sub

    Private Sub PayoutMgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuPayout.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572666), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572722))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Payout_Mgr.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572738), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572768))
            Exit Sub
        End If
        ' Unlike most screens here, this one opens through zNnxIxxrC3f, and yMqxgFBfJ0p is not
        ' called first. Keep that difference in mind when making the handlers alike.
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.zNnxIxxrC3f(My.Forms.Frm_Payout_Mgr)
    End Sub

    Private Sub IncomeMgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuIncome.Click
        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572784), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572840))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Income_Mgr.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572856), vbOKOnly + vbExclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(572886))
            Exit Sub
        End If
        ' This takes the same path as the payout manager: zNnxIxxrC3f, with no yMqxgFBfJ0p call
        ' before it.
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.zNnxIxxrC3f(My.Forms.Frm_Income_Mgr)
    End Sub

End Class
