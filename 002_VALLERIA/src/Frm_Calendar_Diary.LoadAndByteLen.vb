' Loads the diary form by limiting the year spinner to -3999..10000, preselecting today's year and
' month with the grid hidden, then calling Show_Data. A helper measures string width, counting
' wide characters as two.
Partial Public Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    Dim flag_change_data As Boolean

    Private Sub Frm_Calendar_Diary_Load() Handles Me.Load
        With Me
            .nudSelectYear.Maximum = 10000
            .nudSelectYear.Minimum = -3999
            .Text = "日历日记----设定年度范围[母公司起点年 " & -3999 & "]至[关帝宫起点年 " & 10000 & "]"
        End With
        ' The flag stays False while both spinners are set, and becomes True only before Show_Data
        ' runs.
        flag_change_data = False
        nudSelectYear.Value = Year(Today)
        nudSelectMonth.Value = Month(Today)
        DataView_Diary.Visible = False
        flag_change_data = True
        Show_Data()
    End Sub

    '计算字符串长度，汉字按两个字符计算
    Private Function GetStrByteLen(ByVal str As Object) As Object
        Dim result As Object = 0
        Dim strLen As Object
        Dim c As Object = Nothing
        Dim i As Integer
        Try
            strLen = 0
            For i = 1 To Len(str)
                c = Mid(str, i, 1)
                ' Adds two for codes 19968–40869 or their negated range. For example, "中" (20013)
                ' adds two and "a" (97) adds one, so "中a" gives 3.
                If (AscW(c) > -40870 And AscW(c) < -19967) Or (AscW(c) < 40870 And AscW(c) > 19967) Then
                    strLen = strLen + 2
                Else
                    strLen = strLen + 1
                End If
            Next
            result = strLen
        Catch ex As Exception
            ' After the message, the function still returns 0, its initial result.
            MsgBox("计算字符串长度时出错：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
        Return result
    End Function

End Class
