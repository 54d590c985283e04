Public Class clsAPIFunction
End Class
