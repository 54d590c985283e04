''' <summary>
''' The values and helpers the tray date tip shows: the tip lines (notifyTipInfo, 0 to 9, and the
''' extra height in 10) and the continuous working days, which nothing in the program fills, the
''' 时辰 of an hour, the week of the year, the lunar calendar and the form's position.
''' </summary>
Partial Public Class Frm_Notify_Date_Tip

    Private notifyTipInfo(10) As Object
    Private continuousWorkDays As Object

    Private ReadOnly Property lunarCalendar As Object
        Get
            Return HuangLi
        End Get
    End Property

    Private Function GetHourPeriod(ByVal intHour As Integer) As String
        Return GetShiChen(intHour)
    End Function

    Private Function GetWeekInfo(ByVal d As Date) As Object
        Return SystemRoutines.AppRoutines.GetWeekOfYear(Format(d, "yyyy-M-d"))
    End Function

    Private Sub OriginScreen(ByVal frm As Object, ByVal X As Integer, ByVal Y As Integer)
        AppModules.AppFunctions.SetFormLocation(frm, X, Y)
    End Sub

End Class
