Imports System.Data.OleDb
Imports ADODB
Imports JRO
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.xml
Imports VB = Microsoft.VisualBasic

Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Private Sub Check_Account_Code()
        Dim s_Text, s_Query, s_Type, s_Code, s_Key
        Dim s_TmpStr() As Object
        Try
            If Not S4EXNi4RWs Then
                Exit Sub
            End If
            s_Text = Me.j5bML5MfI1P().Text
            If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(s_Text) Or Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(iVoXq5MA9w) Then
                Exit Sub
            End If
            ' The text must split into at least three parts because indexes 1 and 2 are read.
            ' Shorter text raises an index error, which the Catch below reports in a message box.
            s_TmpStr = Split(CStr(s_Text), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317704))
            s_Code = s_TmpStr(2)
            s_Type = s_TmpStr(1)
            If s_Type <> d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317710) Then
                Exit Sub
            End If
            ' Single quotes are doubled so the code can sit inside a quoted SQL literal without
            ' ending it early.
            s_Key = Replace(CStr(s_Code), "'", "''") & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317718)
            s_Query = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317730) & s_Key & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317832)
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.QueryExt(CStr(s_Query))
            ' Only EOF is tested, so any returned row, not a particular match count, counts as the
            ' code already existing.
            If Not cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.EOF Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317838), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317896))
                ' Clearing this flag makes any nested call to this method during the text reset
                ' below return at the first check, so the cleared box is not looked up again. It
                ' is set back to True afterwards.
                S4EXNi4RWs = False
                Me.j5bML5MfI1P().Text = ""
                Me.j5bML5MfI1P().Focus()
                S4EXNi4RWs = True
            End If
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317912) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317948))
        End Try
    End Sub
    Private Sub Frm_Bank_Save_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If Not isOpenedFromMainMgr Then
                ' The parent's method is called by name at run time, so a missing or renamed
                ' member fails only here. Setting the flag afterwards stops a second close from
                ' calling it again.
                CallByName(My_Parent_Form, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317964), CallType.Method)
                isOpenedFromMainMgr = True
            End If
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.moix3PpjLHF.Insert(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.moix3PpjLHF.Get_module_name(Me.Name), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(317998))
            psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.DVwxIrWlgtT(Me)
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318006) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318042))
        End Try
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub Btn_Execute_Click(sender As Object, e As EventArgs)
        eb6MBb7Z0g()
    End Sub
    Private Sub Btn_Amount_Focus_Click(sender As Object, e As EventArgs)
        Me.r9MMI0A6KmP().Focus()
    End Sub
    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs)
        cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.moix3PpjLHF.Insert(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.moix3PpjLHF.Get_module_name(Me.Name), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318058))
        aG7MiqXJoi()
    End Sub
    Private Sub Btn_Save_Next_Click(sender As Object, e As EventArgs) Handles CmdSaveContinue.Click
        Try
            If Not zYqMb7R1EG() Then
                Exit Sub
            End If
            Me.r9MMI0A6KmP().Focus()
            o9IM9gX0GH()
            KFiMsEs9VY()
            jxRMAkfB83()
            F1eMkDZoSO()
            omCMcmt76r()
            MIcMw8CJ28()
            Y9kM7e1UOe()
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318066) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318102))
        End Try
    End Sub
    Private Sub Btn_Save_Close_Click(sender As Object, e As EventArgs) Handles CmdSaveClose.Click
        If Not zYqMb7R1EG() Then
            Exit Sub
        End If
        Close()
    End Sub
    Private Sub Btn_Next_Click(sender As Object, e As EventArgs) Handles dtpValidDate.ValueChanged
        jxRMAkfB83()
        MIcMw8CJ28()
    End Sub
    Private Sub Btn_Check_Click(sender As Object, e As EventArgs) Handles txtCardNo.SelectedValueChanged
        Check_Account_Code()
        i20MTx41ol()
        KFiMsEs9VY()
        F1eMkDZoSO()
    End Sub
    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles txtSavePeriod.SelectedValueChanged
        jxRMAkfB83()
        MIcMw8CJ28()
        Y9kM7e1UOe()
    End Sub
    Private Sub Btn_New_Click(sender As Object, e As EventArgs) Handles txtSaveType.SelectedValueChanged
        omCMcmt76r()
        MIcMw8CJ28()
        KFiMsEs9VY()
        Y9kM7e1UOe()
    End Sub
    Private Sub Btn_Transfer_Click(sender As Object, e As EventArgs) Handles CmdTranferLiveSave.Click
        ' The first check comes before the permission check. When it fails, the message is shown
        ' and NO1xHnRY19v runs before leaving.
        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.VJYxHKkUQio() Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318118), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318174))
            ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.NO1xHnRY19v()
            Exit Sub
        End If
        If cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qjdx3MOZVbl.User_Cmd_Operation_Allowed(Me.e3qMZ0vgX95().Name, Me.Name) = False Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318190), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318220))
            Exit Sub
        End If
        Try
            ' The transfer window is the My.Forms default instance, so repeated clicks refill the
            ' same form and overwrite whatever was there.
            With My.Forms.Frm_Bank_Transfer_Live
                .AccountId = iVoXq5MA9w
                .XqdMLt4CGeP().Value = Me.XqdMLt4CGeP().Value
                .KyKMx38o1ir().Text = Me.KyKMx38o1ir().Text
                .j5bML5MfI1P().Text = Me.j5bML5MfI1P().Text
                .PqLMxLFDcfI().Text = Me.PqLMxLFDcfI().Text
                .m2QMLn5EyBx().Text = Me.m2QMLn5EyBx().Text
                .QX5MI2gP0IL().Text = Me.QX5MI2gP0IL().Text
                .aySMLLxQeHD().Text = Me.aySMLLxQeHD().Text
                .SRTMLWreNt0().Text = Me.SRTMLWreNt0().Text
                .wCBMxDnAf1o().Text = Me.wCBMxDnAf1o().Text
                .sjvMxEdBMNe().Text = Me.sjvMxEdBMNe().Text
                .ue1MIodpAf4().Text = Me.ue1MIodpAf4().Text
                .DN5MIt8FteD().Text = Me.DN5MIt8FteD().Text
                .r9MMI0A6KmP().Text = Me.r9MMI0A6KmP().Text
                .cBbMfci0IGy().Text = Me.cBbMfci0IGy().Text
                .dpTMIV4HrQk().Text = Me.dpTMIV4HrQk().Text
                .amgMI5ahMPL().Text = Me.amgMI5ahMPL().Text
                .jtYMIhONqYb().Text = Me.jtYMIhONqYb().Text
                .EaMMIEdYeQu().Text = Me.EaMMIEdYeQu().Text
                ' The rate comes from the shared value rather than this form and is shown as a
                ' percent with four decimals, for example 0.0125 shown as 1.2500%.
                .QgZMIBD7fhw().Text = FormatPercent(cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.wYJxIp79XRg, 4)
                .h7TMIiNRQ7C().Text = Me.h7TMIiNRQ7C().Text
                .AU7MIO8dEds().Text = Me.AU7MIO8dEds().Text
                .McHMIXiTZ2r().Text = Me.McHMIXiTZ2r().Text
                .Xf6MI3Fnb5f().Text = Me.Xf6MI3Fnb5f().Text
                psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.a6pxIhqxyWe(My.Forms.Frm_Bank_Transfer_Live)
            End With
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318236) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318272))
        End Try
    End Sub
    Private Sub Txt_Amount_Validated(sender As Object, e As EventArgs) Handles txtPrincipalAmt.Validated
        Dim d_Diff As Double
        ' Amounts outside 0 to 10,000,000,000,000 stop here, before the remaining amount is worked
        ' out.
        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.fpXxghNQCRs(Me.r9MMI0A6KmP(), 0.0, 10000000000000.0) Then
            Exit Sub
        End If
        With Me
            ' The difference is worked out only when both boxes hold numbers. Otherwise the
            ' remaining box keeps its old text. For example, 1500 minus 1200.5 gives 299.5 before
            ' the helper call with 4.
            If IsNumeric(.r9MMI0A6KmP().Text) And IsNumeric(.mJPMIRUoJy3().Text) Then
                d_Diff = CDbl(.r9MMI0A6KmP().Text) - CDbl(.mJPMIRUoJy3().Text)
                .cAhMIgNYBCK().Text = CStr(ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.pXQxQUmJU44(d_Diff, 4))
            End If
        End With
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.SWNxQlc8xPC(Me.r9MMI0A6KmP())
        MIcMw8CJ28()
    End Sub
    Private Sub Txt_Amount_Enter(sender As Object, e As EventArgs)
        ' The tab control's position is added to the selected tab's position, giving a location
        ' relative to the form rather than the tab.
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.O9PxgmtUYuG(Me, Me.r9MMI0A6KmP(), Me.AyHMLXBC5md().Top + Me.AyHMLXBC5md().SelectedTab.Top, Me.AyHMLXBC5md().Left + Me.AyHMLXBC5md().SelectedTab.Left)
    End Sub
    Private Sub Btn_Clear_Click(sender As Object, e As EventArgs)
        Me.QdHMxmBPkue().Text = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(318288)
        ' The counter goes back to zero before vX3M2PwGJ0 runs.
        oRlXQlFlAP = 0
        vX3M2PwGJ0()
    End Sub
End Class
