''' <summary>
''' 事务提醒: lists the affair reminders stored in M_Sys_Info (Field_Name "MyAffairsRemindFlag《"
''' name "_" start date and end date as yyyyMMdd; Filed_Value frequency@cycle@advance days@description).
''' Ticking cbIKnowTodayAffairRemind keeps the reminders quiet for the rest of today.
''' </summary>
Public Class Frm_Affairs_Remind_Warning
    ''' <summary>
    ''' Set on load and cleared on close, so code outside this form can check whether the window is
    ''' showing.
    ''' </summary>
    Public isCurrFormLoadAndOpened As Boolean

    Private Sub Show_Data()
        Dim rsRemind As ADODB.Recordset
        Dim strName, strDates As String
        Dim arrValue() As String
        Try
            With DataView
                .Rows.Clear()
                ' The column count is set before the headers, because Columns(0) to Columns(5)
                ' exist only after it.
                .ColumnCount = 6
                .Columns(0).HeaderCell.Value = "事务名称"
                .Columns(1).HeaderCell.Value = "开始日期"
                .Columns(2).HeaderCell.Value = "结束日期"
                .Columns(3).HeaderCell.Value = "发生频率"
                .Columns(4).HeaderCell.Value = "提前天数"
                .Columns(5).HeaderCell.Value = "事务说明"
            End With
            rsRemind = SharedState.DatabaseLink.QueryExt("select * from M_Sys_Info where Field_Name like 'MyAffairsRemindFlag《%'")
            Do While Not rsRemind.EOF
                strName = rsRemind.Fields("Field_Name").Value & ""
                ' The last 17 characters are the start date, one separator character and the end
                ' date, so Left 8 and Right 8 pick the two yyyyMMdd dates.
                strDates = Strings.Right(strName, 17)
                strName = Mid(strName, InStr(strName, "《") + 1)
                ' The name runs from after "《" up to the first "_"; with no "_", the length
                ' becomes -1, Left throws and the message box below reports it.
                strName = Strings.Left(strName, InStr(strName, "_") - 1)
                ' The value needs at least four "@" parts, because index 3 is read; part 1 is not
                ' shown.
                arrValue = Split(rsRemind.Fields("Filed_Value").Value & "", "@")
                DataView.Rows.Add(strName, Strings.Left(strDates, 8), Strings.Right(strDates, 8), arrValue(0), arrValue(2), arrValue(3))
                rsRemind.MoveNext()
            Loop
            rsRemind.Close()
            rsRemind = Nothing
            SharedState.DatabaseLink.DbDisconnect()
        Catch ex As Exception
            MsgBox("读取事务提醒时错误：" & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    Private Sub Frm_Affairs_Remind_Warning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        isCurrFormLoadAndOpened = True
        Call Show_Data()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    '今天不再提醒：保存今天的日期
    Private Sub Frm_Affairs_Remind_Warning_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        isCurrFormLoadAndOpened = False
        ' Only a ticked box saves today's date, stored in yyyy-MM-dd form under the key
        ' cbIKnowTodayAffairRemind.
        If cbIKnowTodayAffairRemind.Checked Then
            SharedState.SystemInfo.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", "cbIKnowTodayAffairRemind|" & Format(Today, "yyyy-MM-dd") & "|", "cbIKnowTodayAffairRemind", "", "")
        End If
    End Sub
End Class
