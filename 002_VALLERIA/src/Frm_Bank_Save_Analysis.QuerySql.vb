Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Bank_Save_Analysis
    Inherits Form

    '根据列设置取得字段SQL
    Private Function GET_ColumnSQL() As Object
        ' Builds a one-line summary caption rather than a query. It holds the record count, then
        ' the principal, interest and yield totals, taken from the grid's column settings for
        ' columns 1, 2 and 3.
        Dim arrInfo As Object()
        Dim DGV, ColInfo, SQL As Object
        Dim SQL_Start, SQL_Sep, SQL_Part1, SQL_Part2, SQL_Part3 As Object
        Dim Field0, Field1, Field2, Field3 As Object
        Dim clsSetting As clsDataGridViewSetting

        SQL_Sep = "，"
        SQL_Start = "共有记录: "
        SQL_Part1 = "本金合计: "
        SQL_Part2 = "利息合计: "
        SQL_Part3 = "收益率合计: "
        DGV = DGV_Data
        clsSetting = ModPublic.DgvSetting

        ' Each settings string is split on commas and index 1 is read, so it must hold at least
        ' two parts. Column 1 also supplies index 0, which is the count shown first.
        ColInfo = clsSetting.Get_return_info(DGV, 1)
        If ModFunction.IsEmptyValue(ColInfo) Then
            ColInfo = ""
        End If
        arrInfo = Split(CStr(ColInfo), ",")
        Field0 = arrInfo(0)
        Field1 = arrInfo(1)

        ColInfo = clsSetting.Get_return_info(DGV, 2)
        If ModFunction.IsEmptyValue(ColInfo) Then
            ColInfo = ""
        End If
        arrInfo = Split(CStr(ColInfo), ",")
        Field2 = arrInfo(1)

        ColInfo = clsSetting.Get_return_info(DGV, 3)
        If ModFunction.IsEmptyValue(ColInfo) Then
            ColInfo = ""
        End If
        arrInfo = Split(CStr(ColInfo), ",")
        Field3 = arrInfo(1)

        clsSetting = Nothing

        ' The parts are joined with the full-width comma, giving "label: value，label: value，…"
        ' with no trailing separator.
        SQL = SQL_Start & Field0 & SQL_Sep & SQL_Part1 & ModFunction.GetFieldName(Field1, 2) & SQL_Sep
        SQL = SQL & SQL_Part2 & ModFunction.GetFieldName(Field2, 2) & SQL_Sep
        SQL = SQL & SQL_Part3 & ModFunction.GetFieldName(Field3, 2)
        Return SQL
    End Function

    '根据日期范围及筛选条件取得条件SQL
    Private Function GET_FilterSQL() As String
        Dim StartYear, StartMonth, EndYear, EndMonth, UseDate As Object
        Dim Value1, Value2, Value3, StatusText, Value4 As Object
        Dim Result As String
        Dim SQL As String

        SQL = ""
        With Me
            ' Only the year part of the year pickers and the month part of the month pickers are
            ' read; the day is always set to 1 below.
            StartYear = Year(.DTP_StartYear.Value)
            StartMonth = Month(.DTP_StartMonth.Value)
            EndYear = Year(.DTP_EndYear.Value)
            EndMonth = Month(.DTP_EndMonth.Value)
            UseDate = .CHK_DateRange.Checked
            Value1 = ModFunction.GetComboValue(.CMB_Filter1)
            Value2 = ModFunction.GetComboValue(.CMB_Filter2)
            Value3 = ModFunction.GetComboValue(.CMB_Filter3)
            StatusText = .CMB_Status.Text
            Value4 = ModFunction.GetComboValue(.CMB_Filter4)
        End With

        '日期范围
        If UseDate Then
            If Not ModFunction.IsEmptyValue(StartYear) And Not ModFunction.IsEmptyValue(StartMonth) Then
                ' The start bound is inclusive and falls on the first day of the start month.
                SQL = SQL & "Valid_Date >= '" & ModFunction.FormatValue(CStr(DateSerial(CInt(StartYear), CInt(StartMonth), 1)), "yyyy-MM-dd") & "' and "
            End If
            If Not ModFunction.IsEmptyValue(EndYear) And Not ModFunction.IsEmptyValue(EndMonth) Then
                ' The end bound is exclusive and falls on the first day of the month after the end
                ' month, so every day of the end month is kept. For example, month 12 moves
                ' through DateAdd to month 1 of the next year.
                SQL = SQL & "Valid_Date < '" & ModFunction.FormatValue(CStr(DateAdd(DateInterval.Month, 1, DateSerial(CInt(EndYear), CInt(EndMonth), 1))), "yyyy-MM-dd") & "' and "
            End If
        End If

        If Not ModFunction.IsEmptyValue(Value1) Then
            ' The period bounds are added without quotes, so the combo values are compared as
            ' numbers.
            SQL = SQL & "Save_Period >= " & Value1 & " and "
        End If
        If Not ModFunction.IsEmptyValue(Value2) Then
            SQL = SQL & "Save_Period <= " & Value2 & " and "
        End If
        If Not ModFunction.IsEmptyValue(Value3) Then
            SQL = SQL & ModFunction.GetInCondition("Bank_Name", CStr(Value3)) & " and "
        End If
        If Not ModFunction.IsEmptyValue(StatusText) Then
            ' Any status text other than the "可用" entry filters on False. The Boolean is joined
            ' into the string as True or False.
            If StatusText = "可用" Then
                StatusText = True
            Else
                StatusText = False
            End If
            SQL = SQL & "Enable_Flag = " & StatusText & " and "
        End If
        If Not ModFunction.IsEmptyValue(Value4) Then
            SQL = SQL & ModFunction.GetInCondition("Remark", CStr(Value4)) & " and "
        End If

        '去掉最后的连接符
        If Not ModFunction.IsEmptyValue(SQL) Then
            ' Every condition ends with " and ", which is five characters, so trimming five
            ' removes exactly the last connector.
            SQL = Strings.Left(SQL, Len(SQL) - 5)
        End If

        ' An empty result lets the caller append the filter with no check. Otherwise the text
        ' starts with a space, so it can follow the preceding text directly.
        If ModFunction.IsEmptyValue(SQL) Then
            Result = ""
        Else
            Result = " where " & SQL
        End If
        Return Result
    End Function


    ''' <summary>
    ''' Shows the grid and hides the text box. The two views are switched only by visibility.
    ''' </summary>
    Public Sub DataViewTable()

        DGV_Data.Visible = True
        RTB_Text.Visible = False
    End Sub

    Public Sub DataViewText()

        DGV_Data.Visible = False
        RTB_Text.Visible = True


        Try
            ' The text view is rebuilt from the grid on each switch. If that fails, a message is
            ' shown and the text box stays visible.
            ModPublic.DgvSetting.GetDailyDisplayTextContent(RTB_Text, DGV_Data, -1, -1)
        Catch ex As Exception
            MsgBox("列设置未应用，原因：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub

End Class
