''' <summary>
''' GlobalVar: the program's state under the names Frm_System_Option.Save.vb and
''' Frm_Today_Holiday_Warning use (VALLERIA.GlobalVar.X); each member hands on to the program's own
''' object or value.
''' </summary>
Public Class GlobalVar
    ''' <summary>
    ''' Unlike the other members, it is a plain field that holds its own value rather than reading
    ''' SharedState.
    ''' </summary>
    Public Shared SettingFlag1 As Object

    ''' <summary>
    ''' Each read property below fetches from SharedState.GlobalDefinitions on every get, so a
    ''' replaced shared object is seen at once.
    ''' </summary>
    Public Shared ReadOnly Property AppPath As String
        Get
            Return SharedState.GlobalDefinitions.AppPath
        End Get
    End Property

    Public Shared ReadOnly Property SystemSetting As clsSystemSetting
        Get
            Return SharedState.GlobalDefinitions.SystemSetting
        End Get
    End Property

    Public Shared ReadOnly Property OperationLog As clsSystemLogRecord
        Get
            Return SharedState.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    Public Shared ReadOnly Property CurrentUser As String
        Get
            Return SharedState.GlobalDefinitions.LoginName
        End Get
    End Property

    Public Shared ReadOnly Property AutoRunHelper As clsSystemAutoRunSetted
        Get
            Return SharedState.GlobalDefinitions.SystemAutoRunSetted
        End Get
    End Property

    Public Shared ReadOnly Property SystemInfo As clsSystemInfo
        Get
            Return SharedState.GlobalDefinitions.SystemInfo
        End Get
    End Property

    Public Shared ReadOnly Property objHoliday As clsHoliday
        Get
            Return SharedState.GlobalDefinitions.Holiday
        End Get
    End Property

    Public Shared ReadOnly Property objCalendar As clsHuangLi
        Get
            Return SharedState.GlobalDefinitions.HuangLi
        End Get
    End Property

    Public Shared ReadOnly Property FormApi As clsAPIFunction
        Get
            Return SharedState.GlobalDefinitions.APIFunction
        End Get
    End Property

    ' 活期存款利率
    Public Shared Property OptionValue1 As Object
        Get
            Return SystemRoutines.AppRoutines.currentBankSavingRate
        End Get
        Set(ByVal value As Object)
            ' CDbl accepts a number or numeric text, such as "0.35" giving 0.35. Text like "" or
            ' "abc" throws InvalidCastException before the rate changes.
            SystemRoutines.AppRoutines.currentBankSavingRate = CDbl(value)
        End Set
    End Property

    ' 利息税率
    Public Shared Property OptionValue2 As Object
        Get
            Return SystemRoutines.AppRoutines.currentBankTaxRate
        End Get
        Set(ByVal value As Object)
            SystemRoutines.AppRoutines.currentBankTaxRate = CDbl(value)
        End Set
    End Property

    ' 允许电脑空闲的时间
    Public Shared Property IntervalValue As Integer
        Get
            ' The value is passed straight through, with no range check here.
            Return SystemRoutines.AppRoutines.nudAllowedComputerLeisureTimes
        End Get
        Set(ByVal value As Integer)
            SystemRoutines.AppRoutines.nudAllowedComputerLeisureTimes = value
        End Set
    End Property

    ' 干支计算方式
    Public Shared Property SettingText As String
        Get
            ' SettingText and CalendarOption read the same field. Only SettingText can write it.
            Return SharedState.RuntimeState.GanZhiCalcMethod
        End Get
        Set(ByVal value As String)
            SharedState.RuntimeState.GanZhiCalcMethod = value
        End Set
    End Property

    Public Shared ReadOnly Property CalendarOption As String
        Get
            Return SharedState.RuntimeState.GanZhiCalcMethod
        End Get
    End Property

    ' 节日信息
    Public Shared Property arrHolidayData As Object(,)
        Get
            ' Arrays are reference types, so callers get the shared array itself, and changing an
            ' element changes the program's holiday data.
            Return SystemRoutines.AppRoutines.m_HolidayInfoArr
        End Get
        Set(ByVal value As Object(,))
            SystemRoutines.AppRoutines.m_HolidayInfoArr = value
        End Set
    End Property
End Class
