''' <summary>
''' The names the pieces of clsHoliday use: the holiday lists built by getThisYearHoliday, the
''' objects they read through, the calendar converter and the small date helpers.
''' </summary>
Partial Public Class clsHoliday

    Private rs_a As ADODB.Recordset

    ''' <summary>
    ''' The holiday type whose date text is month and day ("5月3日").
    ''' </summary>
    Private Const gc_Holiday_Type_Day As String = "公历"

    Private Function Check_String_Is_Non(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Function Is_Null_Or_Blank(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    ''' <summary>
    ''' The date Days days after the given date.
    ''' </summary>
    Private Function addDate(ByVal DateValue As Object, ByVal Days As Object) As Date
        Return DateAdd(DateInterval.Day, CDbl(Days), CDate(DateValue))
    End Function

    ''' <summary>
    ''' Sorts the rows of a two-dimensional array by the values in column Col, smallest first;
    ''' rows without a value in that column go last.
    ''' </summary>
    Private Sub Sort_Array_By_Col(ByRef Data(,) As Object, ByVal Col As Integer)
        Dim i, j, k As Integer
        Dim Tmp As Object
        For i = 0 To UBound(Data, 1) - 1
            For j = 0 To UBound(Data, 1) - 1 - i
                If IsEmptyValue(Data(j, Col)) Then
                    If IsEmptyValue(Data(j + 1, Col)) Then Continue For
                ElseIf IsEmptyValue(Data(j + 1, Col)) OrElse Data(j, Col) <= Data(j + 1, Col) Then
                    Continue For
                End If
                For k = 0 To UBound(Data, 2)
                    Tmp = Data(j, k)
                    Data(j, k) = Data(j + 1, k)
                    Data(j + 1, k) = Tmp
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Date helpers.
    ''' </summary>
    Private Class cls_Date
        Public Shared Function CStr_2(ByVal Value As Object) As String
            Return FormatDate(Value)
        End Function

        Public Shared Function FormatDate(ByVal Value As Object, Optional ByVal Format_Str As String = "yyyy-MM-dd") As String
            Return Public_Main.FormatDate(Value, Format_Str)
        End Function

        Public Shared Function IsEmptyStr(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function
    End Class

    ''' <summary>
    ''' The lunar calendar converter.
    ''' </summary>
    Private Class modLunar
        Public Const LunarInfo As Integer = 0

        Public Shared ReadOnly Property LunarCalendar As clsHuangLi
            Get
                Return SharedState.GlobalDefinitions.HuangLi
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The holiday lists getThisYearHoliday builds, and what it reads them through.
    ''' </summary>
    Private Class mdlPublic
        Public Shared bNoProgress As Boolean
        Public Shared Property aryAllHoliday As Object
            Get
                Return SystemRoutines.AppRoutines.m_HolidayInfoArr
            End Get
            Set(ByVal value As Object)
                SystemRoutines.AppRoutines.m_HolidayInfoArr = value
            End Set
        End Property
        Public Shared aryStdHoliday As Object
        Public Shared rs As ADODB.Recordset

        Public Shared ReadOnly Property objDatabase As clsDatabaseLink
            Get
                Return SharedState.GlobalDefinitions.DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property objHoliday As clsHoliday
            Get
                Return SharedState.GlobalDefinitions.Holiday
            End Get
        End Property

        Public Shared ReadOnly Property objSysHoliday As clsHuangLi
            Get
                Return SharedState.GlobalDefinitions.HuangLi
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The holidays of this year, as getThisYearHoliday left them.
    ''' </summary>
    Private Class dbMod
        Public Shared ReadOnly Property hholidayArray As Object
            Get
                Return mdlPublic.aryAllHoliday
            End Get
        End Property
    End Class

End Class
