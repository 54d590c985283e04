''' <summary>
''' GlobalVar: the program's state under the names Frm_System_Option.Save.vb and
''' Frm_Today_Holiday_Warning use (VALLERIA.GlobalVar.X); each member hands on to the program's own
''' object or value.
''' </summary>
Public Class GlobalVar
    Public Shared SettingFlag1 As Object

    Public Shared ReadOnly Property AppPath As String
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.AppPath
        End Get
    End Property

    Public Shared ReadOnly Property SystemSetting As clsSystemSetting
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.SystemSetting
        End Get
    End Property

    Public Shared ReadOnly Property OperationLog As clsSystemLogRecord
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    Public Shared ReadOnly Property CurrentUser As String
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.LoginName
        End Get
    End Property

    Public Shared ReadOnly Property AutoRunHelper As clsSystemAutoRunSetted
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.SystemAutoRunSetted
        End Get
    End Property

    Public Shared ReadOnly Property SystemInfo As clsSystemInfo
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.SystemInfo
        End Get
    End Property

    Public Shared ReadOnly Property objHoliday As clsHoliday
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.Holiday
        End Get
    End Property

    Public Shared ReadOnly Property objCalendar As clsHuangLi
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.HuangLi
        End Get
    End Property

    Public Shared ReadOnly Property FormApi As clsAPIFunction
        Get
            Return cV0f4diHATHKN6iuuF.GlobalDefinitions.APIFunction
        End Get
    End Property

    ' 活期存款利率
    Public Shared Property OptionValue1 As Object
        Get
            Return afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.currentBankSavingRate
        End Get
        Set(ByVal value As Object)
            afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.currentBankSavingRate = CDbl(value)
        End Set
    End Property

    ' 利息税率
    Public Shared Property OptionValue2 As Object
        Get
            Return afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.currentBankTaxRate
        End Get
        Set(ByVal value As Object)
            afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.currentBankTaxRate = CDbl(value)
        End Set
    End Property

    ' 允许电脑空闲的时间
    Public Shared Property IntervalValue As Integer
        Get
            Return afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.nudAllowedComputerLeisureTimes
        End Get
        Set(ByVal value As Integer)
            afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.nudAllowedComputerLeisureTimes = value
        End Set
    End Property

    ' 干支计算方式
    Public Shared Property SettingText As String
        Get
            Return cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.RV4xIzpKZ1e
        End Get
        Set(ByVal value As String)
            cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.RV4xIzpKZ1e = value
        End Set
    End Property

    Public Shared ReadOnly Property CalendarOption As String
        Get
            Return cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.RV4xIzpKZ1e
        End Get
    End Property

    ' 节日信息
    Public Shared Property arrHolidayData As Object(,)
        Get
            Return afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.m_HolidayInfoArr
        End Get
        Set(ByVal value As Object(,))
            afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.m_HolidayInfoArr = value
        End Set
    End Property
End Class
