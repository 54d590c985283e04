''' <summary>
''' The names Frm_Password_Change.vb uses for the program's log and for dropping a closed window.
''' </summary>
Partial Public Class Frm_Password_Change

    Private ReadOnly Property objLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class modForms
        Public Shared Sub Opened_Form_Remove(ByVal frm As Object)
            FormHelper.ReleaseForm(frm)
        End Sub
    End Class

End Class
