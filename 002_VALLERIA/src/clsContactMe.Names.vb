''' <summary>
''' The mailer clsContactMe.sendEmail_bak names, and the mail server setting of sendEmail.
''' </summary>
Partial Public Class clsContactMe

    Private ReadOnly Property clsMyMail As clsSendMail
        Get
            Return SendMail
        End Get
    End Property

    ''' <summary>
    ''' The mail server setting kept by name in M_Sys_Info (rows SMTPMailServer and SMTPServerPort);
    ''' with no row, the default: smtp.&lt;sender's domain&gt; on port 25.
    ''' </summary>
    Private Function Mail_Setting(ByVal Setting_Name As String, ByVal Default_Value As Object) As Object
        Dim Setting_Value As String = Replace(DatabaseLink.GetInfo(TableSysInfo, KeySysInfo, "Filed_Value", Setting_Name), "|", "")
        If IsEmptyValue(Setting_Value) Then Return Default_Value
        Return Setting_Value
    End Function

End Class
