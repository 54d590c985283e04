Imports System.IO.File

Partial Public Class Frm_FixedAssets_Edit
    Inherits Form

    Private CurrentFixedId As String
    Private OriginalFixedPeople As String

    Private Function Save_Fixed_Asset() As Boolean
        Dim sql As String = ""
        Save_Fixed_Asset = False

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

        Djrq = dtpFixedAcquiredDate.Value
        Fsje = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtAmt)
        djlx = txtFixedCategory.Text
        zy = txtFixedAcquireWay.Text
        xmmc = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtFixedName)
        ksbm = txtFixedPeople.Text
        ksmx = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtFixedPlace)
        ly = txtFixedScrapWay.Text
        yt = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtFixedTypeModel)
        bz = ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.oXRxgZ47mmi(txtRemark)
        IsChecked = cbIncludeScrap.Checked
        tlrq = dtpFixedScrapDate.Value
        Pzlj = txtFilePath.Text

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ly) Then
            ly = ""
        End If

        TabMain.SelectTab(0)

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(djlx) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460788), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460810))
            txtFixedCategory.Text = ""
            txtFixedCategory.Focus()
            txtFixedCategory.DroppedDown = True
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(xmmc) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460826), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460848))
            txtFixedName.Text = ""
            txtFixedName.Focus()
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ksmx) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460864), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460886))
            txtFixedPlace.Text = ""
            txtFixedPlace.Focus()
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ksbm) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460902), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460922))
            txtFixedPeople.Text = ""
            txtFixedPeople.Focus()
            txtFixedPeople.DroppedDown = True
            Exit Function
        End If

        If ksbm <> OriginalFixedPeople Then
            If Not cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.rnox3IosEMD.isFamilyMemberEnabled(txtFixedPeople, CStr(ksbm), d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460938)) Then
                Exit Function
            End If
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(zy) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460948), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460970))
            txtFixedAcquireWay.Text = ""
            txtFixedAcquireWay.Focus()
            txtFixedAcquireWay.DroppedDown = True
            Exit Function
        End If

        If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Fsje) Then
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(460986), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461004))
            txtAmt.Text = ""
            txtAmt.Focus()
            Exit Function
        End If

        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.fpXxghNQCRs(txtAmt, 0.0, 1.0E+13) Then
            Exit Function
        End If

        If IsChecked Then
            If DateDiff(DateInterval.Day, CDate(tlrq), CDate(Djrq)) >= 0 Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461020), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461048))
                dtpFixedScrapDate.Value = Today
                dtpFixedScrapDate.Focus()
                Exit Function
            End If

            If ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(ly) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461064), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461086))
                txtFixedScrapWay.Text = ""
                txtFixedScrapWay.Focus()
                txtFixedScrapWay.DroppedDown = True
                Exit Function
            End If
        End If

        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(Pzlj) Then
            If Not Exists(CStr(Pzlj)) Then
                MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461102), MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461138))
                Exit Function
            End If
        End If

        If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(CurrentFixedId) Then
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

            If Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(CurrentFixedId) Then
                NowDjabh = CurrentFixedId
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

            Save_Fixed_Asset = True

            ReInit_UI()
        Catch ex As Exception
            MsgBox(d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461894) & ex.Message, MsgBoxStyle.Exclamation, d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC.zbPxagZoIwl(461930))
        End Try
    End Function
End Class
