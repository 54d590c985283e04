''' <summary>
''' The names Frm_Holiday_Warning calls for the calendar, the holiday list, the settings, the log
''' and its window and text-size routines; each hands on to the program's own object or routine.
''' </summary>
Partial Public Class Frm_Holiday_Warning

    Private ReadOnly Property g_NongliHelper As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    ''' <summary>
    ''' The way the stems and branches are counted (干支计算方式), as the program keeps it.
    ''' </summary>
    Private ReadOnly Property OBJ_oraSQL As String
        Get
            Return SharedState.RuntimeState.GanZhiCalcMethod
        End Get
    End Property

    ''' <summary>
    ''' This year's holidays (节日信息), as the program keeps them.
    ''' </summary>
    Private ReadOnly Property g_HolidayData As Object(,)
        Get
            Return SystemRoutines.AppRoutines.m_HolidayInfoArr
        End Get
    End Property

    Private ReadOnly Property g_HolidayHelper As clsHoliday
        Get
            Return Holiday
        End Get
    End Property

    Private ReadOnly Property g_SystemInfo As clsSystemInfo
        Get
            Return SystemInfo
        End Get
    End Property

    Private ReadOnly Property g_FormHelper As clsAPIFunction
        Get
            Return APIFunction
        End Get
    End Property

    ''' <summary>
    ''' Today's and the coming notes shown under the dates; nothing in the sources sets them.
    ''' </summary>
    Private g_TodayInfo As String
    Private g_HolidayNotice As String

    Private Sub UserRunningLog(ByVal frm As Form, ByVal LogText As String)
        SystemLogRecord.Insert(SystemLogRecord.Get_module_name(frm.Name), LogText)
    End Sub

    Private Sub SmallOrBig(ByVal frm As Form, ByVal LeftWidth As Integer, ByVal n As Integer, ByVal Info As String)
        Functions.FormPosition(frm, LeftWidth)
    End Sub

    Private Sub 打开所选文件(ByVal LinkText As String)
        Open_Link(LinkText)
    End Sub

    Private Class RichTextBoxZoom
        Public Shared Sub ZoomIn(ByVal rtb As RichTextBox)
            Font_Magnify(rtb)
        End Sub

        Public Shared Sub ZoomOut(ByVal rtb As RichTextBox)
            Font_Shrink(rtb)
        End Sub

        Public Shared Sub ZoomReset(ByVal rtb As RichTextBox)
            Font_Recover(rtb)
        End Sub
    End Class

End Class
