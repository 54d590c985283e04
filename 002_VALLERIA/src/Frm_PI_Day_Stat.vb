' Sets up a period statistics form by binding preset period labels to the combo, defaulting the
' two date pickers to the current month's first and last day, then loading data.
Imports System.Management
Imports VALLERIA.My.Resources
Imports System.IO.File
Imports VB = Microsoft.VisualBasic
Partial Public Class Frm_PI_Day_Stat
    Inherits System.Windows.Forms.Form

    Public Sub initForm()
        Dim tmpDateEnd As Date

        Call Init_Combo()
        ComboType.Text = ""

        tmpDateEnd = VB.DateSerial(VB.Year(Today), VB.Month(Today), 1)
        DTPicker1.Value = tmpDateEnd
        ' Adding one month and then subtracting one day gives the month's last day, so February 1
        ' becomes March 1 and then February 28 or 29.
        tmpDateEnd = DateAdd(DateInterval.Month, 1, tmpDateEnd)
        DTPicker2.Value = DateAdd(DateInterval.Day, -1, tmpDateEnd)

        Call Show_Data()

    End Sub

    Private Sub Init_Combo()
        Dim tmpItems() As Object
        Dim tmpList As Object

        tmpList = "本月|本季度|本年度|上月|上季度|上年度|近半年|近一年|今天|全部"
        With ComboType
            .BeginUpdate()
            ' Each pipe-separated label becomes one combo item.
            tmpItems = Split(CStr(tmpList), "|")
            .DataSource = tmpItems
            .EndUpdate()
        End With
    End Sub

End Class
