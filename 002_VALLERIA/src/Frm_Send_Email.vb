''' <summary>
''' Collects sender, password, recipient, subject and body, validates them, and sends the mail
''' through MailHelper after a Yes/No confirmation. AllowFormClose is shared between the send
''' handler and FormClosing so the window cannot close while a send is running. Load and FormClosed
''' each record the module name with frm_test, and FormClosed also clears the sender and password
''' fields. A link offers a second path that hands recipient, subject and body to the Windows
''' default mail program, and a button copies the body to the clipboard.
''' </summary>
Public Class Frm_Send_Email

    Public My_Parent_Form_Name

    ''' <summary>
    ''' FormClosing reads this flag. Load sets it to True, and the send handler holds it False only
    ''' for the duration of the send.
    ''' </summary>
    Dim AllowFormClose As Boolean
    Private Sub CmdSend_Click(sender As System.Object, e As System.EventArgs) Handles CmdSend.Click
        ' The trimmed text is written back to the boxes, so what is validated, shown and sent is
        ' the same text.
        txtSubject.Text = Trim(txtSubject.Text)
        txtBody.Text = Trim(txtBody.Text)
        Dim password = txtPwd.Text
        Dim senderEmail = txtSendName.Text
        Dim recEmail = txtReceiveName.Text
        Dim subject = txtSubject.Text
        Dim body = txtBody.Text

        ' The checks run in this order: recipient, sender, sender format, password, subject, then
        ' body. The first one that fails shows a warning, focuses its field and returns without
        ' sending.
        If StringHelper.IsNullOrEmpty(recEmail) Then
            MsgBox("收件人不能为空！", MsgBoxStyle.Exclamation, "警告")
            txtReceiveName.Focus()
            Exit Sub
        End If

        If StringHelper.IsNullOrEmpty(senderEmail) Then
            MsgBox("发件人不能为空！", MsgBoxStyle.Exclamation, "警告")
            txtSendName.Focus()
            Exit Sub
        End If

        If Not Validator.ValidateEmail(senderEmail) Then
            MsgBox("发件人邮箱输入有误！", MsgBoxStyle.Exclamation, "警告")
            txtSendName.Focus()
            Exit Sub
        End If

        If StringHelper.IsNullOrEmpty(password) Then
            MsgBox("发件人密码不能为空，需开启SMTP！", MsgBoxStyle.Exclamation, "警告")
            txtPwd.Focus()
            Exit Sub
        End If

        If StringHelper.IsNullOrEmpty(subject) Then
            MsgBox("主题不能为空！", MsgBoxStyle.Exclamation, "警告")
            txtSubject.Focus()
            Exit Sub
        End If

        If StringHelper.IsNullOrEmpty(body) Then
            MsgBox("内容不能为空！", MsgBoxStyle.Exclamation, "警告")
            txtBody.Focus()
            Exit Sub
        End If

        '=================执行发送按钮====================
        If MsgBox("确定要发送吗？", vbYesNo + vbExclamation, "提示") = vbNo Then Exit Sub

        ' The buttons and control box are locked before the blocking send. Refresh repaints the
        ' new button caption before sendEmail holds the UI thread.
        AllowFormClose = False
        CmdSend.Enabled = False
        CmdSend.Text = "正在发送..."
        CmdSend.Refresh()
        CmdClose.Enabled = False
        ControlBox = False

        ' The last argument is an empty string. The Boolean result only decides which message box
        ' is shown.
        Dim flag = MailHelper.sendEmail(senderEmail, password, recEmail, subject, body, "")

        If flag Then
            MsgBox("邮件发送成功！", MsgBoxStyle.Exclamation, "提示")
        Else
            MsgBox("邮件发送失败，请检测邮件设置。", MsgBoxStyle.Exclamation, "警告")
        End If

        ' The flag must be True again before Me.Close, or FormClosing would cancel the close.
        AllowFormClose = True
        CmdSend.Enabled = True
        CmdSend.Text = "发送(&S)"
        CmdSend.Refresh()
        CmdClose.Enabled = True
        ControlBox = True
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Form_OnReset(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm_test.Insert(frm_test.Get_module_name(Me.Name), "测试报告")
        AllowFormClose = True
    End Sub

    Private Sub Form_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        txtSendName.Text = ""
        txtPwd.Text = ""
        lblTip.Visible = False
        frm_test.Insert(frm_test.Get_module_name(Me.Name), "")
        FormTrans.DestroyForm(Me)
    End Sub

    Private Sub Frm_Send_Email_Enter(sender As System.Object, e As System.EventArgs) Handles MyBase.Enter
        txtPwd.Focus()
    End Sub

    ''' <summary>
    ''' No sender or password is needed on this path. An empty recipient returns silently, while an
    ''' empty subject shows a warning.
    ''' </summary>
    Private Sub gblReadMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbRefresh.LinkClicked
        txtSubject.Text = Trim(txtSubject.Text)
        txtBody.Text = Trim(txtBody.Text)
        Dim recEmail As String

        recEmail = txtReceiveName.Text()
        Dim subject = txtSubject.Text
        Dim body As String
        body = txtBody.Text

        If StringHelper.IsNullOrEmpty(recEmail) Then
            Exit Sub
        End If

        If StringHelper.IsNullOrEmpty(subject) Then
            MsgBox("主题不能为空！", MsgBoxStyle.Exclamation, "警告")
            txtSubject.Focus()
            Exit Sub
        End If

        MailHelper.SendMailInWindowsDefaultMail(recEmail, subject, body)
    End Sub

    ''' <summary>
    ''' Cancelling the close while the flag is False blocks every close attempt during a send.
    ''' </summary>
    Private Sub Frm_Send_Email_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not AllowFormClose Then
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Try
            ' If the clipboard call fails, the exception's message is appended to the failure
            ' text.
            My.Computer.Clipboard.SetData(DataFormats.Text.ToString(), txtBody.Text)
            MsgBox("已复制", MsgBoxStyle.Exclamation, "操作成功")
        Catch ex As Exception
            MsgBox("复制失败" + ex.Message, MsgBoxStyle.Exclamation, "操作失败")
        End Try
    End Sub
End Class
