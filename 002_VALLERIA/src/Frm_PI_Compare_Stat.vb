' Switches the form between a grid view and a text view of the same data, and sets the search
' period and date display format used for reports. The period defaults to one year back from today
' with weekly reports, then loads data.
Imports System.String
Imports System.data
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Management
Imports System.Drawing.Printing

Partial Public Class Frm_PI_Compare_Stat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the grid and hides the rich text box; DataViewText does the reverse, so only one of
    ''' the two views is visible at a time.
    ''' </summary>
    Public Sub DataViewTable()
        Me.DataView.Visible = True
        Me.rtbDataView.Visible = False
    End Sub

    Public Sub DataViewText()

        Me.DataView.Visible = False
        Me.rtbDataView.Visible = True

        Try
            ' Builds the text view from the grid's contents; any exception is reported in a
            ' message box with its text appended, and the text view stays visible.
            GetDailyDisplayTextContent(Me.rtbDataView, Me.DataView, -1, -1)
        Catch ex As Exception
            MsgBox("등록된 데이터가 한건이라서 데이터값 비교분석 사용할 수 없습니다." + ex.Message, MsgBoxStyle.Exclamation, "오류")
        End Try

    End Sub

    Private Sub SetInitSearchPeriodSetting()
        Me.dtpStartDate.Value = DateAdd(DateInterval.Year, (-1), Today)
        Me.dtpEndDate.Value = Today
        Me.rbWeekReport.Checked = True

        ' Loads data right away, so the form opens with the default period already applied.
        Show_Data()
    End Sub

    Private Sub SetSearchPeriodSetting()

        ' Day and week reports show full dates, while year and month reports show only year and
        ' month; if none is checked, the formats stay unchanged.
        Dim IsDayChecked As Boolean = (Me.rbDayReport.Checked Or Me.rbWeekReport.Checked)

        If IsDayChecked Then
            Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
            Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        End If

        Dim IsMonthChecked As Boolean = (Me.rbYearReport.Checked Or Me.rbMonthReport.Checked)

        If IsMonthChecked Then
            Me.dtpEndDate.CustomFormat = "yyyy-MM"
            Me.dtpStartDate.CustomFormat = "yyyy-MM"
        End If
    End Sub

End Class
