Public Class clsProductRegInfo
End Class
