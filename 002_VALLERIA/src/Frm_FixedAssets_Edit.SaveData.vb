Imports System.IO.File

Partial Public Class Frm_FixedAssets_Edit
    Inherits Form

    ''' <summary>
    ''' Holds the id of the record being edited. When it is non-empty, Save_Fixed_Asset picks the
    ''' update confirmation and reuses it as NowDjabh; when it is empty, Get_New_No supplies the
    ''' number.
    ''' </summary>
    Private CurrentFixedId As String
    ''' <summary>
    ''' Compared with the keeper text at save, so the isFamilyMemberEnabled check runs only when the
    ''' keeper differs from this value.
    ''' </summary>
    Private OriginalFixedPeople As String

    Private Function Save_Fixed_Asset() As Boolean
        Dim sql As String = ""
        ' Every early Exit Function below leaves the result False; the value is set True only
        ' after Save_Data returns.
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

        ' CleanControlText is applied to the amount, name, place, model and remark boxes; the
        ' combo texts and the voucher path are taken as typed.
        Djrq = dtpFixedAcquiredDate.Value
        Fsje = AppModules.AppFunctions.CleanControlText(txtAmt)
        djlx = txtFixedCategory.Text
        zy = txtFixedAcquireWay.Text
        xmmc = AppModules.AppFunctions.CleanControlText(txtFixedName)
        ksbm = txtFixedPeople.Text
        ksmx = AppModules.AppFunctions.CleanControlText(txtFixedPlace)
        ly = txtFixedScrapWay.Text
        yt = AppModules.AppFunctions.CleanControlText(txtFixedTypeModel)
        bz = AppModules.AppFunctions.CleanControlText(txtRemark)
        IsChecked = cbIncludeScrap.Checked
        tlrq = dtpFixedScrapDate.Value
        Pzlj = txtFilePath.Text

        ' ly becomes an empty string so it can be appended to the record string, and the scrap-way
        ' check further down still treats it as missing.
        If AppModules.AppFunctions.IsEmptyOrDbNull(ly) Then
            ly = ""
        End If

        ' The tab is selected before any check, so a failed check ends with the first tab showing.
        TabMain.SelectTab(0)

        If AppModules.AppFunctions.IsEmptyOrDbNull(djlx) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(460788), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(460810))
            txtFixedCategory.Text = ""
            txtFixedCategory.Focus()
            txtFixedCategory.DroppedDown = True
            Exit Function
        End If

        If AppModules.AppFunctions.IsEmptyOrDbNull(xmmc) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(460826), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(460848))
            txtFixedName.Text = ""
            txtFixedName.Focus()
            Exit Function
        End If

        If AppModules.AppFunctions.IsEmptyOrDbNull(ksmx) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(460864), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(460886))
            txtFixedPlace.Text = ""
            txtFixedPlace.Focus()
            Exit Function
        End If

        If AppModules.AppFunctions.IsEmptyOrDbNull(ksbm) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(460902), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(460922))
            txtFixedPeople.Text = ""
            txtFixedPeople.Focus()
            txtFixedPeople.DroppedDown = True
            Exit Function
        End If

        ' A keeper equal to OriginalFixedPeople skips the member check; any other value must pass
        ' isFamilyMemberEnabled, or the save ends here.
        If ksbm <> OriginalFixedPeople Then
            If Not SharedState.GlobalDefinitions.FamilyMember.isFamilyMemberEnabled(txtFixedPeople, CStr(ksbm), StringLookup.HiddenStringTable.GetHiddenText(460938)) Then
                Exit Function
            End If
        End If

        If AppModules.AppFunctions.IsEmptyOrDbNull(zy) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(460948), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(460970))
            txtFixedAcquireWay.Text = ""
            txtFixedAcquireWay.Focus()
            txtFixedAcquireWay.DroppedDown = True
            Exit Function
        End If

        If AppModules.AppFunctions.IsEmptyOrDbNull(Fsje) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(460986), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(461004))
            txtAmt.Text = ""
            txtAmt.Focus()
            Exit Function
        End If

        ' A failed ValidateNumericInput exits with no message from this method.
        If Not AppModules.AppFunctions.ValidateNumericInput(txtAmt, 0.0, 1.0E+13) Then
            Exit Function
        End If

        If IsChecked Then
            ' DateDiff counts days from tlrq to Djrq, so the scrap date must fall strictly after
            ' acquisition. A scrap date one day later gives -1 and passes; the same day gives 0
            ' and is rejected.
            If DateDiff(DateInterval.Day, CDate(tlrq), CDate(Djrq)) >= 0 Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(461020), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(461048))
                dtpFixedScrapDate.Value = Today
                dtpFixedScrapDate.Focus()
                Exit Function
            End If

            If AppModules.AppFunctions.IsEmptyOrDbNull(ly) Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(461064), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(461086))
                txtFixedScrapWay.Text = ""
                txtFixedScrapWay.Focus()
                txtFixedScrapWay.DroppedDown = True
                Exit Function
            End If
        End If

        If Not AppModules.AppFunctions.IsEmptyOrDbNull(Pzlj) Then
            ' Exists is System.IO.File.Exists, reached through the Imports at the top; a path to a
            ' missing file blocks the save.
            If Not Exists(CStr(Pzlj)) Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(461102), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(461138))
                Exit Function
            End If
        End If

        ' The confirmation wording depends on whether an existing id is being edited or a new
        ' record will be numbered.
        If Not AppModules.AppFunctions.IsEmptyOrDbNull(CurrentFixedId) Then
            confirmText = StringLookup.HiddenStringTable.GetHiddenText(461154)
        Else
            confirmText = StringLookup.HiddenStringTable.GetHiddenText(461172)
        End If

        ' The box offers only Yes and No, so Yes is the only way on to the save.
        If MsgBox(confirmText, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringLookup.HiddenStringTable.GetHiddenText(461196)) = MsgBoxResult.No Then
            Exit Function
        End If

        Try
            ' djabh is the part of the category text before the separator marker: if the marker
            ' starts at position 5, djabh is the first 4 characters. Without the marker, InStr
            ' gives 0 and Left gets -1 and throws, which lands in the Catch.
            djabh = Strings.Left(CStr(djlx), InStr(CStr(djlx), StringLookup.HiddenStringTable.GetHiddenText(461212)) - 1)

            jb = SharedState.GlobalDefinitions.FixedAssetsInfo

            If Not AppModules.AppFunctions.IsEmptyOrDbNull(CurrentFixedId) Then
                NowDjabh = CurrentFixedId
            Else
                NowDjabh = jb.Get_New_No(djabh, Djrq)
            End If

            If Not AppModules.AppFunctions.IsEmptyOrDbNull(Pzlj) Then
                ' The voucher file is copied only when a path was given; otherwise
                ' voucherRelativePath keeps its earlier value, which is empty after
                ' ClearAllControls.
                voucherRelativePath = SystemRoutines.AppRoutines.CopyVoucherImageFile(CStr(Pzlj), CStr(NowDjabh), CDate(Djrq))
            End If

            ' The record is one string of values, each followed by a separator piece from the
            ' string table, in a fixed order ending with voucherRelativePath. Adding a value means
            ' placing it, with its separator, at its spot in this sequence.
            sql = djabh & StringLookup.HiddenStringTable.GetHiddenText(461218)
            sql &= NowDjabh & StringLookup.HiddenStringTable.GetHiddenText(461224)
            sql &= xmmc & StringLookup.HiddenStringTable.GetHiddenText(461230)
            sql &= yt & StringLookup.HiddenStringTable.GetHiddenText(461236)
            sql &= ksmx & StringLookup.HiddenStringTable.GetHiddenText(461242)
            ' The keeper is stored as the id from Get_Member_Id, not as the text shown in
            ' txtFixedPeople.
            sql &= SharedState.GlobalDefinitions.FamilyMember.Get_Member_Id(ksbm) & StringLookup.HiddenStringTable.GetHiddenText(461248)
            sql &= zy & StringLookup.HiddenStringTable.GetHiddenText(461254)
            sql &= AppModules.AppFunctions.FormatDateByPattern(CStr(Djrq), StringLookup.HiddenStringTable.GetHiddenText(461260)) & StringLookup.HiddenStringTable.GetHiddenText(461284)
            sql &= Fsje & StringLookup.HiddenStringTable.GetHiddenText(461290)

            ' When the scrap box is unchecked, two fixed pieces from the string table stand in
            ' place of the scrap date and scrap way, and tlrq is not used.
            If IsChecked Then
                sql &= AppModules.AppFunctions.FormatDateByPattern(CStr(tlrq), StringLookup.HiddenStringTable.GetHiddenText(461296)) & StringLookup.HiddenStringTable.GetHiddenText(461320)
                sql &= ly & StringLookup.HiddenStringTable.GetHiddenText(461326)
            Else
                sql &= StringLookup.HiddenStringTable.GetHiddenText(461332)
                sql &= StringLookup.HiddenStringTable.GetHiddenText(461338)
            End If

            sql &= bz & StringLookup.HiddenStringTable.GetHiddenText(461344)
            ' LoginName and the current time are written twice. Now is read separately each time,
            ' so the two times can differ.
            sql &= SharedState.GlobalDefinitions.LoginName & StringLookup.HiddenStringTable.GetHiddenText(461350)
            sql &= AppModules.AppFunctions.FormatDateTimeValue(Now) & StringLookup.HiddenStringTable.GetHiddenText(461356)
            sql &= SharedState.GlobalDefinitions.LoginName & StringLookup.HiddenStringTable.GetHiddenText(461362)
            sql &= AppModules.AppFunctions.FormatDateTimeValue(Now) & StringLookup.HiddenStringTable.GetHiddenText(461368)
            sql &= voucherRelativePath

            jb.Save_Data(StringLookup.HiddenStringTable.GetHiddenText(461374), StringLookup.HiddenStringTable.GetHiddenText(461406), StringLookup.HiddenStringTable.GetHiddenText(461426), sql, CStr(NowDjabh), StringLookup.HiddenStringTable.GetHiddenText(461862), StringLookup.HiddenStringTable.GetHiddenText(461878), True)
            ' Clears only the local reference; SharedState.GlobalDefinitions still holds
            ' FixedAssetsInfo.
            jb = Nothing

            ' True is set before ReInit_UI runs, so an exception from ReInit_UI shows the error
            ' message yet the function still returns True.
            Save_Fixed_Asset = True

            ReInit_UI()
        Catch ex As Exception
            ' Failures from numbering, the file copy or Save_Data show ex.Message and leave the
            ' result False.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(461894) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(461930))
        End Try
    End Function
End Class
