' Switches the form between a grid view and a text report of the same data, filling the text from
' the grid when shown, and prepares a default query covering the past year before loading data.
Partial Public Class Frm_Payout_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    Public Sub DataViewTable()
        Me.DataView.Visible = True
        Me.MsgReport.Visible = False
    End Sub

    Public Sub DataViewText()
        Me.DataView.Visible = False
        Me.MsgReport.Visible = True
        Try
            ' Any error while building the text is shown in a message box rather than propagated.
            RTB_Main.GetDailyDisplayTextContent(Me.MsgReport, Me.DataView, -1, -1)
        Catch ex As Exception
            MsgBox("檔案維護工具名稱取得錯誤!!" + ex.Message, MsgBoxStyle.Exclamation, "發生錯誤!!")
        End Try
    End Sub

    Private Sub LoadOccurSource()
        ComboFillData(Me.txtOccurSource, "PayoutSource", False, False, "", True)
    End Sub

    Private Sub InitDefaultQuery()
        Call LoadOccurSource()
        Me.dtpStartDate.Value = DateAdd(DateInterval.Year, -1, Today)
        Me.dtpEndDate.Value = Today
        Me.chkDateRange.Checked = True
        ' Runs last so the first query uses the loaded source list and default dates.
        Me.Show_Data()
    End Sub

End Class
