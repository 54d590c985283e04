Imports System.Reflection

Public Class UpdaterTests
    Private Shared Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    <Fact>
    Public Sub DemiCodeReadsTheServerAddressOfServerUrlXml()
        Using form As New Frm_AutoUpdate
            ' The file keeps the address reversed, with its two halves swapped.
            Dim plain As String = "http://127.0.0.1:8000/"
            Dim half As Integer = plain.Length \ 2
            Dim reversed As String = StrReverse(plain)
            Dim stored As String = reversed.Substring(reversed.Length - half) & reversed.Substring(0, reversed.Length - half)
            Assert.Equal(plain, CallPrivate(form, "demiCode", stored))
            Assert.Equal("", CallPrivate(form, "demiCode", ""))
        End Using
    End Sub
End Class
