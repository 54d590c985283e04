' Fills parts of the note form from the date picker and the title box. It shows the picked date as
' a Gregorian date line with its weekday, a relative-day tag, the calendar kind and any solar
' term. It also shows the highest stored ID for the current title and asks a shared helper to
' create a node named after the title. The three routines do not call each other. The ID lookup
' keeps its recordset in the shared rsStandard field.
Imports System.Data.OleDb
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, makeNote returns at once and creates no node.
    ''' </summary>
    Dim _needModifyDefaultNote As Boolean

    Private Sub showSolarDate()
        Dim weekNames As String() = New String() {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
        Dim sYear As String = ""
        Dim sMonth As String = ""
        Dim sDay As String = ""

        Try
            Dim sDate, sum, dayDiff, weekIndex, monthText, dayText, solarKey, solarTerm, calendarFlag
            Dim firstChar As String, dateText As String, calendarName As String
            Dim bcParts As String(), dateParts As String()
            ' The pattern gives month and day without padding, so they are padded separately below
            ' for the solar-term key.
            sDate = FormatDateStr(CStr(dtpkDateCC.Value), "yyyy-M-d")
            firstChar = Strings.Left(CStr(sDate), 1)
            ' A leading minus would make Split return an empty first element, so the sign is
            ' stripped, the rest is split, and the sign goes back onto the year.
            If firstChar = "-" Then
                ' 公元前的年份带负号
                sYear = Strings.Right(CStr(sDate), Len(sDate) - 1)
                bcParts = Split(sYear, "-")
                sYear = firstChar & bcParts(0)
                sMonth = bcParts(1)
                sDay = bcParts(2)
            Else
                dateParts = Split(CStr(sDate), "-")
                sYear = dateParts(0)
                sMonth = dateParts(1)
                sDay = dateParts(2)
            End If
            dateText = ""
            '当天 星期几
            weekIndex = gLunar.gWeek(sYear, sMonth, sDay)
            If CDbl(sMonth) * 1 < 10 Then
                monthText = "0" & sMonth
            Else
                monthText = sMonth
            End If
            If CDbl(sDay) * 1 < 10 Then
                dayText = "0" & sDay
            Else
                dayText = sDay
            End If
            If CDbl(sYear) * 1 <= 0 Then
                ' Year numbering has a year zero here, so year 0 shows as 1 BC (0 × -1 + 1) and
                ' year -1 shows as 2 BC.
                dateText = "公元前" & CDbl(sYear) * -1 + 1 & "年" & sMonth & "月" & sDay & "日"
            Else
                dateText = "公元" & sYear & "年" & sMonth & "月" & sDay & "日"
            End If
            dateText = "公历 " & dateText & "（" & weekNames(CInt(weekIndex)) & "）"
            sum = dateText
            ' Relative tags are checked only for years within one of the current year. dayDiff is
            ' today minus the picked date, so 1 means yesterday and -1 means tomorrow.
            If Year(Today) = CDbl(sYear) Or Year(Today) + 1 = CDbl(sYear) Or Year(Today) - 1 = CDbl(sYear) Then
                '获取天数差
                dayDiff = DateDiff(DateInterval.Day, DateSerial(CInt(sYear), CInt(sMonth), CInt(sDay)), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If dayDiff = 2 Then
                    sum &= "(前天)"
                End If
                If dayDiff = 1 Then
                    sum &= "(昨天)"
                End If
                If dayDiff = 0 Then
                    sum &= "(今天)"
                End If
                If dayDiff = -1 Then
                    sum &= "(明天)"
                End If
                If dayDiff = -2 Then
                    sum &= "(后天)"
                End If
            End If
            '添加 二十四节气
            solarKey = sYear & "-" & monthText & "-" & dayText
            solarTerm = gLunar.lSolarTerm(solarKey)
            ' A flag of 1 labels the date Gregorian and 0 labels it Julian. Any other value adds
            ' no label.
            calendarFlag = gLunar.ifGr(sYear, sMonth, sDay, 1)
            calendarName = ""
            If calendarFlag = 1 Then
                calendarName = "（格里历）"
            ElseIf calendarFlag = 0 Then
                calendarName = "（儒略历）"
            End If
            If Not IsEmptyValue(calendarName) Then
                sum &= calendarName
            End If
            If Not IsEmptyValue(solarTerm) Then
                sum &= " " & solarTerm
            End If
            txtLunar.Text = CStr(sum)

        Catch ex As Exception
            ' Any failure while parsing or looking up leaves txtLunar unchanged and only shows a
            ' message.
            MsgBox("选择日期时发生错误!" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try

    End Sub
    Private Sub getNoteTitleNowYear()
        Try
            Dim strWhere, maxID, strSql, noteTitle
            strWhere = ""
            maxID = 0
            noteTitle = txtCCTitle.Text
            If Not IsEmptyValue(noteTitle) Then
                ' Single quotes in the title are doubled so the value stays inside the SQL
                ' literal. An empty title adds no filter, so the highest ID in the whole table is
                ' shown.
                strWhere = " where NoteTitle = '" & Replace(CStr(noteTitle), "'", "''") & "'"
            End If
            strSql = "select max(ID) as ID from NoteAffairInfo" & strWhere
            rsStandard = gDbHelper.QueryExt(CStr(strSql))
            maxID = rsStandard.Fields("ID").Value
            lblCCID.Text = CStr("编号: " & maxID & "号")
        Catch ex As Exception
            MsgBox("设置默认大事件标题 时发生错误!" & vbCr & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    Private Sub makeNote()
        Try
            If _needModifyDefaultNote Then
                Exit Sub
            End If
            Dim noteTitle, noteText
            noteText = txtCCTitle.Text
            ' An empty title gives the placeholder "-" as the node name. Otherwise the title is
            ' wrapped, so text X gives 大事件(X).
            noteTitle = "-"
            If Not IsEmptyValue(noteText) Then
                noteTitle = "大事件(" & noteText & ")"
            Else
                noteText = ""
            End If
            Call cc_Share.NoteCMakeNode(get_BelongLogID(), CStr(noteTitle))
        Catch ex As Exception
            MsgBox("生成百宝箱时发生错误!" & vbCr & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
End Class
