Partial Public Class Frm_Bank_Save_Edit
    Inherits Form

    Private U4oXKkjhG9 As Boolean
    Private S4EXNi4RWs As Boolean
    Private MktX1wchf1 As Boolean
    Private AUqXgI4REd As String

    Private Sub ju4MPDcsEZ()

        r9MMI0A6KmP.Text = ""
        mJPMIRUoJy3.Text = ""
        QdHMxmBPkue.Text = ""

        oRlXQlFlAP = 0

        AUqXgI4REd = O9vMxXhm2RV.Text

        ' Both flags are lowered while the date text is cleared and always end up True afterwards.
        If m2QMLn5EyBx.Text = "贷方报销" Or m2QMLn5EyBx.Text = "借方报销" Then
            MktX1wchf1 = False
            S4EXNi4RWs = False
            j5bML5MfI1P.Text = ""
            MktX1wchf1 = True
            S4EXNi4RWs = True
        End If

        KFiMsEs9VY()
        F1eMkDZoSO()

        If MYWMbWYlV59.Checked = False Then
            gU1ML3S919Q.Text = ""
            B7LMbEFo6bs.ImageLocation = ""
            voucherRelativePath = ""
        End If

    End Sub

    Private Sub KFiMsEs9VY()

        Dim lDetype() As Object

        If Not U4oXKkjhG9 Then Return

        Try
            With cls_Bank_Save_Info
                Dim lDealDate As Object = j5bML5MfI1P.Text
                Dim lDealKind As Object = wCBMxDnAf1o.Text

                If Is_Empty(lDealDate) Or Is_Empty(lDealKind) Then
                    KyKMx38o1ir.Text = ""
                    m2QMLn5EyBx.Text = ""
                    QX5MI2gP0IL.Text = ""
                    aySMLLxQeHD.Text = ""
                    SRTMLWreNt0.Text = ""
                    Return
                End If

                ' The third "-" field is the record number; with fewer than three fields the index
                ' throws, which lands in the message box below.
                lDetype = Split(CStr(lDealDate), "-")

                Dim lRecordNum As Object = lDetype(2)
                Dim lDealCardId As Object = cls_Bank_Card_Info.Get_Bank_Card_Id(lRecordNum)

                ' Doubling quotes keeps the record number inside its literal; the join condition
                ' follows the closing quote.
                Dim lSqlKey As Object = Replace(CStr(lRecordNum), "'", "''") & "' and A.Cal_Kind_Id=B.Kind_Id "

                Dim lMainSql As Object
                lMainSql = "  Select A.* From Bank_Record_Info A,Bank_Kind_Info B Where Record_Num ='" & lSqlKey & ""

                Rs = cls_DB.QueryExt(CStr(lMainSql))
                ' EOF is read before the recordset is closed, because only whether a record exists
                ' is needed.
                Dim lEof As Boolean = Rs.EOF
                Rs.Requery()
                Rs.Close()
                Rs = Nothing
                cls_DB.DbDisconnect()

                Dim lNewSerial As Object
                If lEof Then
                    If lDealKind = "" Then
                        lNewSerial = ""
                    Else
                        lNewSerial = .Get_New_Account_Serial(lDealCardId)
                    End If
                Else
                    lNewSerial = .Get_New_Account_Serial(lDealCardId)
                End If

                Dim lCardInfo() As Object
                lCardInfo = Split(CStr(cls_DB.GetInfo(TableBank, KeyBank, "Card_Type|Member_Id|Bank_Name|Bank_Address", lDealCardId)), "|")

                ' The account number is proposed only while iVoXq5MA9w is empty; otherwise the box
                ' keeps its text.
                If Is_Empty(iVoXq5MA9w) Then
                    ' Record number followed by serial, e.g. "R01" and "003" give "R0103".
                    KyKMx38o1ir.Text = CStr(lRecordNum & lNewSerial)
                End If

                m2QMLn5EyBx.Text = CStr(lCardInfo(0))
                ' Field 1 is a member id, shown as the member's name.
                QX5MI2gP0IL.Text = CStr(cls_Member_Info.Get_Member_Name(lCardInfo(1)))
                aySMLLxQeHD.Text = CStr(lCardInfo(2))
                SRTMLWreNt0.Text = CStr(lCardInfo(3))
            End With
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Private Sub jxRMAkfB83()
        Dim lPeriod As Integer = 0

        If Not U4oXKkjhG9 Then Return

        Try
            Dim vDisp_Save_Period As Object = sjvMxEdBMNe.Text

            If Is_Empty(vDisp_Save_Period) Then Return

            ' CInt throws on a non-numeric period, which the handler reports.
            lPeriod = CInt(cls_Bank_Save_Info.Get_Bank_Save_Period(vDisp_Save_Period))

            ' DateAdd clamps to month end, so 31 January plus one month gives the last day of
            ' February.
            Dim lSavePeriod As Object = DateAdd(DateInterval.Month, lPeriod, XqdMLt4CGeP.Value)
            Dim lCountDown As Object

            If IsDate(lSavePeriod) Then
                lCountDown = cls_Bank_Save_Info.Get_Count_Down(lSavePeriod)
            Else
                lCountDown = ""
            End If

            DN5MIt8FteD.Text = CStr(lCountDown)
            ue1MIodpAf4.Text = Format_Date(CStr(lSavePeriod), "")

        Catch ex As Exception

            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")

        End Try

    End Sub

End Class
