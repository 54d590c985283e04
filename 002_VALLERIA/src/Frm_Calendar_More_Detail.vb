' Lists the date that matches one lunar or solar date in every year from 49 years before to 100
' years after the given year, using the shared g_calendar object to convert each year. Callers
' fill the public input fields. Load then shows a short range header, and Shown queues
' ComputeYearList on the thread pool. That method writes the finished table to rtDisplayString and
' its progress to strCompletePercent while it runs. WndProc reads strCompletePercent and
' isCloseCurrForm to decide whether to refuse a close request, and the menu handlers only change
' the text box's font size.
Imports System.Threading

Public Class Frm_Calendar_More_Detail
    ''' <summary>
    ''' Inputs read by ComputeYearList. currGZT and currCstype must be non-empty or the computation
    ''' stops with a message, and currRY must convert with CBool when currCstype is 农历.
    ''' </summary>
    Public currY As Decimal
    Public currM As Decimal
    Public currD As Decimal
    Public currGZT As String
    Public currH As Decimal
    Public cunrMin As Decimal
    Public currRY As String
    Public currCstype As String
    Public banZiShi As Boolean
    ''' <summary>
    ''' Outputs written from the worker thread: the finished table, the progress text, and the
    ''' header built by InitYearRangeInfo.
    ''' </summary>
    Public rtDisplayString As String
    Public strCompletePercent As String
    Public rtInfoStart As String
    ''' <summary>
    ''' Set when the computation gives up or fails, so WndProc stops holding back a close.
    ''' </summary>
    Public isCloseCurrForm As Boolean
    Const nDIVIDE_NIAN = 49
    Const NDIVIDE_RTB_GET_INFO = 100
    Const nDIVIDE_UPDATE_MAPPING = 16

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try
            ' Message 16 is the Windows close request. Returning before MyBase.WndProc drops it,
            ' so the window stays open. Every other message, and any close not caught here, goes
            ' to the base handler.
            If m.Msg = 16 Then
                If Not IsNullString(strCompletePercent) And Not isCloseCurrForm Then
                    If InStr(strCompletePercent, "") <= 0 Then
                        MsgBox("", vbExclamation, "")
                        Return
                    End If
                End If
            End If
            MyBase.WndProc(m)
        Catch ex As Exception
            MsgBox("" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Private Sub InitYearRangeInfo()
        Try
            Dim currY As Decimal = Me.currY
            ' The range runs from currY minus 49 to currY plus 100. For currY 2000 that is 1951 to
            ' 2100, a count of 150.
            Dim nYearStart As Decimal = currY - nDIVIDE_NIAN
            Dim nYearEnd As Decimal = currY + 100
            Dim nYearCount As Decimal = nYearEnd - nYearStart + 1
            Dim bFlag As Boolean

            ' Years at or below zero are shown as their magnitude plus one, so 0 shows as 1 and
            ' -10 shows as 11.
            bFlag = nYearStart * 1 <= 0
            Dim strInfoTmp As String
            If bFlag Then
                strInfoTmp = "" & (nYearStart * -1 + 1) & ""
            Else
                strInfoTmp = "" & nYearStart & ""
            End If

            bFlag = nYearEnd * 1 <= 0
            Dim strInfoTmpD As String
            If bFlag Then
                strInfoTmpD = "" & (nYearEnd * -1 + 1) & ""
            Else
                strInfoTmpD = "" & nYearEnd & ""
            End If

            ' The header text only uses the unclamped range. ComputeYearList clamps it before
            ' building the real table.
            rtInfoStart = "" & strInfoTmp & "" & strInfoTmpD & "" & nYearCount & ""
        Catch ex As Exception
            MsgBox("帮助页面初始化错误:" & ex.Message, vbExclamation, "")
            Return
        End Try

        Return
    End Sub

    Private Sub ComputeYearList()
        Dim currY As Decimal = Me.currY
        Dim currM As Decimal = Me.currM
        Dim currD As Decimal = Me.currD
        Dim currH As Decimal = Me.currH
        Dim cunrMin As Decimal = Me.cunrMin
        Dim strGZT As String = currGZT
        Dim Cstype As String = currCstype
        Dim bBanZiShi As Boolean = banZiShi

        ' Without the time text or the calendar type there is nothing to convert. The flag is set
        ' so the form can be closed.
        If IsNullString(strGZT) Or IsNullString(Cstype) Then
            MsgBox("", vbExclamation, "")
            isCloseCurrForm = True
            Return
        End If

        Dim strNongli As String = ""
        Dim nYearStart As Decimal = currY - nDIVIDE_NIAN
        Dim nYearEnd As Decimal = currY + 100
        Dim arrWeek() As String = {"", "", "", "", "", "", ""}
        Dim strDateInfo As String = ""
        Dim strNongliInfo As String = ""
        Dim strGanZhiInfo As String = ""
        Dim chCr As Char = Chr(13)

        Dim nYearCount As Decimal
        Dim strInfoEnd As String
        Dim strYearStart As String
        Dim strYearEnd As String
        Dim arrColumn1() As String
        Dim arrColumn2() As String
        Dim arrColumn3() As String

        Dim strGZ As String
        Dim bRunYue As Boolean
        Dim strGongliList As String
        Dim strNongliDates As String
        Dim strTimes As String
        Dim nMonth As Decimal
        Dim nDay As Decimal
        Dim nCountGongli As Integer
        Dim nYear As Decimal
        Dim strGongli As String
        Dim arrGongli() As String
        Dim strY As String
        Dim strM As String
        Dim strD As String
        Dim strDatePart As String
        Dim strFirst As String
        Dim arrYMD() As String
        Dim arrYMD2() As String
        Dim strLine As String
        Dim nWeek As Decimal
        Dim strTime As String
        Dim i As Integer

        Dim nCountNongli As Integer
        Dim currY1 As Decimal
        Dim objGr As Object
        Dim strGrInfo As String
        Dim strDateTime As String
        Dim arrNongli() As String
        Dim objWeek As Object
        Dim k As Integer

        Try
            ' The range is clamped to -3999 through 10000. The count is recomputed afterwards so
            ' it matches the loop: for currY 10000, the end becomes 10000 instead of 10100 and the
            ' count is 50.
            If nYearStart * 1 < -3999 Then
                nYearStart = -3999
            End If
            If nYearEnd * 1 > 10000 Then
                nYearEnd = 10000
            End If
            nYearCount = nYearEnd - nYearStart + 1
            strInfoEnd = ""

            If nYearStart * 1 <= 0 Then
                strYearStart = "" & (nYearStart * -1 + 1) & ""
            Else
                strYearStart = "" & nYearStart & ""
            End If
            If nYearEnd * 1 <= 0 Then
                strYearEnd = "" & (nYearEnd * -1 + 1) & ""
            Else
                strYearEnd = "" & nYearEnd & ""
            End If

            ' Lunar branch: each year converts the fixed lunar month and day, with the leap-month
            ' flag and currGZT, to a solar date.
            If Cstype = "农历" Then
                strCompletePercent = ""
                strGZ = currGZT
                bRunYue = CBool(currRY)
                strGongliList = ""
                strNongliDates = ""
                strTimes = ""
                nMonth = currM
                nDay = currD
                nCountGongli = 0

                For nYear = nYearStart * 1 To nYearEnd * 1
                    ' Progress is the share of years started, with no decimals. With 150 years,
                    ' the 75th pass shows 74/150, which is 49%.
                    If nCountGongli <= nYearCount * 1 And nYearCount * 1 > 0 Then
                        strCompletePercent = "" & FormatPercent(nCountGongli / nYearCount * 1, 0)
                        nCountGongli += 1
                    End If

                    strGongli = CStr(g_calendar.ConvertToGongli(nYear, nMonth, nDay, bRunYue, strGZ, False))
                    If strGongli <> "" Then
                        arrGongli = Split(strGongli, "")
                        strY = ""
                        strM = ""
                        strD = ""
                        ' The first field of the conversion result holds the date. When it starts
                        ' with the marker tested below, that character is held aside, the rest is
                        ' split into year, month and day, and the character is put back in front
                        ' of the year.
                        strDatePart = arrGongli(0)
                        strFirst = Microsoft.VisualBasic.Left(strDatePart, 1)
                        If strFirst = "" Then
                            strY = Microsoft.VisualBasic.Right(strDatePart, Len(strDatePart) - 1)
                            arrYMD = Split(strY, "")
                            strY = strFirst & arrYMD(0)
                            strM = arrYMD(1)
                            strD = arrYMD(2)
                        Else
                            arrYMD2 = Split(strDatePart, "")
                            strY = arrYMD2(0)
                            strM = arrYMD2(1)
                            strD = arrYMD2(2)
                        End If

                        ' CDbl throws on non-numeric text. The outer Catch then sets
                        ' isCloseCurrForm.
                        If CDbl(strY) * 1 <= 0 Then
                            strLine = "" & (CDbl(strY) * -1 + 1) & "" & strM & "" & strD & ""
                        Else
                            strLine = "" & strY & "" & strM & "" & strD & ""
                        End If

                        ' The weekday number indexes the seven-entry arrWeek, so any value outside
                        ' 0 to 6 throws.
                        nWeek = CDec(g_calendar.gWeek(strY, strM, strD))
                        strLine = strLine & "" & arrWeek(CInt(nWeek)) & ""
                        strTime = arrGongli(2)
                        ' Drops the last four characters of the time field. A field shorter than
                        ' four characters makes Mid throw.
                        strTime = Mid(strTime, 1, Len(strTime) - 4)
                        strNongliDates = strNongliDates & arrGongli(1) & ""
                        strTimes = strTimes & strTime & ""
                        strGongliList = strGongliList & strLine & ""
                    End If
                Next

                ' No year produced a result, so there is no table to show.
                If IsNullString(strNongliDates) Then
                    MsgBox("", vbExclamation, "")
                    isCloseCurrForm = True
                    Return
                End If

                ' Drops the last character of each list before splitting them into three columns.
                ' The columns are indexed in step below, so a length mismatch throws.
                strNongliDates = Mid(strNongliDates, 1, Len(strNongliDates) - 1)
                strTimes = Mid(strTimes, 1, Len(strTimes) - 1)
                strGongliList = Mid(strGongliList, 1, Len(strGongliList) - 1)
                arrColumn1 = Split(strGongliList, "")
                arrColumn2 = Split(strNongliDates, "")
                arrColumn3 = Split(strTimes, "")

                ' Advances the counter only if the loop left it below the count. With 150 years
                ' the loop already ends at 150, so the last value shown in the loop is 149/150,
                ' which is 99%.
                If nCountGongli < nYearCount * 1 And nYearCount * 1 > 0 Then
                    nCountGongli += 1
                    strCompletePercent = "" & FormatPercent(nCountGongli / nYearCount * 1, 0)
                End If

                strInfoEnd = "" & chCr
                strInfoEnd = strInfoEnd & "" & strYearStart & "" & strYearEnd & "" & nYearCount & "" & chCr
                strInfoEnd = strInfoEnd & "" & chCr
                strInfoEnd = strInfoEnd & "" & chCr
                strInfoEnd = strInfoEnd & "" & chCr

                ' Rows are numbered from 1 in the order lunar text, time, solar date.
                For i = 0 To UBound(arrColumn1)
                    strInfoEnd = strInfoEnd & (i + 1) & "" & arrColumn2(i) & "" & arrColumn3(i) & "" & arrColumn1(i) & chCr
                    ' A spacer line follows every tenth row.
                    If (i + 1) Mod 10 = 0 Then
                        strInfoEnd = strInfoEnd & "" & chCr
                    End If
                Next

                rtDisplayString = strInfoEnd
                ' Progress is cleared only after rtDisplayString holds the full table.
                strCompletePercent = ""
            Else
                ' Solar branch: each year keeps the same month, day and hour and looks up the
                ' lunar date and stem-branch text.
                strCompletePercent = ""
                nCountNongli = 0

                For currY1 = nYearStart * 1 To nYearEnd * 1
                    If nCountNongli <= nYearCount * 1 And nYearCount * 1 > 0 Then
                        strCompletePercent = "" & FormatPercent(nCountNongli / nYearCount * 1, 0)
                        nCountNongli += 1
                    End If

                    ' When ifGr returns -1, the year gets only its date text and no lunar lookup.
                    objGr = g_calendar.ifGr(currY1, currM, currD, 1)
                    If objGr = -1 Then
                        strGrInfo = ""
                        If currY1 * 1 <= 0 Then
                            strGrInfo = "" & (currY1 * -1 + 1) & "" & currM & "" & currD & ""
                        Else
                            strGrInfo = "" & currY1 & "" & currM & "" & currD & ""
                        End If
                        strDateInfo = strDateInfo & "" & strGrInfo & ""
                        strNongliInfo &= ""
                        strGanZhiInfo &= ""
                    Else
                        strDateTime = currY1 & "" & currM & "" & currD & "" & currH
                        ' Skips February 29 in years where isRunNian is false. Such years get no
                        ' row, so row numbers count rows, not years.
                        If (currM = 2 And currD = 29 And g_calendar.isRunNian(currY1, currM, currD) = False) = False Then
                            strNongli = CStr(g_calendar.getNongliFromDate(strDateTime, cunrMin, strGZT, bBanZiShi))
                            If strNongli <> "" Then
                                arrNongli = Split(strNongli, "")
                                objWeek = g_calendar.gWeek(currY1, currM, currD)
                                If currY1 * 1 <= 0 Then
                                    strDateInfo = strDateInfo & "" & (currY1 * -1 + 1) & "" & currM & "" & currD & ""
                                Else
                                    strDateInfo = strDateInfo & "" & currY1 & "" & currM & "" & currD & ""
                                End If
                                ' The row ends with the weekday and GetShiChen's text for the
                                ' hour.
                                strDateInfo &= "" & arrWeek(CInt(objWeek)) & "" & GetShiChen(currH) & ""
                                strNongliInfo = strNongliInfo & arrNongli(0) & ""
                                strGanZhiInfo = strGanZhiInfo & arrNongli(1) & ""
                            End If
                        End If
                    End If
                Next

                If IsNullString(strDateInfo) Then
                    MsgBox("", vbExclamation, "")
                    isCloseCurrForm = True
                    Return
                End If

                strDateInfo = Mid(strDateInfo, 1, Len(strDateInfo) - 1)
                strNongliInfo = Mid(strNongliInfo, 1, Len(strNongliInfo) - 1)
                strGanZhiInfo = Mid(strGanZhiInfo, 1, Len(strGanZhiInfo) - 1)
                arrColumn1 = Split(strDateInfo, "")
                arrColumn2 = Split(strNongliInfo, "")
                arrColumn3 = Split(strGanZhiInfo, "")

                If nCountNongli < nYearCount * 1 And nYearCount * 1 > 0 Then
                    nCountNongli += 1
                    strCompletePercent = "" & FormatPercent(nCountNongli / nYearCount * 1, 0)
                End If

                strInfoEnd = "" & chCr
                strInfoEnd = strInfoEnd & "" & strYearStart & "" & strYearEnd & "" & nYearCount & "" & chCr
                strInfoEnd = strInfoEnd & "" & chCr
                strInfoEnd = strInfoEnd & "" & chCr
                strInfoEnd = strInfoEnd & "" & chCr

                For k = 0 To UBound(arrColumn1)
                    strInfoEnd = strInfoEnd & (k + 1) & "" & arrColumn1(k) & "" & arrColumn2(k) & "" & arrColumn3(k) & chCr
                    If (k + 1) Mod 10 = 0 Then
                        strInfoEnd = strInfoEnd & "" & chCr
                    End If
                Next

                rtDisplayString = strInfoEnd
                strCompletePercent = ""
            End If

        Catch ex As Exception
            ' Any failure lets the form close and reports the message. rtDisplayString keeps
            ' whatever it held before.
            isCloseCurrForm = True
            MsgBox("帮助页面初始化错误:" & ex.Message, vbExclamation, "")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Lists leapNum for every value from -1187 to 2301, which is 3489 entries. A line break
    ''' follows each multiple of 50, such as -1150, 0 and 50.
    ''' </summary>
    Public Sub tmpFunc()
        Try
            Dim strDisplayText As String = ""
            Dim j As Integer
            Dim bFlag As Boolean

            Dim tmpChar As Char = Chr(13)
            For j = -1187 To 2301
                strDisplayText &= g_calendar.leapNum(j) & ""
                bFlag = (j Mod 50 = 0)
                If bFlag Then
                    strDisplayText = strDisplayText & "" & tmpChar
                End If
            Next
            rtbDataView.Text = strDisplayText

        Catch ex As Exception
            MsgBox("迭代遍历，闰月错误:" & ex.Message, vbExclamation, "")
            Return
        End Try
    End Sub

    Private Sub ToolStripMenuMagnify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        ' Each menu item passes the text box to a shared font-size helper.
        ZoomInEveryCharacter(Me.rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        ZoomOutEveryCharacter(Me.rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        SetStringFontSizeDefault(Me.rtbDataView)
    End Sub

    Private Sub Frm_Calendar_More_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            g_moduleStatus.Insert(g_moduleStatus.Get_module_name(Me.Name), "开始...")

            isCloseCurrForm = False
            rtDisplayString = ""
            strCompletePercent = ""
            ' The header is built synchronously so the text box shows the range before the slower
            ' table is computed.
            InitYearRangeInfo()
            Me.rtbDataView.Text = rtInfoStart

        Catch ex As Exception
            MsgBox("更多详细页面初始化错误：" & ex.Message, vbExclamation, "")
            Return
        End Try
    End Sub

    Private Sub StartComputeYearList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Shown fires after Load, so the header is already visible. ComputeYearList runs off
            ' the UI thread and only writes fields, never the text box.
            Dim workPoolOverload As New WaitCallback(AddressOf ComputeYearList)
            ThreadPool.QueueUserWorkItem(workPoolOverload)

        Catch ex As Exception
            MsgBox("帮助页面初始化错误:" & ex.Message, vbExclamation, "")
        End Try
    End Sub

    Private Sub Frm_Calendar_More_Detail_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            g_moduleStatus.Insert(g_moduleStatus.Get_module_name(Me.Name), "开始...")

            ' Clears the text and progress so no leftover state carries over if the form is shown
            ' again.
            Me.rtbDataView.Text = ""
            strCompletePercent = ""
            ResetFormStatus(Me)

        Catch ex As Exception
            MsgBox("详细日历关闭错误：" & ex.Message, vbExclamation, "")
        End Try
    End Sub
End Class
