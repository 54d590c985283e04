''' <summary>
''' Checks that ValidateEmail accepts two plain addresses, one with a dotted name and a subdomain,
''' and refuses blank text and text lacking an at sign.
''' </summary>
Public Class SendMailTests
    <Fact>
    Public Sub ValidateEmailAcceptsAPlainAddressAndRefusesOthers()
        Dim mail As New VALLERIA.clsSendMail
        Assert.True(mail.ValidateEmail("family@example.com"))
        Assert.True(mail.ValidateEmail("li.ming@mail.example.info"))
        Assert.False(mail.ValidateEmail(""))
        Assert.False(mail.ValidateEmail("family.example.com"))
    End Sub
End Class
