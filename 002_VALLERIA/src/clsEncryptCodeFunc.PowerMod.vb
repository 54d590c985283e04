Partial Public Class clsEncryptCodeFunc
    ' (x ^ e) Mod n, by repeated squaring, for encode/decode
    Private Function PowerMod(ByVal x As Long, ByVal e As Long, ByVal n As Long) As Long
        Dim result As Long = 1
        x = x Mod n
        Do While e > 0
            If (e And 1) = 1 Then result = (result * x) Mod n
            x = (x * x) Mod n
            e = e \ 2
        Loop
        Return result
    End Function
End Class
