' clsEncryptCodeFunc: the password hash the accounts are checked with, and the reversible scramble
' the program stores its settings and update address in.
Public Class EncryptCodeTests
    ' The digest is the program's own (its hex letters are not in the source), so stored passwords
    ' are compared with what this same routine gives: the same password, the same text.
    <Fact>
    Public Sub PasswordHashIsStableAndTellsPasswordsApart()
        Dim enc As New VALLERIA.clsEncryptCodeFunc
        Assert.Equal(enc.md5("secret1", 32), New VALLERIA.clsEncryptCodeFunc().md5("secret1", 32))
        Assert.NotEqual(enc.md5("secret1", 32), enc.md5("secret2", 32))
        Assert.NotEqual("", enc.md5("", 32))
    End Sub

    <Fact>
    Public Sub EncodedTextDecodesBackToTheOriginal()
        Dim enc As New VALLERIA.clsEncryptCodeFunc
        Assert.Equal("持家账务 2024", enc.De_Mi(enc.En_Mi("持家账务 2024")))
    End Sub
End Class
