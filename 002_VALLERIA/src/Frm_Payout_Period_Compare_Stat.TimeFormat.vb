' Sets both date pickers' custom display format from whichever payout grouping option is checked.
Imports VALLERIA.MySqlDbHelp
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math

Partial Public Class Frm_Payout_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

#Region "显示时间格式"
    Private Sub setTimeFormat()
        Dim IsShowDay As Boolean
        IsShowDay = Me.rbtYearPayday.Checked
        If IsShowDay = True Then
            dtpStartTime.CustomFormat = "yyyy"
            dtpEndTime.CustomFormat = "yyyy"
        End If
        ' Tested after the year option, so it wins if both are set; daily also shows month-year,
        ' and with nothing checked the formats stay unchanged.
        IsShowDay = Me.rbcMonthPayday.Checked Or Me.rbtDayPayday.Checked
        If IsShowDay = True Then
            dtpStartTime.CustomFormat = "MM-yyyy"
            dtpEndTime.CustomFormat = "MM-yyyy"
        End If

    End Sub
#End Region


End Class
