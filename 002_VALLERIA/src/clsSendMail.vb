' Checks an address format and sends one HTML mail through an SMTP server using a login name and
' password. SendEmail builds the message first: sender, recipient, body, file attachments,
' priority, subject and an optional CC. It then calls ValidateEmail on the recipient before the
' SmtpClient sends. Both methods show exceptions in a message box instead of raising them, so the
' caller only sees False.
Imports System.Net.Mail
Imports System.Text.RegularExpressions

Public Class clsSendMail

    ''' <summary>
    ''' Returns True only when the whole string matches. If matching throws, the message box is
    ''' shown and the function falls through to its default of False.
    ''' </summary>
    Public Function ValidateEmail(ByVal [email] As String) As Boolean
        Try
            Dim emailRegEx As New Regex("^[a-zA-Z][\w.]+@[\w]+(\.[\w]+)*\.[a-zA-Z]{2,}$")
            Dim urlMatch As Match = emailRegEx.Match([email])
            Return urlMatch.Success
        Catch rexError As Exception
            MsgBox("校验发件人的邮箱格式过程出现异常,原因：" & rexError.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
    End Function

    ''' <summary>
    '''     发送Email
    ''' </summary>
    ''' <param name="SendInfoEmailAddress">发件人的Email地址</param>
    ''' <param name="ReceiveEmailAddress">收件人的Email地址</param>
    ''' <param name="strMotif">Email的主题</param>
    ''' <param name="strStraightMatter">Email的内容</param>
    ''' <param name="SmtpServer">发件箱的SMTP服务</param>
    ''' <param name="LoginName">发件箱的登录名,一般为@符号左边部分</param>
    ''' <param name="LoginPassword">发件箱的登录密码</param>
    ''' <param name="intMailPriority">邮件的优先级</param>
    ''' <param name="sAttachments">附件位置</param>
    Public Function SendEmail(ByVal SendInfoEmailAddress As String, _
                              ByVal ReceiveEmailAddress As String, _
                              ByVal strMotif As String, _
                              ByVal strStraightMatter As String, _
                              ByVal SmtpServer As String, _
                              ByVal LoginName As String, _
                              ByVal LoginPassword As String, _
                              ByVal intMailPriority As MailPriority, _
                              Optional ByVal sAttachments As ArrayList = Nothing, _
                              Optional ByVal MakeACopyForAddress As String = "") As Boolean
        Try
            Dim t As Integer
            Using objMail As New System.Net.Mail.MailMessage(SendInfoEmailAddress, ReceiveEmailAddress)
            Dim isSpareReceiveEmailAddress As Boolean
            ' The same flag is reused for three checks. An empty body skips everything else, so
            ' nothing is sent and the function ends with its default False.
            isSpareReceiveEmailAddress = strStraightMatter <> ""
            If isSpareReceiveEmailAddress Then
                objMail.BodyEncoding = System.Text.Encoding.UTF8
                objMail.IsBodyHtml = True '内容用html形式传送
                objMail.Body = strStraightMatter
                isSpareReceiveEmailAddress = sAttachments IsNot Nothing
                If isSpareReceiveEmailAddress Then
                    For t = 0 To sAttachments.Count - 1
                        ' Each list item is turned into a string and used as a file path.
                        objMail.Attachments.Add(New System.Net.Mail.Attachment(sAttachments(t).ToString))
                    Next t
                End If
                objMail.Priority = intMailPriority
                objMail.Subject = strMotif
                If MakeACopyForAddress <> "" Then objMail.CC.Add(MakeACopyForAddress)
                Using strSend As New System.Net.Mail.SmtpClient(SmtpServer)
                strSend.Credentials = New System.Net.NetworkCredential(LoginName, LoginPassword)
                ' The recipient is checked only after the message and client are built. An address
                ' that fails the pattern returns False without sending.
                isSpareReceiveEmailAddress = ValidateEmail(ReceiveEmailAddress)
                If isSpareReceiveEmailAddress Then
                    strSend.Send(objMail)
                    Return True
                Else
                    Return False
                End If
                End Using
            End If
            End Using
        Catch err As Exception
            ' Any failure, such as an unreadable attachment path or an SMTP error, lands here, and
            ' the result is False.
            MsgBox("发送过程出现异常,原因：" & err.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
    End Function

End Class
