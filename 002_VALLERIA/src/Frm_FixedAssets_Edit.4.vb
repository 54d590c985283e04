Imports System.IO.File

Partial Public Class Frm_FixedAssets_Edit
    Inherits Form

    Private H6rdd5eGf9D As String
    Private r2rddCmkgFR As String

    Private Function KNiz8rr1FB() As Boolean
        Dim sql As String = ""
        KNiz8rr1FB = False

        Dim confirmText As String
        Dim NowDjabh
        Dim Djrq
        Dim Fsje
        Dim IsChecked
        Dim tlrq
        Dim Pzlj
        Dim djlx
        Dim zy
        Dim xmmc
        Dim ksbm
        Dim ksmx
        Dim ly
        Dim yt
        Dim bz
        Dim djabh
        Dim jb As clsFixedAssetsInfo

        Djrq = KXNMpXaYddl.Value
        Fsje = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(DvdMftPJ5M6)
        djlx = ItOMg0ukQnh.Text
        zy = q6BMpmtCGoj.Text
        xmmc = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(TACMgoWQFiX)
        ksbm = DUBMpODMVO3.Text
        ksmx = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(MWQMpGro5Og)
        ly = Rv1MpENLfGm.Text
        yt = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(i5bMpiaPx2J)
        bz = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(PUoMLVd2QUV)
        IsChecked = gDJMpDx1hKX.Checked
        tlrq = TeVMpQhK6bI.Value
        Pzlj = gU1ML3S919Q.Text

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ly) Then
            ly = ""
        End If

        AyHMLXBC5md.SelectTab(0)

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(djlx) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460788), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460810))
            ItOMg0ukQnh.Text = ""
            ItOMg0ukQnh.Focus()
            ItOMg0ukQnh.DroppedDown = True
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(xmmc) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460826), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460848))
            TACMgoWQFiX.Text = ""
            TACMgoWQFiX.Focus()
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ksmx) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460864), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460886))
            MWQMpGro5Og.Text = ""
            MWQMpGro5Og.Focus()
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ksbm) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460902), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460922))
            DUBMpODMVO3.Text = ""
            DUBMpODMVO3.Focus()
            DUBMpODMVO3.DroppedDown = True
            Exit Function
        End If

        If ksbm <> r2rddCmkgFR Then
            If Not cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.rnox3IosEMD.isFamilyMemberEnabled(DUBMpODMVO3, CStr(ksbm), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460938)) Then
                Exit Function
            End If
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(zy) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460948), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460970))
            q6BMpmtCGoj.Text = ""
            q6BMpmtCGoj.Focus()
            q6BMpmtCGoj.DroppedDown = True
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Fsje) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460986), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461004))
            DvdMftPJ5M6.Text = ""
            DvdMftPJ5M6.Focus()
            Exit Function
        End If

        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.fpXxghNQCRs(DvdMftPJ5M6, 0.0, 1.0E+13) Then
            Exit Function
        End If

        If IsChecked Then
            If DateDiff(DateInterval.Day, CDate(tlrq), CDate(Djrq)) >= 0 Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461020), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461048))
                TeVMpQhK6bI.Value = Today
                TeVMpQhK6bI.Focus()
                Exit Function
            End If

            If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ly) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461064), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461086))
                Rv1MpENLfGm.Text = ""
                Rv1MpENLfGm.Focus()
                Rv1MpENLfGm.DroppedDown = True
                Exit Function
            End If
        End If

        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Pzlj) Then
            If Not Exists(CStr(Pzlj)) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461102), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461138))
                Exit Function
            End If
        End If

        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(H6rdd5eGf9D) Then
            confirmText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461154)
        Else
            confirmText = d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461172)
        End If

        If MsgBox(confirmText, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461196)) = MsgBoxResult.No Then
            Exit Function
        End If

        Try
            djabh = Strings.Left(CStr(djlx), InStr(CStr(djlx), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461212)) - 1)

            jb = cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.qgwx3CxZAot

            If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(H6rdd5eGf9D) Then
                NowDjabh = H6rdd5eGf9D
            Else
                NowDjabh = jb.Get_New_No(djabh, Djrq)
            End If

            If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Pzlj) Then
                voucherRelativePath = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.DjixHISbufP(CStr(Pzlj), CStr(NowDjabh), CDate(Djrq))
            End If

            sql = djabh & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461218)
            sql &= NowDjabh & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461224)
            sql &= xmmc & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461230)
            sql &= yt & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461236)
            sql &= ksmx & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461242)
            sql &= cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.rnox3IosEMD.Get_Member_Id(ksbm) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461248)
            sql &= zy & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461254)
            sql &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(Djrq), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461260)) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461284)
            sql &= Fsje & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461290)

            If IsChecked Then
                sql &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(tlrq), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461296)) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461320)
                sql &= ly & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461326)
            Else
                sql &= d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461332)
                sql &= d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461338)
            End If

            sql &= bz & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461344)
            sql &= cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gUIxIwNelRQ & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461350)
            sql &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.MhHxHHBn392(Now) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461356)
            sql &= cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.gUIxIwNelRQ & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461362)
            sql &= ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.MhHxHHBn392(Now) & d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461368)
            sql &= voucherRelativePath

            jb.Save_Data(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461374), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461406), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461426), sql, CStr(NowDjabh), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461862), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461878), True)
            jb = Nothing

            KNiz8rr1FB = True

            jqfzlbc00V()
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461894) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461930))
        End Try
    End Function
End Class
