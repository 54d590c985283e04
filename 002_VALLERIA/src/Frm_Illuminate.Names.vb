''' <summary>
''' The names Frm_Illuminate.vb uses for the log and for dropping the closed window.
''' </summary>
Partial Public Class Frm_Illuminate

    Private Class Mod_Log
        Public Shared ReadOnly Property OperLog As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    Private Class Mod_Form
        Public Shared Sub RemoveForm(ByVal frm As Object)
            FormHelper.ReleaseForm(frm)
        End Sub
    End Class

End Class
