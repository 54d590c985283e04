Imports VALLERIA.RunLog

Public Class Frm_DiaryInfo
    ''' <summary>
    ''' Holds the diary date as text in year-month-day form, such as "2023-5-7"; a leading "-" marks
    ''' a year of zero or below, such as "-100-3-4". It must be set before the form loads, because
    ''' the Load handler parses it right away.
    ''' </summary>
    Public MyDiaryDate
    Private Sub Show_Data()
        ' Fills the editor with whatever GetDiaryData returns for the current date. Show_DateInfo
        ' calls this as its last step.
        txtDiaryInfo.Text = GetDiaryData(MyDiaryDate)
    End Sub
    ''' <summary>
    ''' Parses MyDiaryDate into a compact key, checks that an entry exists, asks the user to
    ''' confirm, deletes the row, then refreshes the calendar form and closes this one.
    ''' </summary>
    Public Sub DeleteRecord()
        Dim avInfo() As Object  '查询结果拆分后的数组
        Dim sql As String
        Dim Diary_rq As Object  '日期条件
        Dim Diary_info As Object  '查询结果
        Dim tmp As Object
        Dim Diary_day As String  '日
        Dim day_str As Object
        Dim month_str As Object
        Dim scbFlag As String
        Dim avDate() As String  '数组，用于拆分公元前的日期
        Dim avSql() As String  '数组，用于拆分日期
        Dim Diary_Manage As Frm_Calendar_Diary
        Dim Diary_year As String  '年
        Dim Diary_month As String  '月
        Try
            Diary_year = ""
            Diary_month = ""
            Diary_day = ""
            '判断是否为公元前的日期
            scbFlag = Microsoft.VisualBasic.Left(MyDiaryDate, 1)
            ' A leading "-" would give an empty first field in a plain split. So the sign is
            ' stripped, the rest is split, and the sign is put back on the year: "-100-3-4"
            ' becomes year "-100", month "3", day "4".
            If scbFlag = "-" Then
                Diary_year = Microsoft.VisualBasic.Right(MyDiaryDate, Len(MyDiaryDate) - 1)
                avDate = Split(Diary_year, "-")
                Diary_year = scbFlag & avDate(0)
                Diary_month = avDate(1)
                Diary_day = avDate(2)
            Else
                avSql = Split(MyDiaryDate, "-")
                Diary_year = avSql(0)
                Diary_month = avSql(1)
                Diary_day = avSql(2)
            End If

            ' Pads a one-digit month or day with a zero so the key has a fixed width: "2023-5-7"
            ' gives "20230507". A value that already has a leading zero is at least 10 characters'
            ' worth of checks away from padding, since only its numeric value is compared.
            If CDbl(Diary_month) * 1 < 10 Then
                month_str = "0" & Diary_month
            Else
                month_str = Diary_month
            End If
            If CDbl(Diary_day) * 1 < 10 Then
                day_str = "0" & Diary_day
            Else
                day_str = Diary_day
            End If

            tmp = ""
            ' The closing quote is left off here and added when the DELETE statement is built
            ' below.
            Diary_rq = "Diary_Date='" & Diary_year & month_str & day_str
            Diary_info = GetInfo("User_Diary", "Diary_Date", "Diary_Info", Diary_year & month_str & day_str)
            If Not Is_Empty(Diary_info) Then
                ' The looked-up value is split on "|", and only its first field decides whether an
                ' entry exists. An empty result leaves tmp as "", which triggers the "nothing to
                ' delete" warning.
                avInfo = Split(CStr(Diary_info), "|")
                tmp = avInfo(0)
            End If
            If Is_Empty(tmp) Then
                MsgBox("没有可删除的记事信息！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            If MsgBox("将要删除该记事信息，是否确定要删除？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then
                Exit Sub
            End If

            sql = "Delete from User_Diary where " & Diary_rq & "'"
            SqlExt(sql)
            MsgBox("删除记事信息成功！", MsgBoxStyle.Exclamation, "提示")

            ' Refreshes the calendar form's default instance so that the deleted entry disappears
            ' there before this dialog closes.
            Diary_Manage = Frm_Calendar_Diary
            Diary_Manage.Show_Data()
            Diary_Manage = Nothing
            Close()
        Catch ex As Exception
            MsgBox("删除记事信息失败！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the header label from the parsed date: the era, the weekday, a relative-day tag, the
    ''' Gregorian or Julian marker and any solar term. Then it loads the diary text.
    ''' </summary>
    Private Sub Show_DateInfo()
        Dim Week_Names() As String = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
        Dim Diary_year As String = ""  '年
        Dim Diary_month As String = ""  '月
        Dim Diary_day As String = ""  '日
        Dim scbFlag As String
        Dim avDate() As String  '数组，用于拆分公元前的日期
        Dim avSql() As String  '数组，用于拆分日期
        Dim Date_str As String
        Dim Date_info As Object  '显示的日期信息
        Dim Week_Index As Object
        Dim month_str As Object
        Dim day_str As Object
        Dim Day_Diff As Object
        Dim Solar_Date As Object
        Dim Solar_Term As Object  '节气
        Dim Holiday_Flag As Object
        Dim Holiday_str As String
        Try
            '判断是否为公元前的日期
            scbFlag = Microsoft.VisualBasic.Left(MyDiaryDate, 1)
            If scbFlag = "-" Then
                Diary_year = Microsoft.VisualBasic.Right(MyDiaryDate, Len(MyDiaryDate) - 1)
                avDate = Split(Diary_year, "-")
                Diary_year = scbFlag & avDate(0)
                Diary_month = avDate(1)
                Diary_day = avDate(2)
            Else
                avSql = Split(MyDiaryDate, "-")
                Diary_year = avSql(0)
                Diary_month = avSql(1)
                Diary_day = avSql(2)
            End If
            Date_str = ""
            ' gWeek's result is used as an index into Week_Names, which starts at Sunday, so it
            ' must fall between 0 and 6.
            Week_Index = gWeek(Diary_year, Diary_month, Diary_day)

            If CDbl(Diary_month) * 1 < 10 Then
                month_str = "0" & Diary_month
            Else
                month_str = Diary_month
            End If
            If CDbl(Diary_day) * 1 < 10 Then
                day_str = "0" & Diary_day
            Else
                day_str = Diary_day
            End If

            ' Treats year 0 as 1 BC. A year y at or below zero is shown as BC (1 - y), so year 0
            ' shows as 1 BC and year -100 as 101 BC.
            If CDbl(Diary_year) * 1 <= 0 Then
                Date_str = "公元前" & CDbl(Diary_year) * -1 + 1 & "年" & Diary_month & "月" & Diary_day & "日"
            Else
                Date_str = "公元" & Diary_year & "年" & Diary_month & "月" & Diary_day & "日"
            End If
            Date_str = "日期：" & Date_str & "（" & Week_Names(CInt(Week_Index)) & "）"
            Date_info = Date_str

            ' Relative labels are worked out only when the year is within one of the current year.
            ' Day_Diff is today minus the diary date, so 2 means the day before yesterday and -1
            ' means tomorrow. Any other difference adds no label.
            If Year(Today) = CDbl(Diary_year) Or Year(Today) + 1 = CDbl(Diary_year) Or Year(Today) - 1 = CDbl(Diary_year) Then
                Day_Diff = DateDiff(DateInterval.Day, DateSerial(CInt(Diary_year), CInt(Diary_month), CInt(Diary_day)), Today)
                If Day_Diff = 2 Then
                    Date_info = Date_info & "（前天）"
                End If
                If Day_Diff = 1 Then
                    Date_info = Date_info & "（昨天）"
                End If
                If Day_Diff = 0 Then
                    Date_info = Date_info & "（今天）"
                End If
                If Day_Diff = -1 Then
                    Date_info = Date_info & "（明天）"
                End If
                If Day_Diff = -2 Then
                    Date_info = Date_info & "（后天）"
                End If
            End If

            ' lSolarTerm receives the zero-padded "year-MM-dd" form, such as "2023-05-07", unlike
            ' the compact key used for storage.
            Solar_Date = Diary_year & "-" & month_str & "-" & day_str
            Solar_Term = lSolarTerm(Solar_Date)
            Holiday_Flag = ifGr(Diary_year, Diary_month, Diary_day, 1)
            Holiday_str = ""
            ' A flag of 1 tags the date as Gregorian and 0 as Julian. Any other value adds no
            ' calendar tag.
            If Holiday_Flag = 1 Then
                Holiday_str = "（格里历）"
            ElseIf Holiday_Flag = 0 Then
                Holiday_str = "（儒略历）"
            End If
            If Not Is_Empty(Holiday_str) Then
                Date_info = Date_info & Holiday_str
            End If
            If Not Is_Empty(Solar_Term) Then
                Date_info = Date_info & (" " & Solar_Term)
            End If
            lbTime.Text = Date_info
            Show_Data()
        Catch ex As Exception
            MsgBox("显示日期信息失败！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Logs the opening first, then renders the date header and the diary text, both of which
    ''' depend on MyDiaryDate.
    ''' </summary>
    Private Sub Frm_DiaryInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '记录系统操作日志
        RunLog.Insert(RunLog.Get_module_name(Me.Name), "打开")
        Show_DateInfo()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Logs the closing and hands the form to Unload_Form. This runs for every close path,
    ''' including after a save or delete.
    ''' </summary>
    Private Sub Frm_DateInfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '记录系统操作日志
        RunLog.Insert(RunLog.Get_module_name(Me.Name), "结束")
        Unload_Form(Me)
    End Sub

    ''' <summary>
    ''' Validates and confirms the text, builds the same compact date key that DeleteRecord uses,
    ''' and saves the key and text as one record. It then refreshes the calendar form and closes.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim Diary_data As Object  '保存的数据
        Dim Diary_rq As Object  '日期条件
        Dim day_str As Object
        Dim Diary_day As String  '日
        Dim month_str As Object
        Dim Diary_month As String  '月
        Dim scbFlag As String
        Dim Diary_year As String  '年
        Dim avDate() As String  '数组，用于拆分公元前的日期
        Dim avSql() As String  '数组，用于拆分日期
        Dim Diary_Manage As Frm_Calendar_Diary
        Dim Diary_info As Object   '记事信息
        Try
            Diary_info = txtDiaryInfo.Text
            ' The trimmed text is written back to the editor, so the user sees exactly what will
            ' be stored. Text that is only whitespace counts as empty and is rejected.
            Diary_info = Trim(Diary_info)
            txtDiaryInfo.Text = Diary_info
            If Is_Empty(Diary_info) Then
                MsgBox("记事信息不能为空，请输入记事信息！", MsgBoxStyle.Exclamation, "提示")
                txtDiaryInfo.Focus()
                Exit Sub
            End If
            If MsgBox("是否确定要保存该记事信息？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then
                Exit Sub
            End If

            Diary_year = ""
            Diary_month = ""
            Diary_day = ""
            '判断是否为公元前的日期
            scbFlag = Microsoft.VisualBasic.Left(MyDiaryDate, 1)
            If scbFlag = "-" Then
                Diary_year = Microsoft.VisualBasic.Right(MyDiaryDate, Len(MyDiaryDate) - 1)
                avDate = Split(Diary_year, "-")
                Diary_year = scbFlag & avDate(0)
                Diary_month = avDate(1)
                Diary_day = avDate(2)
            Else
                avSql = Split(MyDiaryDate, "-")
                Diary_year = avSql(0)
                Diary_month = avSql(1)
                Diary_day = avSql(2)
            End If

            If CDbl(Diary_month) * 1 < 10 Then
                month_str = "0" & Diary_month
            Else
                month_str = Diary_month
            End If
            If CDbl(Diary_day) * 1 < 10 Then
                day_str = "0" & Diary_day
            Else
                day_str = Diary_day
            End If

            ' Diary_rq is the record key, such as "20230507". Diary_data joins the key and the
            ' text with "|" in the same order as the column list "Diary_Date,Diary_Info" passed to
            ' Save_Data, which also receives the key separately.
            Diary_rq = Diary_year & month_str & day_str
            Diary_data = Diary_rq & "|"
            Diary_data = Diary_data & Diary_info
            DatabaseLink.Save_Data("User_Diary", "Diary_Date", "Diary_Date,Diary_Info", CStr(Diary_data), CStr(Diary_rq), "记事信息", "保存")
            MsgBox("保存记事信息成功！", MsgBoxStyle.Exclamation, "提示")

            Diary_Manage = Frm_Calendar_Diary
            Diary_Manage.Show_Data()
            Diary_Manage = Nothing
            Close()
        Catch ex As Exception
            MsgBox("保存记事信息失败！" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Delete is gated twice: an unregistered copy is sent to registration, and a user without
    ''' permission for this button on this form is refused. Only after both checks pass does
    ''' DeleteRecord run.
    ''' </summary>
    Private Sub CmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDelete.Click
        If Not Is_Registered() Then
            MsgBox("当前版本不能使用该功能，请注册后再使用！", MsgBoxStyle.Exclamation, "提示")
            Show_Register()
            Exit Sub
        End If
        If Not User_Cmd_Operation_Allowed(CmdDelete.Name, Me.Name) Then
            MsgBox("没有执行改命令的权限，请与系统管理员联系！", MsgBoxStyle.Exclamation, "提示")
            Exit Sub
        End If
        DeleteRecord()
    End Sub

    Private Sub CmdSave_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        txtDiaryInfo.Focus()
    End Sub

    '弹出菜单
    Private Sub CopyToolStripMenuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        txtDiaryInfo.Copy()
    End Sub

    Private Sub SelectAllToolStripMenuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        txtDiaryInfo.SelectAll()
    End Sub

    ''' <summary>
    ''' Magnify, Shrink and Recovery pass the editor to shared helpers that change how its text is
    ''' displayed.
    ''' </summary>
    Private Sub CopyToolStripMenuMagnify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        ZoomRichEditString(txtDiaryInfo)
    End Sub

    Private Sub CopyToolStripMenuShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        ShrinkRichEditString(txtDiaryInfo)
    End Sub

    Private Sub CopyToolStripMenuRecovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        RecoveryRichEditString(txtDiaryInfo)
    End Sub

End Class
