' Switches the form's result area between a grid and a text copy of that grid, and resets the
' report to a one-year range before refreshing it with Show_Data.
Option Explicit On
Option Strict On
Imports ADODB
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports System.Management
Imports System.Runtime
Imports System.Security
Partial Public Class Frm_Income_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    Public Sub DataViewTable()
        Me.DataView.Visible = True
        Me.rtbPrint.Visible = False
    End Sub
    Public Sub DataViewText()
        Me.DataView.Visible = False
        Me.rtbPrint.Visible = True
        Try
            ' If rendering fails, the message is shown while the grid stays hidden and the text
            ' box visible.
            DataGridViewToText.GetDailyDisplayTextContent(rtbPrint, Me.DataView, -1, -1)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub InitialComboList()
        '主要功能：初始化新添加的几个combo
        FormatCombo.ComboAddTypeItem(txtOccurSource, "IncomeSource", False, False, "", True)
    End Sub
    Private Sub ReportReconstruction()
        ' ''报表重构
        InitialComboList()
        ' The default range runs from the same calendar day one year back up to today.
        dtpStartDate.Value = DateAdd(DateInterval.Year, -1, Today)
        dtpEndDate.Value = Today
        btnDataView_tb.Checked = True
        ' Runs last, after the combo, dates and grid view are set.
        Show_Data()
    End Sub

End Class
