''' <summary>
''' The names Frm_Send_Email.vb and clsContactMe use for this window's boxes (the receiver and the
''' sender), the mailer, the address check, the log and dropping the closed window.
''' </summary>
Partial Public Class Frm_Send_Email

    Friend ReadOnly Property txtTo_Mail As TextBox
        Get
            Return txtReceiveName
        End Get
    End Property

    Friend ReadOnly Property txtSender_Email As TextBox
        Get
            Return txtSendName
        End Get
    End Property

    Private ReadOnly Property MailHelper As clsContactMe
        Get
            Return ContactMe
        End Get
    End Property

    Private ReadOnly Property Validator As clsSendMail
        Get
            Return SendMail
        End Get
    End Property

    Private ReadOnly Property frm_test As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class StringHelper
        Public Shared Function IsNullOrEmpty(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function
    End Class

    Private Class FormTrans
        Public Shared Sub DestroyForm(ByVal frm As Object)
            FormHelper.ReleaseForm(frm)
        End Sub
    End Class

End Class
