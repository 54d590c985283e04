' Offers three ways to contact by email: handing a mailto link to the system's default mail
' program, filling the shared Frm_Send_Email form for a contact or registration message, or
' sending directly over SMTP. Both form methods return early if that form is already visible, so
' one open form is never refilled. The two send functions build the SMTP host and display name
' from the sender address the same way and return True only when sending finished without an
' exception.
Imports System.Net.Mail

Partial Public Class clsContactMe

    Public Sub SendMailInWindowsDefaultMail(my_mail As String, my_subject As String, my_body As String)
        Try
            Dim mailto As Object
            ' Only the subject and body are percent-escaped, so spaces, ampersands or line breaks
            ' in them cannot break the query string; the address is inserted as given.
            mailto = "mailto:" & my_mail & "?Subject=" & Uri.EscapeDataString(my_subject) & "&Body=" & Uri.EscapeDataString(my_body)

            ' Starting a mailto URI lets the shell open whichever program is registered for mailto
            ' links.
            System.Diagnostics.Process.Start(mailto)

        Catch ex As Exception
            MsgBox("[SendMailInWindowsDefaultMail] SendMailInWindowsDefaultMail.Message! - " & ex.Message, vbExclamation, Me.GetType.Name)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The recipient is always locked, the body is always editable, and the subject is editable
    ''' only when none was supplied.
    ''' </summary>
    Public Sub Contact_Me(my_mail, my_subject, my_body)
        Try
            Dim bIsCheck As Boolean
            With Frm_Send_Email
                bIsCheck = .Visible
                If bIsCheck Then
                    Exit Sub
                End If
                .Text = "Contact Me"
                .txtTo_Mail.Text = my_mail           '收件者
                .txtSubject.Text = my_subject        'Email 標題
                .txtBody.Text = my_body              'Email 內容
                .txtTo_Mail.ReadOnly = True           '收件者
                ' An empty or missing subject leaves the field open so the user can type one.
                bIsCheck = IsNullOrEmptyValue(my_subject)
                If bIsCheck Then
                    .txtSubject.ReadOnly = False     'Email 標題
                Else
                    .txtSubject.ReadOnly = True
                End If
                .txtBody.ReadOnly = False
                .ShowInTaskbar = True
                .StartPosition = FormStartPosition.CenterScreen
                bIsCheck = Frm_Main.Visible
                ' When the main window is showing, the form opens modally over it, so this call
                ' blocks until the form closes; otherwise it opens non-modally and the call
                ' returns at once.
                If bIsCheck Then
                    Frm_Main.Activate()
                    .ShowDialog()
                Else
                    .Show()
                End If
            End With
        Catch ex As Exception
            MsgBox("[Contact_Me] Contact_Me - " & ex.Message, vbExclamation, Me.GetType.Name)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Every text field is locked and the form is always modal, so the registration message is sent
    ''' exactly as built; Client_Email fills the sender field.
    ''' </summary>
    Public Sub Send_Reg_Info(my_mail, my_subject, my_body, Client_Email)
        Try
            Dim bIsCheck As Boolean
            With Frm_Send_Email
                bIsCheck = .Visible
                If bIsCheck Then
                    Exit Sub
                End If
                .Text = "Register"
                .txtTo_Mail.Text = my_mail             '收件者
                .txtSender_Email.Text = Client_Email   '寄件者（在註冊裡是輸入email的價值）
                .txtSubject.Text = my_subject          'Email 標題
                .txtBody.Text = my_body                'Email 內容
                .txtTo_Mail.ReadOnly = True            '收件者
                .txtSubject.ReadOnly = True
                .txtBody.ReadOnly = True
                .pic_HotKeys.Visible = True
                .ShowInTaskbar = True
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox("[Send_Reg_Info] Send_Reg_Info - " & ex.Message, vbExclamation, Me.GetType.Name)
            Exit Sub
        End Try
    End Sub

    Public Function sendEmail_bak(ByVal fromMail As String, ByVal txtPwd As String, ByVal toMail As String, ByVal toSubject As String, ByVal toBody As String, ByVal toAttachFile As String) As Boolean
        Dim gResult As Boolean
        Dim strTempFromMail As String
        Dim strTempFromName As String
        Dim intAtMarkPosition As Integer
        Dim strTempStr As Integer

        intAtMarkPosition = InStr(fromMail, "@")
        strTempStr = Len(fromMail) - intAtMarkPosition + 1
        strTempFromName = Left(fromMail, intAtMarkPosition - 1)
        strTempFromMail = "smtp." & Mid(fromMail, intAtMarkPosition + 1, strTempStr)

        gResult = clsMyMail.SendEmail(fromMail, toMail, toSubject, toBody, strTempFromMail, strTempFromName, txtPwd, MailPriority.High, Nothing, "")

        Return gResult
    End Function

    Public Function sendEmail(ByVal fromMail As String, ByVal txtPwd As String, ByVal toMail As String, ByVal toSubject As String, ByVal toBody As String, ByVal toAttachFile As String) As Boolean
        Dim objMySendMail As Object
        Dim strTempAccount As String
        Dim MailSend As Boolean
        Dim strTempFromName As String
        Dim strTempFromMail As String
        Dim intAtMarkPosition As Object
        Dim strTempStr As Object

        Try
            ' The mail object is late-bound through COM, so every property and method below is
            ' resolved only at run time.
            objMySendMail = CreateObject("AceTools.Conn")

            MailSend = False

            objMySendMail.Subject = toSubject

            ' An attachment is added only when a path is given.
            If toAttachFile <> "" Then
                objMySendMail.AttachFile(toAttachFile)
            End If

            objMySendMail.Body = toBody
            objMySendMail.MailFrom = fromMail

            intAtMarkPosition = InStr(fromMail, "@")
            strTempStr = Len(fromMail) - intAtMarkPosition + 1
            strTempFromMail = Mid(fromMail, intAtMarkPosition + 1, strTempStr)

            strTempFromName = Left(fromMail, intAtMarkPosition - 1)

            objMySendMail.FromName = strTempFromName
            objMySendMail.MailTo = (toMail)
            ' The derived "smtp." host and port 25 are passed to Mail_Setting together with each
            ' setting name.
            objMySendMail.SMTPMailServer = Mail_Setting("SMTPMailServer", "smtp." & strTempFromMail)
            objMySendMail.SMTPServerPort = Mail_Setting("SMTPServerPort", 25)

            ' Authentication always uses the full sender address as the account name.
            objMySendMail.SMTPAuth = 1
            objMySendMail.SMTPAccountName = fromMail
            objMySendMail.SMTPAccountPassword = txtPwd

            objMySendMail.Send()
            ' MailSend becomes True only after Send returns; any earlier exception shows a message
            ' and leaves it False.
            MailSend = True

        Catch ex As Exception

            MsgBox("Send Email Error：" & ex.Message, vbExclamation, Me.ToString)

        End Try

        Return MailSend
    End Function

End Class
