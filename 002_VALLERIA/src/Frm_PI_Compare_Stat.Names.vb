''' <summary>
''' The controls of this window under the other names its pieces use (Frm_PI_Compare_Stat.vb,
''' .ShowData.vb, .FormEvents.vb), and the helpers they call.
''' </summary>
Partial Public Class Frm_PI_Compare_Stat

    'The .vb piece names the quarter option "week".
    Private ReadOnly Property rbWeekReport As RadioButton
        Get
            Return rbQuarterReport
        End Get
    End Property

    Private ReadOnly Property rdoDay As RadioButton
        Get
            Return rbDayReport
        End Get
    End Property

    Private ReadOnly Property rdoMonth As RadioButton
        Get
            Return rbMonthReport
        End Get
    End Property

    Private ReadOnly Property rdoQuarter As RadioButton
        Get
            Return rbQuarterReport
        End Get
    End Property

    Private ReadOnly Property rdoYear As RadioButton
        Get
            Return rbYearReport
        End Get
    End Property

    Private ReadOnly Property dtpFrom As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property dtpTo As DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property T_Dt_S As DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property dgvData As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property vs_Grid As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property CHART_Screen As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property SS_Result As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

    Private ReadOnly Property SplitContainer2 As SplitContainer
        Get
            Return SplitMainArea
        End Get
    End Property

    ' Set when closing this window is to free what the windows hold.
    Private Save_Flag As Boolean

    Private Sub save_control()
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    Private Sub Forms_Resize()
        Set_Form_Style(Me)
    End Sub

    ' Sets the first query's period and runs it.
    Private Sub load_control(ByVal frm As Form)
        SetInitSearchPeriodSetting()
    End Sub

    Private Sub Show_Stat_Data()
        Show_Data()
    End Sub

    Private Sub GetDailyDisplayTextContent(ByVal rtb As Object, ByVal grid As Object, ByVal DateColumn As Integer, ByVal Other As Integer)
        DataGridViewSetting.GetDailyDisplayTextContent(rtb, grid, DateColumn, Other)
    End Sub

End Class

Namespace Texts

    ''' <summary>
    ''' The hidden-string look-up as Frm_PI_Compare_Stat names it (no decoding).
    ''' </summary>
    Public Class TextPool

        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function

    End Class

End Namespace
