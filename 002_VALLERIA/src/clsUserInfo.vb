Public Class clsUserInfo
End Class
