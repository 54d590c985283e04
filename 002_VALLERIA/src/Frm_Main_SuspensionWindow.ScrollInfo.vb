' Builds a list of calendar and holiday text lines from m_Main and slides them one at a time into
' a label from the left edge of the window. LunLiudisplayInfo calls CheckLunLiuTodayLottery to
' rebuild tempMsg with today's holiday entries, joins that with date, calendar, InfoList and
' timeOut text, and splits the result on vbCrLf into tmpArray. ShowScroll needs tmpArray filled
' first; each call shows tmpArray(msgNum), then advances msgNum, wrapping back to 0 once it passes
' the last index. SetRegion can clip the form to an ellipse shape.
Partial Public Class Frm_Main_SuspensionWindow
    Inherits System.Windows.Forms.Form

    Private msgNum As Integer
    Private timeOut As Double
    Dim tempMsg As String

    ''' <summary>
    ''' Only HolidayData rows whose column 2 is a valid date falling today contribute text: column
    ''' 4, plus any result of getHowMuchHoliday built from columns 2, 6 and 7.
    ''' </summary>
    Private Sub CheckLunLiuTodayLottery()
        Dim lottery(,) As Object
        Dim i As Integer
        Dim dt As Object
        Dim ss As Object
        Dim dayDiff As Integer
        Dim liuInfo As Object

        Try
            lottery = m_Main.HolidayData
            ' Reset so that repeated calls don't pile up entries from earlier runs.
            tempMsg = ""
            ' The loop runs from 1 to UBound+1 and indexes with i-1, so it covers rows 0 through
            ' UBound.
            For i = 1 To UBound(lottery) + 1
                dt = lottery(i - 1, 2)
                If IsDate(dt) Then
                    dayDiff = DateDiff(DateInterval.Day, Today, CDate(dt))
                    If dayDiff = 0 Then
                        ss = lottery(i - 1, 4)
                        If InStr(ss, "") > 0 Then
                            ' Long names are cut short: a 20-character value keeps its first 14
                            ' characters and gets a trailing space.
                            If Len(ss) > 16 Then
                                tempMsg = tempMsg & Mid(ss, 1, 14) & " "
                            Else
                                tempMsg = tempMsg & ss
                            End If
                        Else
                            ' In this branch the limit is lower: anything over 8 characters keeps
                            ' only its first 6.
                            If Len(ss) > 8 Then
                                tempMsg = tempMsg & Mid(ss, 1, 6) & ""
                            Else
                                tempMsg = tempMsg & ss
                            End If
                        End If

                        liuInfo = m_Main.HolidayCalc.getHowMuchHoliday(lottery(i - 1, 2), lottery(i - 1, 6), lottery(i - 1, 7))
                        If Not m_Common.IsEmptyValue(liuInfo) Then
                            tempMsg = tempMsg & ("" & liuInfo & "")
                        End If
                        tempMsg &= ""
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox("CheckLunLiuTodayLottery err==>" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Public Sub LunLiudisplayInfo()
        Dim str As String
        Dim info As Object
        Dim infoText As String
        Dim pos As Integer
        Dim headText As String
        Dim part1 As String
        Dim part2 As String
        Dim partText As String
        Dim tailText As String
        Dim arr() As String
        Dim i As Integer

        Try
            ReloadADO()
            ' This must run before tempMsg is read further down, because it is what rebuilds
            ' tempMsg.
            CheckLunLiuTodayLottery()

            str = ""
            str = str & "" & m_Main.DateText & ""
            str = str & m_Main.WeekText & ""
            str = str & m_Main.LunarText & ""
            str = str & m_Main.TermText & ""
            str = str & m_Main.FestivalText & ""
            str = str & "" & m_Main.ExtraText & ""

            ' InfoList(4) wins whenever it has a value; InfoList(6) is consulted only when
            ' InfoList(4) is empty.
            If Not m_Common.IsEmptyValue(m_Main.InfoList(4)) Then
                str = str & (m_Main.InfoList(4) & "")
            Else
                info = m_Main.InfoList(6)
                If Not m_Common.IsEmptyValue(info) Then
                    pos = InStr(info, "")
                    infoText = ""
                    If pos > 0 Then
                        headText = Mid(info, 1, InStr(info, "") - 1)
                        ' part1 is the text between a marker and the character 号, with neither end
                        ' included.
                        part1 = Mid(info, InStr(info, "") + 1, InStr(info, "号") - InStr(info, "") - 1)
                        part2 = Mid(info, InStr(info, "") + 1, InStr(info, "") - InStr(info, "") - 1)
                        partText = part1 & "" & part2 & ""
                        tailText = Mid(info, InStr(info, ""), Len(info) - InStr(info, "") + 1)
                        infoText = partText & tailText
                    Else
                        infoText = info
                    End If
                    str = str & infoText & ""
                End If
            End If

            ' timeOut is passed to RoundValue with 2 as the precision argument.
            str = str & ("" & m_Common.RoundValue(timeOut, 2) & "")

            If Not m_Common.IsEmptyValue(tempMsg) Then
                ' Drops the final character of tempMsg before splitting, and empty pieces are
                ' skipped below.
                tempMsg = Mid(tempMsg, 1, Len(tempMsg) - 1)
                arr = Split(tempMsg, "")
                For i = 0 To UBound(arr)
                    If Not m_Common.IsEmptyValue(arr(i)) Then
                        str = str & arr(i) & ""
                    End If
                Next
            End If

            ' Removes the last character, then splits on line breaks; ShowScroll indexes the
            ' resulting tmpArray.
            str = Mid(str, 1, Len(str) - 1)
            tmpArray = Split(str, vbCrLf)

        Catch ex As Exception
            MsgBox("LunLiudisplayInfo err==>" & ex.Message, MsgBoxStyle.Exclamation, "")
            ' On error tmpArray is left unassigned by this call, so it keeps whatever it held
            ' before.
            Return
        End Try
    End Sub

    Private Sub SetRegion(ByVal Ellipse As Boolean)
        Dim rect As System.Drawing.Rectangle
        Dim path As System.Drawing.Drawing2D.GraphicsPath

        Dim width As Integer
        Dim heigth As Integer
        Dim padding As Integer
        Dim sz As System.Drawing.Size

        Try
            If Ellipse Then
                path = New System.Drawing.Drawing2D.GraphicsPath()
                sz = Me.Size
                heigth = sz.Height
                sz = Me.Size
                width = sz.Width
                padding = 20
                path.FillMode = System.Drawing.Drawing2D.FillMode.Winding
                path.AddEllipse(0, 0, width, heigth)
                ' For a 200x100 form the inner rectangle is at (20,20) and measures 160x60. Under
                ' Winding fill it joins the ellipse instead of cutting a hole in it.
                rect = New System.Drawing.Rectangle(padding, padding, width - 2 * padding, heigth - 2 * padding)
                path.AddRectangle(rect)
                Me.Region = New System.Drawing.Region(path)
            Else
                ' Nothing removes the clip, so the window returns to its normal rectangle.
                Me.Region = Nothing
            End If

        Catch ex As Exception
            MsgBox("SetRegion err==>" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

    End Sub

    Private Sub InitNewLabel(ByVal lb As Label)
        Dim Clone As Label

        ' Clone points to the same label object, so these settings change lb itself. Parking it at
        ' -Width puts it just out of view for ShowScroll to slide in.
        Clone = lb
        Clone.Visible = False
        Clone.Left = Clone.Width * -1             '将新Label放置窗口左边(外面)
        Clone = Nothing                         '释放引用

    End Sub

    Private Sub ShowScroll(ByVal lb As Label)
        Dim tmp As Object
        Dim showLabel As Label

        InitNewLabel(lb)
        showLabel = lb
        showLabel.Visible = True
        showLabel.BringToFront()

        ' With 8 lines (UBound 7), the call made after showing index 7 starts again at 0.
        If msgNum > UBound(tmpArray) Then
            msgNum = 0
        End If

        tmp = tmpArray(msgNum)
        Select Case msgNum
            Case 3
                ' Entry 3 shows only the text before its first space.
                showLabel.Text = Mid(tmp, 1, InStr(tmp, " ") - 1)
            Case Else
                showLabel.Text = tmp
        End Select

        If msgNum = 7 Then
            showLabel.ForeColor = Color.Red
        Else
            showLabel.ForeColor = Color.Blue
        End If

        msgNum += 1

        ' The label moves 10 px per pass, and DoEvents lets the window repaint, so the caller
        ' waits until the slide finishes. A 95 px label starts at -95 and ends at 5 after 10
        ' passes; the next line then snaps it to 0.
        Do While showLabel.Left < 0
            With showLabel
                .Left += 10
            End With
            Application.DoEvents()
        Loop

        showLabel.Left = 0
        showLabel = Nothing                   '释放引用
    End Sub

End Class
