' Builds a simulated entry line in TB_Record from the form's fields when saving. Both date pickers
' become year-month-day digits, optional texts get defaults or are shortened, and the pieces are
' joined in a fixed order, with any exception shown in a message box.
Partial Public Class Frm_ShouZhiPlan_Add
    Inherits Form

    ''' <summary>
    ''' The save handler does nothing unless this flag is True.
    ''' </summary>
    Private IsBanLoad As Boolean

    Private Sub CmdSave_Click()
        Dim B_Year As Integer, B_Date As Date, B_Money As Decimal, B_temp1 As String, B_temp2 As String, B_FuZhu As String
        Dim B_Month As Integer, B_Day As Integer, B_Begin As Date
        Dim B_temp As String, B_temp3 As String
        Dim B_Arr() As String

        Try
            If IsBanLoad = False Then
                Exit Sub
            End If

            B_temp = TB_Proto.Text
            B_temp1 = TB_Explain.Text
            B_Money = TB_Money.Value
            B_temp2 = TB_Organ.Text
            B_FuZhu = TB_Destination.Text

            B_Begin = DTB_Begin.Value
            B_Year = Year(B_Begin)
            B_Month = Month(B_Begin)
            B_Day = DateAndTime.Day(B_Begin)
            ' Format with "00" pads month and day, so month 7 becomes "07" and each date gives
            ' eight digits.
            B_temp3 = "" & B_Year & Format(B_Month, "00") & Format(B_Day, "00")

            B_Date = DTB_Date.Value
            B_Year = Year(B_Date)
            B_Month = Month(B_Date)
            B_Day = DateAndTime.Day(B_Date)
            ' DTB_Date's eight digits follow DTB_Begin's, giving sixteen in all.
            B_temp3 = B_temp3 & "" & B_Year & Format(B_Month, "00") & Format(B_Day, "00")

            ' A True result from CheckAll_Str here stops the handler before TB_Record changes.
            If CheckAll_Str(B_temp) Then   '检验开头文本
                Exit Sub
            End If

            If B_temp1 = "" Then
                B_temp1 = "实际支出=" & B_Money & "万元。"
            End If

            If Not CheckAll_Str(B_temp2) Then   '取单位的最后一级
                B_Arr = Split(B_temp2, "")
                B_temp2 = B_Arr(UBound(B_Arr))
            End If

            If Not CheckAll_Str(B_FuZhu) Then
                ' A value of just "无" is cleared; any other text becomes the fixed word "支出".
                B_FuZhu = Mid(B_FuZhu, 1, 2)
                If B_FuZhu = "无" Then
                    B_FuZhu = ""
                Else
                    B_FuZhu = "支出"
                End If
            End If

            TB_Record.Text = B_temp & B_temp1 & B_temp2 & B_FuZhu & B_temp3

        Catch ex As Exception
            MsgBox("模拟录入失败，失败原因：" & ex.Message, vbExclamation, Text)
        End Try

    End Sub

End Class
