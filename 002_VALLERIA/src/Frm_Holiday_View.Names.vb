''' <summary>
''' The names Frm_Holiday_View calls for the holiday list, the grid settings, the log and the
''' window and text-size routines; each hands on to the program's own object or routine.
''' </summary>
Partial Public Class Frm_Holiday_View

    ''' <summary>
    ''' This year's holidays (节日信息), as the program keeps them.
    ''' </summary>
    Private ReadOnly Property HolidayArray As Object(,)
        Get
            Return SystemRoutines.AppRoutines.m_HolidayInfoArr
        End Get
    End Property

    Private ReadOnly Property clstools As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property ModuleName_ini As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class PublicFormSet
        Public Shared Sub ResetSubFormSize(ByVal frm As Form)
            Dispose_Form_Controls(frm)
        End Sub

        Public Shared Sub Set_rbt_CharSize_Up(ByVal rtb As RichTextBox)
            Font_Magnify(rtb)
        End Sub

        Public Shared Sub Set_rbt_CharSize_Down(ByVal rtb As RichTextBox)
            Font_Shrink(rtb)
        End Sub

        Public Shared Sub Set_rbt_CharSize_Normal(ByVal rtb As RichTextBox)
            Font_Recover(rtb)
        End Sub

        Public Shared Sub Open_SonForm(ByVal frm As Form)
            ShowProcessBar(frm)
        End Sub
    End Class

End Class
