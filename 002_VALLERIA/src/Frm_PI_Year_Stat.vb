' Sets the year picker to today and selects the by-month option before calling Show_Data.
Imports System.Drawing.Printing
Imports ADODB

Partial Public Class Frm_PI_Year_Stat
    Inherits System.Windows.Forms.Form

#Region " 年度统计查询 "

    ''' <summary>
    ''' 初始化窗体
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub initForm()
        dtpYear.Value = Today
        rbtnByMonth.Checked = True
        Show_Data()
    End Sub

#End Region

End Class
