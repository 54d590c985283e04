' clsEncryptCodeFunc: the reversible scramble the program stores its settings and update address in
' (the password hash is checked through the login, UserInfoTests).
Public Class EncryptCodeTests
    <Fact>
    Public Sub EncodedTextDecodesBackToTheOriginal()
        Dim enc As New VALLERIA.clsEncryptCodeFunc
        Assert.Equal("持家账务 2024", enc.De_Mi(enc.En_Mi("持家账务 2024")))
    End Sub
End Class
