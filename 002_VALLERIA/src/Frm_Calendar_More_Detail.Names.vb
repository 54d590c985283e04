''' <summary>
''' The names Frm_Calendar_More_Detail calls for the calendar, the log, the text size of its box and
''' the release of the window on close; each hands on to the program's own object or routine.
''' </summary>
Partial Public Class Frm_Calendar_More_Detail

    Private ReadOnly Property g_calendar As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    Private ReadOnly Property g_moduleStatus As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Function IsNullString(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Sub ZoomInEveryCharacter(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Private Sub ZoomOutEveryCharacter(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Private Sub SetStringFontSizeDefault(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

    Private Sub ResetFormStatus(ByVal frm As Form)
        Dispose_Form_Controls(frm)
    End Sub

End Class
