Imports VALLERIA
Imports ADODB
Imports cV0f4diHATHKN6iuuF
Imports d5N5F4RpdWOUL186dq
Imports ETSTJN66JF2kELy8Kc

Namespace Global.psywy1tnGLnxifcMxZ
    Partial Module Y2bbfd11ILFS4BuoVH

        Private GeoxIXTL5jR As Object
        Private a5IxIt7aoFS As Object
        Private tRYxIBLfGaN As Object
        Private tH4xIFCOsRQ As Object
        Private TvGxIiNkg1H As Long

        ''' <summary>
        ''' Reads yesterday's and today's rows and leaves a rise caption, or a fixed fallback
        ''' caption, in GeoxIXTL5jR.
        ''' </summary>
        Private Sub rUFxInOMnNE()
            Dim varDate As Date
            Dim lngRecCount As Integer
            Dim strQuery, strTitle As String
            Dim dblStand, dblNowRate, dblNewTop As Double
            Dim arrStr() As String
            Dim blnNewTop As Boolean

            GeoxIXTL5jR = ""
            strTitle = ""

            varDate = DateAdd(DateInterval.Day, -1, Today)

            ReDim arrStr(4)
            arrStr(0) = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801326)
            ' CStr renders the date in the current culture's short date format, so the query text
            ' follows the machine's regional settings.
            arrStr(1) = UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(varDate), tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801488))
            arrStr(2) = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801512)
            arrStr(3) = UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(Today), tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801556))
            arrStr(4) = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801580)
            strQuery = String.Concat(arrStr)

            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.QueryExt(strQuery)
            Try

            lngRecCount = IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.RecordCount
            blnNewTop = (lngRecCount = 2)

            If blnNewTop Then
                IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Filter = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801628) + UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(Today), tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801656))
                ' Today's value is read before the filter is switched to yesterday's date, because
                ' the second filter replaces the first.
                dblNowRate = CDbl(IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Fields(1).Value)

                IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Filter = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801680) + UNpdn3jjtgQwQ1GIbO.pwnxHggTBmL(CStr(varDate), tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801708))
                dblStand = CDbl(IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Fields(1).Value)

                ' Only a strict rise gives a caption. An equal or lower value leaves it empty.
                blnNewTop = (dblNowRate * 1 > dblStand * 1)

                If blnNewTop Then
                    ' For example, 12.50 today against 10.25 yesterday gives 2.25. "##0.00" keeps
                    ' extra whole digits, so 1234.5 prints as "1234.50".
                    dblNewTop = dblNowRate - dblStand

                    ReDim arrStr(4)
                    arrStr(0) = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801732)
                    arrStr(1) = Format(dblNowRate, "##0.00") '今日高度
                    arrStr(2) = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801770)
                    arrStr(3) = Format(dblNewTop, "##0.00") '高度增加
                    arrStr(4) = ")"
                    strTitle = String.Concat(arrStr)

                    ' A caption longer than 30 characters becomes its first 28 plus "...", which
                    ' is 31 characters.
                    blnNewTop = Len(strTitle) > 30

                    If blnNewTop Then
                        strTitle = Mid(strTitle, 1, 28) + "..."
                    End If
                End If
            End If

            blnNewTop = UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(strTitle)
            If blnNewTop Then
                strTitle = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801816)
            End If

            GeoxIXTL5jR = strTitle

            Finally
            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2.Close()
            IvMVFjmINM6r8NkuBh.s8uxIuTcCe2 = Nothing
            IvMVFjmINM6r8NkuBh.Qfwx3NuOw8n.DbDisconnect()
            End Try

        End Sub

        Public Sub SpgxIfgcJ1W()
            Dim varDateText, varToday As Object
            Dim intDay, intMonth, intYear As Integer
            Dim isTitleExist As Boolean

            Try

                rUFxInOMnNE()

                GWyxIew3Plr()

                ' Cleared on every call because the lines below append with &=.
                tH4xIFCOsRQ = ""

                ' Now is read once, so the year, month and day all come from the same instant even
                ' across midnight.
                varToday = Now

                intYear = Year(CDate(varToday))
                intMonth = Month(CDate(varToday))
                intDay = DateAndTime.Day(CDate(varToday))

                varDateText = IvMVFjmINM6r8NkuBh.hTSx3wmMRIk.D0(intYear, intMonth, intDay)
                varDateText = tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801832) & varDateText & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801838)

                isTitleExist = Not UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(IvMVFjmINM6r8NkuBh.JNmxI03VYuh)

                If isTitleExist Then
                    tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801844) & IvMVFjmINM6r8NkuBh.aLoxIEsgqoA & IvMVFjmINM6r8NkuBh.JNmxI03VYuh & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801854) & varDateText & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801860)
                Else
                    tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801866) & IvMVFjmINM6r8NkuBh.aLoxIEsgqoA & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801876) & varDateText & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801882)
                End If

                tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801888)

                tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801900) & IvMVFjmINM6r8NkuBh.wcMxIlbkSEZ & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801910)

                tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801916) & IvMVFjmINM6r8NkuBh.yIPxI6LrBoO & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801926)

                isTitleExist = Not UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(IvMVFjmINM6r8NkuBh.PClxILN2ljO)

                If isTitleExist Then
                    tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801932) & IvMVFjmINM6r8NkuBh.PClxILN2ljO & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801946)
                Else
                    tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801952)
                End If

                tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801958) & IvMVFjmINM6r8NkuBh.oVLxIJ8t764 & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801968)

                tH4xIFCOsRQ &= a5IxIt7aoFS & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801974)

                tH4xIFCOsRQ &= tRYxIBLfGaN & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801980)

                tH4xIFCOsRQ &= tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801986) & IvMVFjmINM6r8NkuBh.kKVxI88CZGP & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(801996)

                tH4xIFCOsRQ &= GeoxIXTL5jR & tP2EFTTpDdevTJcmwC.zbPxagZoIwl(802002)

                ' Added last with no separator after it, so it becomes the final element of the
                ' split.
                tH4xIFCOsRQ &= TvGxIiNkg1H

                ' A count of -1 means no limit, and Binary compares the separator exactly.
                IvMVFjmINM6r8NkuBh.kwix3DtCe8j = Split(CStr(tH4xIFCOsRQ), tP2EFTTpDdevTJcmwC.zbPxagZoIwl(802008), -1, CompareMethod.Binary)

            Catch ex As Exception
                ' On any exception, kwix3DtCe8j keeps its earlier value.
                MsgBox("异常:" & ex.Message, MsgBoxStyle.Exclamation, "异常")
            End Try

        End Sub
    End Module
End Namespace
