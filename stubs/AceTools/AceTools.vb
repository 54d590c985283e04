' Stand-in for the AceTools.Conn mail sender (a COM component this machine lacks), made by
' CreateObject("AceTools.Conn"): it takes the message and server settings the program gives it
' and sends through System.Net.Mail. Only the members VALLERIA calls.
Imports System.Collections.Generic
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.InteropServices

Namespace AceTools
    <ProgId("AceTools.Conn")>
    Public Class Conn
        Private ReadOnly _attachments As New List(Of String)

        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property MailFrom As String = ""
        Public Property FromName As String = ""
        ''' <summary>One address, or several separated by ";" or ",".</summary>
        Public Property MailTo As String = ""
        Public Property SMTPMailServer As String = ""
        Public Property SMTPServerPort As Integer = 25
        ''' <summary>Non-zero: log on with SMTPAccountName and SMTPAccountPassword.</summary>
        Public Property SMTPAuth As Integer
        Public Property SMTPAccountName As String = ""
        Public Property SMTPAccountPassword As String = ""

        Public Sub AttachFile(ByVal fileName As String)
            _attachments.Add(fileName)
        End Sub

        ''' <summary>Sends the message; a failure raises the mail error to the caller.</summary>
        Public Sub Send()
            Using message As New MailMessage()
                message.From = New MailAddress(MailFrom, FromName)
                For Each address As String In MailTo.Split(New Char() {";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    message.To.Add(address.Trim())
                Next
                message.Subject = Subject
                message.Body = Body
                message.SubjectEncoding = New Text.UTF8Encoding(False)
                message.BodyEncoding = New Text.UTF8Encoding(False)
                For Each fileName As String In _attachments
                    message.Attachments.Add(New Attachment(fileName))
                Next
                Dim client As New SmtpClient(SMTPMailServer, SMTPServerPort)
                If SMTPAuth <> 0 Then client.Credentials = New NetworkCredential(SMTPAccountName, SMTPAccountPassword)
                client.Send(message)
            End Using
        End Sub
    End Class
End Namespace
